' Fetches module and menu rows through stored procedures for the current application and language.
' MenuList() loads the menu table into DataList; the overload filters that cached table by
' ParentID, loading it first if needed.
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data

Namespace Cyvotor.ERP
Public Class AP_clsMenuList
    Private Property DataList As DataTable
#Region "Property"
    Public Property ModuleID As String
    Public Property IsHide As Boolean = True
#End Region
    Public Function ModuleList() As DataTable
        Dim _Par() As String = {"@iApp", "@LangID"}
        Dim _Val() As Object = {AP_Application, JS_Lang}
        Dim _DT As New DataTable : _DT = JS_fReturnDataTable("AP_spModuleList_Get", _Par, _Val, True)
        Return _DT
    End Function
    Public Sub MenuList()
        Dim _Par() As String = {"UserID", "@ModuleID", "@iApp", "@LangID", "@IsHide"}
        Dim _Val() As Object = {JS_UserID, ModuleID, AP_Application, JS_Lang, IsHide}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = JS_fReturnDataTable("AP_spMenuList_Load", _Par, _Val, True)
    End Sub

    Public Function MenuList(_ParentID As String) As List(Of DataRow)
        ' Loads only on first use, so later changes to ModuleID or IsHide need an explicit
        ' MenuList() call.
        If DataList Is Nothing Then MenuList()
        ' String.Equals treats two Nothing values as equal, so passing Nothing selects rows whose
        ' ParentID is null.
        Dim q = From row As DataRow In DataList.AsEnumerable Let ParentID = row.Field(Of String)("ParentID") Where String.Equals(ParentID, _ParentID) Select row
        Return q.ToList
    End Function

    Public Sub MenuGet()

    End Sub
End Class
End Namespace
