' Lists allowances the user can calculate and runs the calculation for each ticked one in the
' chosen period. Load sets up the period picker and grid, then fills the grid through the find
' handler. The edit action checks the period and branch, runs a stored procedure once per ticked
' allowance, and stops at the first failure. Only a fully successful run writes an audit entry,
' shows an alert and reloads the list.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.JS_Enum
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs

Public Class HP_frmAllowanceCalc
    Private Sub Grid()
        Dim _GridMN As New JS_GridCol("HPAC", dgvList)

        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = False
            .ColumnReadOnly.Add("Selected")
            'call features
            .CreatePanel()
            'Create the Checkbox
            .CreateCheck("Selected")

            ' The Selected column is a constant unticked bit added to every row, so the checkbox
            ' is not read from the table.
            .SQLSelect = "SELECT CONVERT(BIT,0) AS Selected, * FROM HR_tblAllowanceList"
            .SQLOrder = "AllowanceID"
            ' Only unlocked allowances with a type below 'A99' and iApp of at least 2 are listed.
            .SQLException = "((IsLocked=0) AND (AllowanceTypeID<'A99') AND (iApp>=2))"
        End With
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        Me.CanEdit = True

        Grid()
        dgvList.Find()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        If AP_PeriodDate1.BefGet() = False Then Exit Sub
        'Check Branch
        If AP_BranchSelect1.Save(RowID) = False Then Exit Sub

        ' Ending the edit first lets the loop see a checkbox the user has just clicked.
        dgvList.EndEdit()
        dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)

        'Cac buoc tu phuong phap chung; Tu 0 --> dgvList.RowCount
        For i As Integer = 0 To dgvList.RowCount - 1
            If CBool(Not dgvList.Item("Selected", i).Value) Then Continue For

            ' Allowances already calculated before a failure are kept, but the audit log and
            ' refresh are skipped.
            If Calc(CStr(dgvList.Item("AllowanceID", i).Value)) = False Then
                JS_fMsgBox("Quá trình tính phụ cấp gặp lỗi, Vui lòng kiểm tra lại.", MsgBoxStyle.OkCancel, JS_MsgImage.Warning, JS_MsgButton.OK)
                Exit Sub
            End If
        Next

        JS_sAuditLog(MenuID, "Execute", AP_PeriodDate1.PeriodID1, 0D)

        JS_sShowAlert("Đã tính phụ cấp thành công.", "Thông báo")
        dgvList.Find()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Dim _DT As New DataTable
        _DT = JS_fReturnDataTable(dgvList.SQLResult, False)

        With dgvList
            .DataSource = _DT
        End With
    End Sub

#Region " Hàm "
    Private Function Calc(ByVal _AllowanceID As String) As Boolean
        Dim _Result As Boolean = False

        Dim _Par() As String = {"@PeriodID", "@AllowanceID", "@CreatorID", "@SessionID"}
        ' The calculation uses the period's second ID, while the audit entry records PeriodID1.
        Dim _Val() As Object = {AP_PeriodDate1.PeriodID2, _AllowanceID, JS_UserID, RowID}
        If JS_fExecuteNonQueryNoTrans("HP_spAllowance_Calc", _Par, _Val, True) Then
            _Result = True
        End If

        Return _Result
    End Function

#End Region

End Class
