' Wraps one error-group record. Its properties hold the record's fields, and stored procedures
' find, save and delete it, taking parameter names and values as parallel arrays. DataGet sets
' GroupID, loads matching rows into DataList through DataLoad, and copies the first row into the
' properties. DataSave and DataDel then act on whatever GroupID and the fields currently hold.
' BindSource is repointed at DataList on every load, so bound controls follow each query.
Imports Cyvotor.Libs
Public Class QC_clsErrorGroup
    Public Property MenuAllow As JS_MenuAllow
    Public Property GroupID As String
    Public Property GroupName1 As String
    Public Property GroupName2 As String
    Public Property IsLocked As Boolean

    Public Property DataList As DataTable '数据表
    Public Property BindSource As New BindingSource '数据源

    '查询数据
    Public Sub DataLoad(ByVal _Where As String)
        Dim pPar() As String = {"@Where"}
        Dim pVal() As Object = {_Where}
        If (DataList Is Nothing) Then DataList = New DataTable
        DataList = Libs.Data.JS_fReturnDataTable("QC_spErrorGroup_Find", pPar, pVal, True)
        BindSource.DataSource = DataList
    End Sub
    Public Sub DataGet(ByVal _ID As String)
        GroupID = _ID
        ' Doubling single quotes keeps an ID such as O'Neil inside the literal, giving WHERE
        ' (GroupID='O''Neil').
        Dim strWhere As String = " WHERE (GroupID='" & Replace(GroupID, "'", "''") & "')"
        DataLoad(strWhere)
        ' With no match, the name and lock properties keep their earlier values while GroupID
        ' already holds the new ID.
        If (DataList.Rows.Count > 0) Then
            GroupName1 = DataList.Rows(0).Item("GroupName1")
            GroupName2 = DataList.Rows(0).Item("GroupName2")
            IsLocked = DataList.Rows(0).Item("IsLocked")
        End If
    End Sub
    Public Function DataSave() As Boolean
        Dim Result As Boolean = False
        Dim pPar() As String = {"@GroupID", "@GroupName1", "@GroupName2", "@IsLocked", "@CreatorID"}
        ' The creator is taken from the current user rather than from any property of this object.
        Dim pVal() As Object = {GroupID, GroupName1, GroupName2, IsLocked, Common.JS_UserID}
        Result = Libs.Data.JS_fExecuteNonQuery("QC_spErrorGroup_Save", pPar, pVal, True)
        Return Result
    End Function
    Public Function DataDel() As Boolean
        Dim Result As Boolean = False
        Dim pPar() As String = {"@GroupID"}
        Dim pVal() As Object = {GroupID}
        Result = Libs.Data.JS_fExecuteNonQuery("QC_spErrorGroup_Del", pPar, pVal, True)
        Return Result
    End Function
    '判断是否已有此记录
    Public Function DataExists(ByVal _ID As String) As Boolean
        ' Uses the same filter as DataGet but loads into a local table, so DataList and BindSource
        ' stay untouched.
        Dim strWhere As String = " WHERE (GroupID='" & Replace(_ID, "'", "''") & "')"
        Dim TmpDT As New DataTable
        Dim pPar() As String = {"@Where"}
        Dim pVal() As Object = {strWhere}
        TmpDT = Libs.Data.JS_fReturnDataTable("QC_spErrorGroup_Find", pPar, pVal, True)
        If (TmpDT.Rows.Count > 0) Then
            Return True
        Else
            Return False
        End If
    End Function

    '打印
    Public Sub DataPrint()
        Dim MFR As New JS_MenuRun
        With MFR
            .ReportID = MenuAllow.MenuID
            .ModuleID = "QC"
            ' The report query is fixed and ignores any filter passed to DataLoad.
            .SQL = "SELECT * FROM QC_tblErrorGroup"
            .CanPrt = MenuAllow.CanPrt
        End With
        FR.MenuFR.JS_MenuFR(MFR)
    End Sub

End Class
