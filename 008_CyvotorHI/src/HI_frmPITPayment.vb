' Maintains payment records made of a header and a detail grid of employee payment rows. A search
' on dgvList fills _dtList, and the BindingSource bds feeds that table to both the list grid and
' the header controls. Moving bds therefore changes lblRowID, and when the detail tab is showing
' and the form is not editing, the detail rows are reloaded into _dtEmp. Saving follows a fixed
' order: validation first, then the detail rows are staged through a temporary table, then the
' header procedure runs in its own transaction. The action bar's Status (0 empty, 1 browsing, 2
' adding, 3 editing) controls which tabs, grids and buttons can be used.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.ComboAP
Imports Cyvotor.FR.MenuFR
Imports Cyvotor.ALL
Public Class HI_frmPITPayment
    ''' <summary>
    ''' Supplies the current PeriodID, used both in the list's SQLNoRow filter and as the default
    ''' period of a new record.
    ''' </summary>
    Private _HR As New JS_HRSetup
    ''' <summary>
    ''' Master rows returned by the find procedure; bds wraps this table, so rows added here show in
    ''' the list and in the bound header fields.
    ''' </summary>
    Private _dtList As New DataTable
    ''' <summary>
    ''' Detail rows for the current master RowID; LoadDetail and btnData_Click replace the whole
    ''' table, and btnEmp_Click assigns it to the employee dialog's Data.
    ''' </summary>
    Private _dtEmp As New DataTable
    Private WithEvents bds As New BindingSource
    ''' <summary>
    ''' Set on first activation so the tab cycling in Me_Activated runs only once.
    ''' </summary>
    Private _ControlCreated As Boolean

    Private Sub GridList()
        Dim Col As New Libs.JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLException = "(B.IsRead=1)"
            ' Single quotes in PeriodID are doubled so they cannot end the SQL literal early; a
            ' period O'1 becomes (PeriodID='O''1').
            .SQLNoRow = "(PeriodID='" & Replace(_HR.PeriodID, "'", "''") & "')"

        End With
    End Sub

    Private Sub GridEmp()
        ' Detail columns are set up under the fixed key "IPPD" rather than MenuID.
        Dim Col As New Libs.JS_GridCol("IPPD", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False : .AllowUserToDeleteRows = False
            .IsUseSummaryBar = True
            .IsHideZero = False
            .CreatePanel()
        End With
    End Sub

    Private Sub Bind()
        ' Every header control binds to bds, so changing bds.Position refreshes them all,
        ' including lblRowID, whose TextChanged handler may reload the detail.
        lblRowID.DataBindings.Add(New Binding("Text", bds, "RowID", True))
        cmbPeriodID.DataBindings.Add(New Binding("Text", bds, "PeriodID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        txtPaymentID.DataBindings.Add(New Binding("Text", bds, "PaymentID", True))
        txtPayer.DataBindings.Add(New Binding("Text", bds, "Payer", True))
        cldPaymentDate.DataBindings.Add(New Binding("Value", bds, "PaymentDate", True))
        txtMemo.DataBindings.Add(New Binding("Text", bds, "Memo", True))
    End Sub

    Private Sub LockEdit()
        ' Sets Status to 1 when rows exist and 0 when the list is empty; other handlers treat
        ' Status above 1 as add or edit mode.
        If bds.Count > 0 Then JS_ActionBar1.Status = 1 Else JS_ActionBar1.Status = 0
    End Sub

    Private Sub LoadDetail(ByVal _MRowID As String)
        Dim S(0) As SqlParameter
        ' Fetches the detail for one master RowID; clearing DataSource before rebinding makes the
        ' grid rebuild against the new table object.
        S(0) = New SqlParameter : S(0).ParameterName = "@MRowID" : S(0).Value = _MRowID
        _dtEmp = JS_fReturnDataTable("HI_spPITPaymentDetail_Load", S, True)
        dgvDetail.DataSource = Nothing : dgvDetail.DataSource = _dtEmp
    End Sub

    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Not _ControlCreated Then
            ' Shows each tab control's second page once and then returns to the first, which
            ' leaves the list page selected.
            SuperTabControl1.SelectedTabIndex = 1 : SuperTabControl2.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 0 : SuperTabControl1.SelectedTabIndex = 0
            _ControlCreated = True
        End If
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lookups and grid setup run before the first search, and Bind runs only after
        ' dgvList.Find.
        JS_sAPPeriodList(cmbPeriodID, "", True)
        JS_sAPBranchList(cmbBranchID, "", True, True)
        GridList()
        GridEmp()
        dgvList.Find()
        Bind()
        LockEdit()
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+1 opens the list page but not while editing, and Ctrl+2 opens the detail page.
        ' Ctrl+3 and Ctrl+4 run the employee and data buttons only while StatusChanged has them
        ' enabled.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.D1
                    If Status > 1 Then Exit Sub Else Me.SuperTabControl1.SelectedTabIndex = 0
                Case Keys.D2
                    Me.SuperTabControl1.SelectedTabIndex = 1

                Case Keys.D3
                    If Not btnEmp.Enabled Then Exit Sub
                    btnEmp_Click(btnEmp, New EventArgs)
                Case Keys.D4
                    If Not btnData.Enabled Then Exit Sub
                    btnData_Click(btnData, New EventArgs)
            End Select
        End If
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        ' A session row for BranchID with code "%" is saved under this form's RowID before
        ' searching; if Save12 fails, no search runs.
        Dim J As New JS_Session : With J : .CFID = "BranchID" : .SessionID = RowID : .CodeID = "%" : .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With

        _dtList = JS_fReturnDataTable("HI_spPITPayment_Find", New String() {"@SessionID", "@Where", "@OutputName"}, _
                                            New Object() {RowID, dgvList.SQLWhere, JS_OutputName}, True)


        ' bds drives the action bar, the list grid and the header bindings together.
        bds.DataSource = _dtList : JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = Nothing : dgvList.DataSource = bds

        LockEdit()
        ' The detail is reloaded only when the detail tab is the one showing.
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblRowID.Text)
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        Me.SuperTabControl1.SelectedTabIndex = 1
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' Appends a blank row and moves bds onto it, so the bound header fields now edit the new
        ' row.
        _dtList.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))
        ' lblRowID is set while Status is still below 2, so its TextChanged handler can load the
        ' detail; LoadDetail below reloads _dtEmp for the new id anyway, so the previous record's
        ' rows are not kept.
        lblRowID.Text = JS_NewID() : JS_ActionBar1.Status = 2 : cmbPeriodID.Text = _HR.PeriodID
        cmbPeriodID.Focus()
        LoadDetail(lblRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim SP As String = "HI_spPITPayment_Del"
        Dim S(0) As SqlParameter
        S(0) = New SqlParameter : S(0).ParameterName = "@RowID" : S(0).Value = lblRowID.Text
        ' The position is saved before removal. With 3 rows, deleting index 2 leaves Count 2 =
        ' nRow, so the new last row is selected. Deleting index 1 keeps position 1, which is now
        ' the next row. The list changes only if the delete procedure succeeds.
        Dim nRow As Integer = bds.Position
        If JS_fExecuteNonQuery(SP, S, True) Then
            bds.RemoveAt(nRow) : _dtList.AcceptChanges() : LockEdit()
            If nRow = bds.Count Then bds.Position = nRow - 1 Else If nRow > 0 Then bds.Position = nRow
        End If
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' BefDel may turn off EditEnable when the period date fails verification, which is why
        ' EditEnable is checked after it.
        Call BefDel()
        If Not JS_ActionBar1.EditEnable Then Exit Sub
        ' Status 3 makes StatusChanged lock cmbPeriodID, a lock that Add (Status 2) does not
        ' apply.
        JS_ActionBar1.Status = 3
        LoadDetail(lblRowID.Text)
        cmbPeriodID.Focus()
    End Sub

    Private Function BefDetail() As Boolean
        ' Period and branch must both pass JS_fErrorPro; checked before choosing employees and
        ' before any save.
        If JS_fErrorPro(cmbPeriodID, Status, "") Then Return False
        If JS_fErrorPro(cmbBranchID, Status, "") Then Return False
        Return True
    End Function

    Private Function BefSave() As Boolean
        If Not BefDetail() Then Return False
        ' Also requires at least one detail row and no repeated EmployeeID.
        If dgvDetail.RowCount <= 0 Then JS_fMsgBox("Không có gì để lưu cả", MsgBoxStyle.OkCancel, CType(9, JS_Enum.JS_MsgImage), CType(1, JS_Enum.JS_MsgButton)) : Return False
        If EmpDuplicated() Then Return False
        Return True
    End Function

    Private Function EmpDuplicated() As Boolean
        Dim _Result As Boolean = False
        ' AcceptChanges removes rows marked deleted, since reading a field of a deleted row
        ' throws. It also resets every row to Unchanged, so SaveEmp later marks them all Added.
        _dtEmp.AcceptChanges()
        ' Rows are grouped by EmployeeID, and rows with no value fall into one group. For rows A,
        ' B, A, the group A has count 2 and adds a line with A and 2 to the error message.
        Dim qr = _
            From row In _dtEmp _
            Group By EmployeeID = CStr(row.Field(Of String)("EmployeeID")) Into EmpGroup = Group _
            Select EmployeeID, iCount = EmpGroup.Count()
        Dim q = From row In qr Where row.iCount > 1
        If q.Count > 0 Then
            Dim _ErrMsg As String = "Danh sách nhân viên không được trùng: Mỗi nhân viên chỉ được nhập 1 dòng. Vui lòng kiểm tra lại."
            For i As Integer = 0 To q.Count - 1
                _ErrMsg &= vbCrLf & q(i).EmployeeID & " (" & q(i).iCount & " lần)"
            Next
            JS_sErrShow(_ErrMsg, "Thông báo lỗi ...") : _Result = True
        End If
        Return _Result
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' If staging the detail fails, the header procedure does not run.
        If Not BefSave() Then Exit Sub
        If Not SaveEmp() Then Exit Sub
        Dim _SqlCmd As New SqlCommand
        Dim _SqlConn As New SqlConnection(AP_Code.CNN())
        Dim _SqlTrans As SqlTransaction = Nothing
        Try
            ' The transaction covers only the header procedure; the detail rows were already sent
            ' by SaveEmp on a separate connection.
            _SqlConn.Open() : _SqlTrans = _SqlConn.BeginTransaction("A")
            With _SqlCmd
                .Connection = _SqlConn : .CommandTimeout = 0 : .Transaction = _SqlTrans : .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HI_spPITPayment_Save"
                .Parameters.AddWithValue("@RowID", lblRowID.Text)
                .Parameters.AddWithValue("@PeriodID", cmbPeriodID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@PaymentID", txtPaymentID.Text)
                .Parameters.AddWithValue("@Payer", txtPayer.Text)
                .Parameters.AddWithValue("@PaymentDate", cldPaymentDate.Value)
                .Parameters.AddWithValue("@Memo", txtMemo.Text)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' EndEdit writes the bound edits into the _dtList row, LockEdit sets Status back to 1,
            ' and the detail is reloaded from the database.
            _SqlTrans.Commit() : bds.EndEdit() : LockEdit() : LoadDetail(lblRowID.Text)
        Catch ex As Exception
            Dim ExRollback As Exception
            ' The rollback has its own Try so that a failed rollback, including one where
            ' _SqlTrans is still Nothing because Open failed, does not replace the original error
            ' shown next.
            Try
                _SqlTrans.Rollback()
            Catch ExRollback
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _SqlConn.Close() : _SqlConn.Dispose() : _SqlCmd.Dispose()
        End Try
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo drops unsaved edits by running the list search again.
        dgvList.Find()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Any edit status forces the detail tab. The list grid and the two action buttons take
        ' opposite enabled states based on CloseButton.
        If Status > 1 Then Me.SuperTabControl1.SelectedTabIndex = 1
        dgvList.Enabled = CloseButton : dgvDetail.AllowUserToAddRows = False
        btnEmp.Enabled = Not Me.CloseButton : btnData.Enabled = Not Me.CloseButton
        If Status = 3 Then cmbPeriodID.Enabled = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' Prints the report keyed by MenuID over every HI_tblPITPayment row.
        MenuFR.JS_MenuFR(New JS_MenuRun With {.ReportID = MenuID, .ModuleID = "HI", .SQL = "SELECT * FROM HI_tblPITPayment", .CanPrt = CanPrt})
    End Sub

    Private Function SaveEmp() As Boolean
        Dim _Result As Boolean = False
        ' Creates the temporary detail table keyed by MRowID; if that fails, nothing is sent and
        ' the save stops.
        If Not JS_fTempTableCreate("HI_tblPITPaymentDetail", "_HI_tmpPITPaymentDetail", "MRowID") Then Return False
        Dim _SqlCmd As New SqlCommand, _SqlCmd1 As New SqlCommand
        Dim _SqlConn As New SqlConnection(AP_Code.CNN()) : Dim _SqlDA As New SqlDataAdapter
        ' Commits any cell still being edited into _dtEmp before the row states are read.
        dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
        For i As Integer = 0 To _dtEmp.Rows.Count - 1
            If _dtEmp.Rows(i).RowState = DataRowState.Deleted Then Continue For
            ' Unchanged rows become Added, so every row not deleted goes through the staging
            ' procedure. Deleted rows are never sent. For example, with one unchanged row, one
            ' modified row and one deleted row, two rows are sent.
            If _dtEmp.Rows(i).RowState = DataRowState.Unchanged Then _dtEmp.Rows(i).SetAdded()
            _dtEmp.Rows(i).EndEdit()
        Next
        Try
            If _SqlConn.State <> ConnectionState.Open Then _SqlConn.Open()
            _SqlDA.InsertCommand = _SqlCmd
            With _SqlDA.InsertCommand
                .Connection = _SqlConn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "HI_spPITPaymentDetail_tmpSave"
                .Parameters.AddWithValue("@MRowID", lblRowID.Text)
                ' @MRowID and @OutputName are fixed for every row, while these three are filled
                ' from each row's source column.
                .Parameters.Add("@EmpRowID", SqlDbType.VarChar, 50, "EmpRowID")
                .Parameters.Add("@PaymentAmt", SqlDbType.Decimal, 20, "PaymentAmt")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
            End With
            ' Added and modified rows both run the same staging procedure.
            _SqlDA.UpdateCommand = _SqlDA.InsertCommand
            Dim dtCommit As DataTable = _dtEmp.GetChanges(DataRowState.Added Or DataRowState.Modified)
            ' GetChanges returns Nothing when no row is Added or Modified; the call is then
            ' skipped and the result still counts as success.
            If dtCommit IsNot Nothing Then _SqlDA.Update(dtCommit)
            _Result = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _SqlConn.Close() : _SqlConn.Dispose() : _SqlDA.Dispose() : _SqlCmd.Dispose() : _SqlCmd1.Dispose()
        End Try
        Return _Result
    End Function

    Private Sub lblRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRowID.TextChanged
        ' Skipped in add or edit mode so rows being typed are not replaced, and skipped while the
        ' list tab is showing.
        If Status > 1 Then Exit Sub
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblRowID.Text)
    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' While editing, picking the list tab switches straight back to the detail tab. The reload
        ' happens only on the detail tab and outside edit mode.
        If Status > 1 AndAlso Me.SuperTabControl1.SelectedTabIndex = 0 Then Me.SuperTabControl1.SelectedTabIndex = 1
        If Me.SuperTabControl1.SelectedTabIndex <> 1 Then Exit Sub
        If Status > 1 Then Exit Sub
        LoadDetail(lblRowID.Text)
    End Sub

    Private Sub btnEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmp.Click
        If Not BefDetail() Then Exit Sub
        With New HR_frmEmployeeSelect
            ' The employee dialog receives _dtEmp as its Data and is disposed once it closes.
            .MenuAllow = MenuAllow : .Data = _dtEmp : .ShowDialog(Me) : .Dispose()
        End With
    End Sub

    Private Sub btnData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnData.Click
        ' Validates and stages the current detail rows, then replaces _dtEmp with the calculation
        ' result for the selected period.
        If Not BefSave() Then Exit Sub
        If Not SaveEmp() Then Exit Sub
        Dim Sa(1) As SqlParameter
        Sa(0) = New SqlParameter : Sa(0).ParameterName = "@PeriodID" : Sa(0).Value = cmbPeriodID.Text
        Sa(1) = New SqlParameter : Sa(1).ParameterName = "@OutputName" : Sa(1).Value = JS_OutputName
        _dtEmp = JS_fReturnDataTable("HI_spPITPayment_Calc", Sa, True)
        dgvDetail.DataSource = Nothing : dgvDetail.DataSource = _dtEmp
    End Sub

    Private Sub BefDel()
        ' When the period's HRDate1 fails JS_fDateVerified, both delete and edit are disabled;
        ' this runs before a delete and at the start of an edit.
        If Not JS_fDateVerified(cmbPeriodID.ColValue("HRDate1")) Then JS_ActionBar1.DelEnable = False : JS_ActionBar1.EditEnable = False
    End Sub

    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        BefDel()
    End Sub

End Class
