Imports System.Windows.Forms

''' <summary>
''' Holds one group's fields plus the last query result. DataGet fills the fields, DataSave and
''' DataDel send them to stored procedures, and BindSource exposes the table from the latest
''' DataLoad for binding.
''' </summary>
Public Class BS_clsGroupList
    Property MenuAllow As Libs.JS_MenuAllow
    Property GroupID As String
    Property GroupName As String
    Property iRow As Integer
    Property IsLocked As Boolean = False
    Property DataList As DataTable
    Property BindSource As New BindingSource

    Public Sub DataLoad(ByVal _Where As String)
        Dim paramName As String() = {"@Where"}
        Dim paramVal As Object() = {_Where}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = Libs.Data.JS_fReturnDataTable("BS_spGroupList_Find", paramName, paramVal, True)
        BindSource.DataSource = DataList
    End Sub

    Public Sub DataGet(ByVal _ID As String)
        GroupID = _ID
        ' Single quotes in the ID are doubled, so an ID of O'B becomes 'O''B' inside the clause
        ' text.
        Dim Where As String = " WHERE (GroupID='" & Replace(GroupID, "'", "''") & "')"
        DataLoad(Where)
        ' When no row matches, GroupName, iRow and IsLocked keep their earlier values, while
        ' GroupID already holds the new ID.
        If DataList.Rows.Count > 0 Then
            GroupName = DataList.Rows(0).Item("GroupName")
            iRow = DataList.Rows(0).Item("iRow")
            IsLocked = DataList.Rows(0).Item("IsLocked")
        End If
    End Sub

    Public Function DataSave() As Boolean
        Dim paramName As String() = {"GroupID", "@GroupName", "@iRow", "@IsLocked", "@CreatorID"}
        ' Values line up with paramName by position, and the creator comes from the current user
        ' rather than from a property.
        Dim paramVal As Object = {GroupID, GroupName, iRow, IsLocked, Libs.Common.JS_UserID}
        Return Libs.Data.JS_fExecuteNonQuery("BS_spGroupList_Save", paramName, paramVal, True)
    End Function

    Public Function DataDel() As Boolean
        Dim paramName As String() = {"GroupID"}
        Dim paramVal As Object = {GroupID}
        Return Libs.Data.JS_fExecuteNonQuery("BS_spGroupList_Del", paramName, paramVal, True)
    End Function

    ''' <summary>
    ''' Queries into a local table, so the check leaves DataList and BindSource as they were.
    ''' </summary>
    Public Function DataExists(ByVal _ID As String) As Boolean
        Dim Where As String = " WHERE (GroupID='" & Replace(_ID, "'", "''") & "')"
        Dim DataList As New DataTable
        Dim paramName As String() = {"@Where"}
        Dim paramVal As Object() = {Where}
        DataList = Libs.Data.JS_fReturnDataTable("BS_spGroupList_Find", paramName, paramVal, True)
        If DataList.Rows.Count > 0 Then Return True Else Return False
    End Function

    ''' <summary>
    ''' Report id and print permission are read from MenuAllow, which must be set before this call,
    ''' or the access fails on Nothing.
    ''' </summary>
    Public Sub DataPrint()
        Dim MenuRun As New Libs.JS_MenuRun
        With MenuRun
            .ReportID = MenuAllow.MenuID
            .ModuleID = "BS"
            .SQL = "SELECT * FROM BS_tblGroupList"
            .CanPrt = MenuAllow.CanPrt
        End With
        FR.MenuFR.JS_MenuFR(MenuRun)
    End Sub
End Class
