' Maintains salary payment vouchers, each a header (period, branch, payer, dates, advance flag,
' memo) plus a grid of per-employee rows. The searched list is held in _dtList and shared through
' bds by the list grid, the bound header controls and the action bar. The detail grid shows
' _dtEmp, which LoadDetail, btnData, btnEmp and Excel refill or edit. Saving checks the header and
' duplicate employees, stages every detail row under a fresh RowID with SaveEmp, then saves the
' header in one transaction passing the same RowID. Tab changes and status values above 1, as set
' by Add and Edit, decide when the detail is reloaded or left alone.
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Public Class HP_frmSalaryPayment
    Dim _HR As New JS_HRSetup
    Dim _dtList, _dtEmp As New DataTable
    Dim bds As New BindingSource

    Private _ControlCreated As Boolean

    Private Sub GridList()
        Dim objCol As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .MultiSelect = False
            .CreatePanel()
            ' Single quotes in the period are doubled so the value stays a valid SQL string
            ' literal; for example O'1 becomes 'O''1'.
            .SQLNoRow = "(S.PeriodID='" & Replace(_HR.PeriodID, "'", "''") & "')"
        End With
    End Sub

    Private Sub GridEmp()
        Dim objCol As New JS_GridCol("HPPD", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSummaryBar = True
            .IsHideZero = False
            .CreatePanel()
        End With
    End Sub

    Private Sub Bind()
        ' The final True turns on formatting, so values such as dates convert between the column
        ' and the control text.
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        cmbPeriodID.DataBindings.Add(New Binding("Text", bds, "PeriodID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        txtPaymentID.DataBindings.Add(New Binding("Text", bds, "PaymentID", True))
        txtPayer.DataBindings.Add(New Binding("Text", bds, "Payer", True))
        cldPaymentDate.DataBindings.Add(New Binding("Value", bds, "PaymentDate", True))
        cldAdvanceDate.DataBindings.Add(New Binding("Value", bds, "AdvanceDate", True))
        chkIsAdvance.DataBindings.Add(New Binding("Checked", bds, "IsAdvance", True))
        txtMemo.DataBindings.Add(New Binding("Text", bds, "Memo", True))
    End Sub

    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub

    ''' <summary>
    ''' Replaces _dtEmp with a new table rather than clearing it, so any unsaved detail edits are
    ''' discarded.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtEmp = Data.JS_fReturnDataTable("HP_spSalaryPaymentDetail_Load", {"@MRowID"}, {_MRowID}, True)
        dgvDetail.DataSource = _dtEmp
    End Sub

    Private Sub Me_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' The tab cycling below runs only on the first activation; later activations return at
        ' once.
        If _ControlCreated Then Return
        ' Each tab control is switched to its second page and back, so every page has been shown
        ' once before the user works with it.
        SuperTabControl1.SelectedTabIndex = 1
        SuperTabControl2.SelectedTabIndex = 1
        SuperTabControl2.SelectedTabIndex = 0
        SuperTabControl1.SelectedTabIndex = 0
        _ControlCreated = True
    End Sub
    Private Sub Me_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Combos are filled before Bind so bound period and branch values have items to match.
        ComboAP.JS_sAPPeriodList(cmbPeriodID, "", True)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        GridList()
        GridEmp()
        dgvList.Find()
        Bind()
        LockEdit()
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.D1
                    If Status > 1 Then Exit Sub
                    SuperTabControl1.SelectedTabIndex = 0
                Case Keys.D2
                    SuperTabControl1.SelectedTabIndex = 1
                Case Keys.D3
                    If Not btnData.Enabled Then Exit Sub
                    btnData_Click(btnData, New EventArgs())
                Case Keys.D4
                    If Not btnExcel.Enabled Then Exit Sub
                    btnExcel_Click(btnExcel, New EventArgs())
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Stores a branch session with code "%" under RowID; if that fails the list is left unchanged.
    ''' </summary>
    Private Sub dgvList_FindClick(sender As Object, e As EventArgs) Handles dgvList.FindClick
        With dgvList
            Dim oSS As New JS_Session
            oSS.CFID = "BranchID"
            oSS.SessionID = RowID
            oSS.CodeID = "%"
            oSS.iAllow = 1
            If Not oSS.Save12 Then Exit Sub
            Dim _ParName() As String = {"@SessionID", "@Where", "@OutputName"}
            Dim _ParValue() As Object = {RowID, .SQLWhere, Cyvotor.Libs.Common.JS_OutputName}
            _dtList = Data.JS_fReturnDataTable("HP_spSalaryPayment_Find", _ParName, _ParValue, True)
        End With
        ' Rebinding bds moves the header controls, the action bar and the list grid to the new
        ' result together.
        bds.DataSource = _dtList
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
        ' The detail is reloaded only when the detail tab is showing.
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub


    Private Sub dgvList_DoubleClick(sender As Object, e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub


    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dtList.Rows.Add()
        ' The new row may sit elsewhere in the sorted or filtered view, so its view index is
        ' looked up before the position is set.
        bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))
        lblMRowID.Text = JS_NewID()
        JS_ActionBar1.Status = JS_eStatus.AddNew
        cmbBranchID.Text = JS_BranchID
        cmbPeriodID.Text = _HR.PeriodID
        cmbPeriodID.Focus()
        chkIsAdvance.Checked = True
        cldPaymentDate.Value = Today
        ' The advance date defaults to the period's HRDate2 column.
        cldAdvanceDate.Value = CDate(cmbPeriodID.ColValue("HRDate2"))
        LoadDetail(lblMRowID.Text)
    End Sub


    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        If Del() Then LockEdit()
    End Sub

    ''' <summary>
    ''' Returns False, leaving the list untouched, when the delete procedure fails.
    ''' </summary>
    Private Function Del() As Boolean
        Dim _ok As Boolean = False
        Dim _ParName() As String = {"@MRowID"}
        Dim _ParValue() As Object = {lblMRowID.Text}
        Dim _dr As Integer = bds.Position
        If Not Data.JS_fExecuteNonQuery("HP_spSalaryPayment_Del", _ParName, _ParValue, True) Then Return _ok
        bds.RemoveAt(_dr)
        ' With 3 rows and position 2, removal leaves 2 rows and the position moves back to 1. With
        ' position 1 it stays at 1. At position 0 with rows left, no branch runs. Deleting the
        ' only row sets -1.
        If _dr = bds.Count Then
            bds.Position = _dr - 1
        ElseIf _dr > 0 Then
            bds.Position = _dr
        End If
        _ok = True
        Return _ok
    End Function


    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' BefDel may clear EditEnable, so that is checked before entering edit status 3.
        BefDel()
        If Not JS_ActionBar1.EditEnable Then Exit Sub
        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)
        cmbPeriodID.Focus()
    End Sub

    ''' <summary>
    ''' _Step 1 checks only the header. Any other value also rejects duplicate employees.
    ''' </summary>
    Private Function BefSave(ByVal _Step As Byte) As Boolean
        If Funs.JS_fErrorPro(cmbPeriodID, JS_ActionBar1.Status) OrElse _
            Funs.JS_fErrorPro(cmbBranchID, JS_ActionBar1.Status) Then Return False
        ' Without an advance, the date is forced to HRDate2, which always passes the range check
        ' below.
        If Not chkIsAdvance.Checked Then cldAdvanceDate.Value = cmbPeriodID.ColValue("HRDate2")
        ' The advance date must lie between the period's HRDate1 and HRDate2 inclusive; otherwise
        ' the control shows an error and saving stops.
        If cldAdvanceDate.Value < cmbPeriodID.ColValue("HRDate1") OrElse cldAdvanceDate.Value > _
            cmbPeriodID.ColValue("HRDate2") Then
            Common.AP_Err.SetError(cldAdvanceDate, "Ngày tính tạm ứng phải thuộc tháng: " & cmbPeriodID.Text)
            Return False
        End If
        If _Step = 1 Then Return True
        If EmpDuplicated() Then Return False
        Return True
    End Function

    Private Function EmpDuplicated() As Boolean
        Dim _ok As Boolean = False
        ' AcceptChanges drops deleted rows and marks the rest Unchanged, so deleted employees are
        ' not counted. SaveEmp then re-marks the rows as Added.
        _dtEmp.AcceptChanges()
        Dim dups = From row In _dtEmp Group row By EmployeeID = row.Field(Of String)("EmployeeID") Into Count() _
               Select EmployeeID, iCount = Count
        Dim rowDups = From row In dups Where row.iCount > 1
        If rowDups.Count > 0 Then
            Dim _ErrShow As String = "Danh sách nhân viên không được trùng: Mỗi nhân viên chỉ được nhập 1 dòng. Vui lòng kiểm tra lại."
            For i As Integer = 0 To rowDups.Count - 1
                ' Each repeated employee adds a line such as E01 (2 lần), giving its ID and count.
                _ErrShow &= vbNewLine & rowDups(i).EmployeeID & " (" & rowDups(i).iCount & " lần)"
            Next
            Subs.JS_sErrShow(_ErrShow, "Thông báo lỗi ...")
            _ok = True
        End If
        Return _ok
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' A new RowID per save keeps each save's staged detail rows separate. SaveEmp and Save
        ' both pass it as @SessionID.
        RowID = JS_NewID()
        If Not BefSave(0) Then Return
        ' Detail rows are staged first; the header is saved only if staging succeeded.
        If Not SaveEmp() Then Exit Sub
        If Not Save() Then Exit Sub
        LoadDetail(lblMRowID.Text)
        LockEdit()

    End Sub

    Private Function Save() As Boolean
        Dim _ok As Boolean = False
        Dim cmd As New SqlCommand, cnn As New SqlConnection(Common.AP_Code.CNN)
        Dim tnx As SqlTransaction = Nothing
        Try
            cnn.Open()
            ' Only the header procedure runs inside this transaction; the detail rows were already
            ' written by SaveEmp over a separate connection.
            tnx = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                .CommandTimeout = 0
                .Transaction = tnx
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HP_spSalaryPayment_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@PeriodID", cmbPeriodID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@PaymentID", txtPaymentID.Text)
                .Parameters.AddWithValue("@Payer", txtPayer.Text)
                .Parameters.AddWithValue("@PaymentDate", cldPaymentDate.Value)
                .Parameters.AddWithValue("@AdvanceDate", cldAdvanceDate.Value)
                .Parameters.AddWithValue("@Memo", txtMemo.Text)
                .Parameters.AddWithValue("@IsAdvance", chkIsAdvance.Checked)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            tnx.Commit()
            ' EndEdit commits the bound header row only after the database commit succeeds.
            bds.EndEdit()
            _ok = True
        Catch ex As Exception
            Try
                ' A rollback failure is swallowed so the original error message is the one shown.
                tnx.Rollback()
            Catch ex2 As Exception
            End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return _ok
    End Function

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo discards pending edits by repeating the list search that Load runs.
        dgvList.Find()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        If Me.Status > 1 Then SuperTabControl1.SelectedTabIndex = 1
        ' The list grid and the three detail buttons are always in opposite enabled states, both
        ' driven by CloseButton.
        dgvList.Enabled = CloseButton
        dgvDetail.AllowUserToAddRows = False
        btnData.Enabled = Not CloseButton
        btnExcel.Enabled = Not CloseButton
        btnEmp.Enabled = Not CloseButton
        ' The period cannot be changed in edit status 3; in add mode it stays editable.
        If Status = 3 Then cmbPeriodID.Enabled = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
    End Sub

    Private Function SaveEmp() As Boolean
        Dim _ok As Boolean = False
        Dim InsertCommand As New SqlCommand, UpdateCommand As New SqlCommand
        Dim cnn As New SqlConnection(Cyvotor.Libs.Common.AP_Code.CNN)
        Dim da As New SqlDataAdapter
        ' Commits the cell being edited so its value is in _dtEmp before the rows are collected.
        dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
        For i As Integer = 0 To _dtEmp.Rows.Count - 1
            If _dtEmp.Rows(i).RowState = DataRowState.Deleted Then
                Continue For
            ElseIf _dtEmp.Rows(i).RowState = DataRowState.Unchanged Then
                ' Unchanged rows are marked Added so GetChanges returns every row that is not
                ' deleted, not just edited ones.
                _dtEmp.Rows(i).SetAdded()
            End If
            _dtEmp.Rows(i).EndEdit()
        Next
        Try
            If cnn.State <> ConnectionState.Open Then cnn.Open()
            da.InsertCommand = InsertCommand
            With da.InsertCommand
                .Connection = cnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "HP_spSalaryPaymentTmp_Save"
                .Parameters.AddWithValue("@SessionID", RowID)
                .Parameters.Add("@EmpRowID", SqlDbType.VarChar, 50, "EmpRowID")
                .Parameters.Add("@WorkDayWR", SqlDbType.Decimal, 20, "WorkDayWR")
                .Parameters.Add("@WorkDayRA", SqlDbType.Decimal, 20, "WorkDayRA")
                .Parameters.Add("@PaymentAmt", SqlDbType.Decimal, 20, "PaymentAmt")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
            End With
            ' Modified rows go through the same staging procedure as added rows.
            da.UpdateCommand = da.InsertCommand
            Dim dt As DataTable
            dt = _dtEmp.GetChanges(DataRowState.Added Or DataRowState.Modified)
            ' GetChanges returns Nothing when no row qualifies, and then no call is made.
            If dt IsNot Nothing Then da.Update(dt)
            _ok = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
        End Try
        Return _ok
    End Function

    Private Sub lblRowID_TextChanged(sender As Object, e As System.EventArgs) Handles lblMRowID.TextChanged
        ' While adding or editing, header text changes must not replace the detail being entered.
        If Status > 1 Then Exit Sub
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub cmbPeriodID_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbPeriodID.SelectedIndexChanged
        ' The advance date follows the chosen period only while adding or editing.
        If Status <= 1 Then Exit Sub
        cldAdvanceDate.Value = CDate(cmbPeriodID.ColValue("HRDate2"))
    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' While adding or editing, the list tab cannot be selected; the selection bounces back to
        ' the detail tab.
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        If SuperTabControl1.SelectedTabIndex <> 1 Then Exit Sub
        If Status > 1 Then Exit Sub
        ' The detail is reloaded on entering the detail tab only when no edit is in progress.
        LoadDetail(lblMRowID.Text)
    End Sub


    Private Sub btnEmp_Click(sender As Object, e As EventArgs) Handles btnEmp.Click
        SuperTabControl2.SelectedTabIndex = 1
        ' Only the header is validated here, since the employee list is about to change.
        If Not BefSave(1) Then Exit Sub
        Dim objFrm As New Cyvotor.ALL.HR_frmEmployeeSelect
        With objFrm
            .MenuAllow = Me.MenuAllow
            ' The selection form receives the same table object the grid shows, so its changes are
            ' seen by the detail grid.
            .Data = _dtEmp
            .ShowDialog(Me)
        End With
    End Sub

    Private Sub btnData_Click(sender As Object, e As EventArgs) Handles btnData.Click
        ' A new RowID is taken before loading, as in SaveClick.
        RowID = JS_NewID()
        If Not BefSave(1) Then Exit Sub
        Dim _ParName() As String = {"@PeriodID", "@BranchID", "AdvanceDate", "@IsAdvance"}
        Dim _ParValue() As Object = {cmbPeriodID.Text, cmbBranchID.Text, cldAdvanceDate.Value, chkIsAdvance.Checked}
        ' The old rows are cleared, then _dtEmp is replaced by rows built from the current period,
        ' branch, advance date and advance flag.
        _dtEmp.Rows.Clear()
        _dtEmp = Data.JS_fReturnDataTable("HP_spSalaryPayment_Load", _ParName, _ParValue, True)
        dgvDetail.DataSource = _dtEmp
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Using objFrm As New Libs.JS_frmImport(MenuID)
        ' The import form is disposed by Using whether or not the import runs; Excel runs only on
        ' OK.
        If objFrm.ShowDialog(Common.AP_MainForm) = Windows.Forms.DialogResult.OK Then Excel()
        End Using
    End Sub
    Private Sub Excel()
        ' The imported rows are read back by the shared output name and replace the detail table.
        _dtEmp = Data.JS_fReturnDataTable("HP_spSalaryPaymentDetail_Imp", {"@OuputName"}, {Libs.Common.JS_OutputName}, True)
        dgvDetail.DataSource = _dtEmp
    End Sub
    Private Sub BefDel()
        ' When the period's HRDate1 fails JS_fDateVerified, both delete and edit are disabled.
        ' Nothing here enables them again.
        If Not JS_fDateVerified(cmbPeriodID.ColValue("HRDate1")) Then
            JS_ActionBar1.DelEnable = False
            JS_ActionBar1.EditEnable = False
        End If
    End Sub

    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.BefDelClick
        BefDel()
    End Sub


End Class
