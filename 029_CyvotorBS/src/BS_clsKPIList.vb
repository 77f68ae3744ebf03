Imports System.Windows.Forms

''' <summary>
''' Holds one KPI's fields, including its GroupID, plus the last query result. DataGet fills the
''' fields from the first matching row, DataSave and DataDel pass them to the KPI stored procedures,
''' and BindSource follows whatever DataLoad last fetched.
''' </summary>
Public Class BS_clsKPIList
    Property MenuAllow As Libs.JS_MenuAllow
    Property KPIID As String
    Property KPIName As String
    Property GroupID As String
    Property UMName As String
    Property Remarks As String
    Property IsMinus As Boolean
    Property IsLocked As Boolean = False
    Property DataList As DataTable
    Property BindSource As New BindingSource

    Public Sub DataLoad(ByVal _Where As String)
        Dim paramName As String() = {"@Where"}
        Dim paramVal As Object() = {_Where}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = Libs.Data.JS_fReturnDataTable("BS_spKPIList_Find", paramName, paramVal, True)
        BindSource.DataSource = DataList
    End Sub

    Public Sub DataGet(ByVal _ID As String)
        KPIID = _ID
        ' Doubling single quotes keeps an ID such as K'1 inside the literal as 'K''1'.
        Dim Where As String = " WHERE (KPIID='" & Replace(KPIID, "'", "''") & "')"
        DataLoad(Where)
        ' Only the first row is read, and with no match every other field keeps its previous
        ' value.
        If DataList.Rows.Count > 0 Then
            ' Replaces the ID passed in with the value stored in the row.
            KPIID = DataList.Rows(0).Item("KPIID")
            KPIName = DataList.Rows(0).Item("KPIName")
            GroupID = DataList.Rows(0).Item("GroupID")
            UMName = DataList.Rows(0).Item("UMName")
            Remarks = DataList.Rows(0).Item("Remarks")
            IsMinus = DataList.Rows(0).Item("IsMinus")
            IsLocked = DataList.Rows(0).Item("IsLocked")
        End If
    End Sub

    Public Function DataSave() As Boolean
        ' The order here must match the order of paramVal below, because each name is paired with
        ' the value in the same position.
        Dim paramName As String() = {"KPIID", "@KPIName", "@GroupID", "@UMName", "@Remarks", _
                                     "@IsMinus", "@IsLocked", "@CreatorID"}
        Dim paramVal As Object = {KPIID, KPIName, GroupID, UMName, Remarks, _
                                  IsMinus, IsLocked, Libs.Common.JS_UserID}
        Return Libs.Data.JS_fExecuteNonQuery("BS_spKPIList_Save", paramName, paramVal, True)
    End Function

    Public Function DataDel() As Boolean
        Dim paramName As String() = {"KPIID"}
        Dim paramVal As Object = {KPIID}
        Return Libs.Data.JS_fExecuteNonQuery("BS_spKPIList_Del", paramName, paramVal, True)
    End Function

    ''' <summary>
    ''' Uses a local table that shadows the property, so checking whether an ID exists does not
    ''' disturb the bound data.
    ''' </summary>
    Public Function DataExists(ByVal _ID As String) As Boolean
        Dim Where As String = " WHERE (KPIID='" & Replace(_ID, "'", "''") & "')"
        Dim DataList As New DataTable
        Dim paramName As String() = {"@Where"}
        Dim paramVal As Object() = {Where}
        DataList = Libs.Data.JS_fReturnDataTable("BS_spKPIList_Find", paramName, paramVal, True)
        If DataList.Rows.Count > 0 Then Return True Else Return False
    End Function

    ''' <summary>
    ''' The report lists the whole KPI table; ReportID and CanPrt require MenuAllow to be assigned
    ''' first.
    ''' </summary>
    Public Sub DataPrint()
        Dim MenuRun As New Libs.JS_MenuRun
        With MenuRun
            .ReportID = MenuAllow.MenuID
            .ModuleID = "BS"
            .SQL = "SELECT * FROM BS_tblKPIList"
            .CanPrt = MenuAllow.CanPrt
        End With
        FR.MenuFR.JS_MenuFR(MenuRun)
    End Sub
End Class
