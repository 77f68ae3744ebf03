' Edits convalescence allowance documents. Each document has a header record and a set of employee
' detail lines. Header rows from the find procedure fill _dtList, and bds shares one current
' position between the list grid, the bound edit controls and the action bar. Changing the current
' row changes lblRowID, which reloads that header's lines into _dtEmp while the form is only
' viewing. Saving first validates through BefSave, then sends the detail lines with SaveEmp, and
' writes the header with Save only if that succeeded. Calc prices each line from _HR.MinSalarySI
' and two day counts, and printing fills a report table through a procedure before showing it.
Imports Cyvotor.Libs

Public Class HI_frmConvalescence : Inherits JS_Form
#Region "Private Variables"
    ''' <summary>
    ''' _HR supplies the current PeriodID, used as the default period and in the list grid's no-row
    ''' condition, and MinSalarySI, which Calc uses as the salary base.
    ''' </summary>
    Dim _HR As New Libs.JS_HRSetup
    ''' <summary>
    ''' Header rows returned by HI_spConvalescence_Find; bds wraps this table, so the list grid, the
    ''' bound controls and the action bar all follow one position.
    ''' </summary>
    Private _dtList As New DataTable
    ''' <summary>
    ''' Detail lines of the current header, replaced as a whole by every LoadDetail call, so lines
    ''' that have not been saved are dropped whenever it reloads.
    ''' </summary>
    Private _dtEmp As New DataTable
    Private WithEvents bds As New BindingSource
    ''' <summary>
    ''' Set after the first activation so the tab cycling in Me_Activated runs only once.
    ''' </summary>
    Private _ControlCreated As Boolean
    Private _IsCalculating As Boolean
#End Region

#Region "Private Function and sub-routine"

    Private Sub GridList()
        Dim oGridCol As New JS_GridCol(MenuID, dgvList) : With dgvList
            .AutoGenerateColumns = False : .AllowUserToAddRows = False : .AllowUserToDeleteRows = False
            .IsUseSearchBar = True : .IsUseSummaryBar = False : .MultiSelect = False : .ReadOnly = True
            .CreatePanel()
            .SQLException = "(B.IsRead=1)" : .SQLNoRow = "(PeriodID='" & _HR.PeriodID & "')"
        End With
    End Sub

    Private Sub GridEmp()
        ' The layout key MenuID & "D" keeps this grid's columns apart from the list grid's.
        ' Sorting is off because dgvDetail_CellEndEdit uses a grid row index as a _dtEmp row
        ' index, and that holds only while the grid shows rows in table order.
        Dim oGridCol As New JS_GridCol(MenuID & "D", dgvDetail) : With dgvDetail
            .AutoGenerateColumns = False : .AllowUserToAddRows = False : .AllowUserToDeleteRows = False
            .IsUseSummaryBar = True : .IsHideZero = False : .SortMode = DataGridViewColumnSortMode.NotSortable
            .CreatePanel()
        End With
    End Sub

    ''' <summary>
    ''' Every binding goes through bds, so moving its position refills all header fields. The
    ''' lblRowID change then triggers the detail reload in lblRowID_TextChanged.
    ''' </summary>
    Private Sub Bind()
        lblRowID.DataBindings.Add(New Binding("Text", bds, "RowID", True))
        cmbPeriodID.DataBindings.Add("Text", bds, "PeriodID", True)
        cmbBankID.DataBindings.Add("Text", bds, "BankID", True)
        cmbBranchID.DataBindings.Add("Text", bds, "BranchID", True)
        txtDocumentID.DataBindings.Add("Text", bds, "DocumentID", True)
        cldDocumentDate.DataBindings.Add("Value", bds, "DocumentDate", True)
        txtMemo.DataBindings.Add("Text", bds, "Memo", True)
        nudLaborCount.DataBindings.Add("Value", bds, "LaborCount", True)
        nudLaborFemale.DataBindings.Add("Value", bds, "LaborFemale", True)
        nudSalaryInsurSum.DataBindings.Add("Value", bds, "SalaryInsurSum", True)
    End Sub

    ''' <summary>
    ''' Called after find, delete and save so the action bar offers View actions only when a current
    ''' record exists.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = Libs.JS_Enum.JS_eStatus.View
        Else
            JS_ActionBar1.Status = Libs.JS_Enum.JS_eStatus.NoData
        End If
    End Sub

    ''' <summary>
    ''' The grid's DataSource is cleared before the new table is assigned, so the grid rebinds even
    ''' when the new table has the same shape as the old one.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        Dim Params(0) As SqlClient.SqlParameter
        Params(0) = New SqlClient.SqlParameter : Params(0).ParameterName = "@MRowID" : Params(0).Value = _MRowID
        _dtEmp = Data.JS_fReturnDataTable("HI_spConvalescenceDetail_Load", Params, True)
        dgvDetail.DataSource = Nothing
        dgvDetail.DataSource = _dtEmp
    End Sub

#End Region

#Region "Form Event"
    ''' <summary>
    ''' Moves both tab controls through their second page and back to the first, on the first
    ''' activation only, so later activations keep the tab the user chose.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If _ControlCreated Then Exit Sub
        SuperTabControl1.SelectedTabIndex = 1 : SuperTabControl2.SelectedTabIndex = 1 : SuperTabControl2.SelectedTabIndex = 0
        SuperTabControl1.SelectedTabIndex = 0 : _ControlCreated = True
    End Sub

    ''' <summary>
    ''' The combos are filled and both grids configured before dgvList.Find, which raises FindClick
    ''' and gives bds its data. Bind and LockEdit follow, so the controls bind to loaded data.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboAP.JS_sAPPeriodList(cmbPeriodID, "", True)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboCF.JS_sCFBankList(cmbBankID, "(IsOwner=1)", True)
        GridList() : GridEmp() : dgvList.Find()
        Bind() : LockEdit()
        nudLaborFemale.Minimum = 0 : nudLaborCount.Minimum = 0 : nudSalaryInsurSum.Minimum = 0
    End Sub

    ''' <summary>
    ''' Ctrl+1 to Ctrl+4 act as shortcuts. Ctrl+1 is refused in edit states, where the list tab is
    ''' blocked. Ctrl+3 and Ctrl+4 only act while their buttons are enabled, which StatusChanged
    ''' ties to the edit states.
    ''' </summary>
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.D1
                    If Status > JS_Enum.JS_eStatus.View Then Exit Sub
                    SuperTabControl1.SelectedTabIndex = 0
                Case Keys.D2
                    SuperTabControl1.SelectedTabIndex = 1
                Case Keys.D3
                    If Not btnEmp.Enabled Then Exit Sub Else btnEmp_Click(btnEmp, New System.EventArgs)
                Case Keys.D4
                    If Not btnCalc.Enabled Then Exit Sub Else btnCalc_Click(btnCalc, New System.EventArgs)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The session must be saved with BranchID before the find procedure runs. If that fails,
    ''' nothing is reloaded and the current data stays on screen.
    ''' </summary>
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Dim oSession As New JS_Session
        With oSession
            .CFID = "BranchID" : .SessionID = RowID : .CodeID = "%"
            If Not .Save12 Then
                Exit Sub
            End If
        End With
        Dim ParamField() As String = {"@SessionID", "@Where", "@OutputName"}
        Dim ParamValue() As Object = {RowID, dgvList.SQLWhere, Common.JS_OutputName}
        _dtList = Data.JS_fReturnDataTable("HI_spConvalescence_Find", ParamField, ParamValue, True)
        bds.DataSource = _dtList : JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = Nothing : dgvList.DataSource = bds
        LockEdit()
        ' With the list tab showing, details are not reloaded here. On the detail tab, the detail
        ' lines of the new current row are loaded at once.
        If SuperTabControl1.SelectedTabIndex = 0 Then
            Exit Sub
        Else
            LoadDetail(lblRowID.Text)
        End If
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

#End Region

#Region "JS_ActionBar"
    ''' <summary>
    ''' A blank row is appended to _dtList, and bds is moved to that row's index in the view, which
    ''' can differ from its table index. The new record then gets a fresh ID, the AddNew status, the
    ''' current period, an empty detail load and the branch labor figures from DataRead.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dtList.Rows.Add() : bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))
        lblRowID.Text = Funs.JS_NewID : JS_ActionBar1.Status = JS_Enum.JS_eStatus.AddNew
        cmbPeriodID.Text = _HR.PeriodID
        LoadDetail(lblRowID.Text)
        txtDocumentID.Focus()
        DataRead()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim SQL As String = "HI_spConvalescence_Del"
        Dim Params(0) As SqlClient.SqlParameter
        Params(0) = New SqlClient.SqlParameter : Params(0).ParameterName = "@RowID" : Params(0).Value = lblRowID.Text
        ' The position is captured before removal so that the next row can be selected. Example:
        ' with three rows, deleting index 2 leaves Count 2, which equals iPos, so the position
        ' moves to 1. Deleting index 1 keeps position 1, which is now the former third row.
        Dim iPos As Integer = bds.Position
        If Data.JS_fExecuteNonQuery(SQL, Params, True) Then
            ' AcceptChanges keeps the removed row from staying as a pending deletion. LockEdit
            ' runs before repositioning so the status becomes NoData when the last row goes.
            bds.RemoveAt(iPos) : _dtList.AcceptChanges() : LockEdit()
            If iPos = bds.Count Then
                bds.Position = iPos - 1
            ElseIf iPos > 0 Then
                bds.Position = iPos
            End If
        End If
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = JS_Enum.JS_eStatus.Edit
        LoadDetail(lblRowID.Text)
        txtDocumentID.Focus()
    End Sub

    ''' <summary>
    ''' A True result from JS_fErrorPro stops the check. Because OrElse short-circuits, only the
    ''' first empty field among document number, bank and branch is flagged.
    ''' </summary>
    Private Function BefDetail() As Boolean
        If Funs.JS_fErrorPro(txtDocumentID, Status, "") _
            OrElse Funs.JS_fErrorPro(cmbBankID, Status, "") OrElse Funs.JS_fErrorPro(cmbBranchID, Status, "") Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Checks run in order: header fields, document number uniqueness, detail cells, then duplicate
    ''' employees. The first failure ends the check, and btnCalc_Click applies the same gate before
    ''' calculating.
    ''' </summary>
    Private Function BefSave() As Boolean
        If Not BefDetail() Then Return False
        If DocumentDup() Then Return False
        If Not RequireCell() Then Return False
        If EmpDuplicated() Then Return False
        Return True
    End Function

    Private Function EmpDuplicated() As Boolean
        Dim bRes As Boolean = False
        ' AcceptChanges drops deleted rows, whose field values cannot be read in the query. It
        ' also returns every row to Unchanged, which SaveEmp later relies on.
        _dtEmp.AcceptChanges()
        Dim qResult = _
        From row In _dtEmp _
        Group By EmployeeID = row.Field(Of String)("EmployeeID") _
        Into Count() _
        Select EmployeeID, iCount = Count
        Dim qResult1 = From row In qResult Where row.iCount > 1
        ' Example: employee IDs A, A and B give one group with iCount 2, so the message gains the
        ' line "A (2 lần)" and the save is refused.
        If qResult1.Count > 0 Then
            Dim _msg As String = "Danh sách nhân viên không được trùng: Mỗi nhân viên chỉ được nhập 1 dòng. Vui lòng kiểm tra lại."
            For Index As Integer = 0 To qResult1.Count - 1
                _msg += "" & vbCrLf & qResult1(Index).EmployeeID & " (" & qResult1(Index).iCount & " lần)"
            Next
            Subs.JS_sErrShow(_msg, "Thông báo lỗi ...") : bRes = True
        End If
        Return bRes
    End Function

    ''' <summary>
    ''' Returns False at once when the grid is empty. Otherwise it marks every failing row instead
    ''' of stopping at the first. A line needs a nonzero MinSalaryInsur and at least one of DayOff2
    ''' and DayOff3; DayOff1 is not checked.
    ''' </summary>
    Private Function RequireCell() As Boolean
        Dim bRes As Boolean = True
        With dgvDetail : .ErrorClear()
            If .RowCount <= 0 Then
                Funs.JS_fMsgBox("Anh/Chị phải chọn danh sách nhân viên được hưởng trợ cấp.", MsgBoxStyle.OkCancel, JS_Enum.JS_MsgImage.Information, JS_Enum.JS_MsgButton.OK)
                Return False
            End If
            For Index As Integer = 0 To .RowCount - 1
                If .Item("MinSalaryInsur", Index).Value = 0 Then
                    .Item("MinSalaryInsur", Index).ErrorText = "Tiền lương tối thiểu bắt buộc nhập." : bRes = False
                End If
                If .Item("DayOff2", Index).Value = 0 AndAlso .Item("DayOff3", Index).Value = 0 Then
                    .Item("DayOff2", Index).ErrorText = "Anh/Chị phải nhập số ngày nghỉ."
                    .Item("DayOff3", Index).ErrorText = "Anh/Chị phải nhập số ngày nghỉ." : bRes = False
                End If
            Next
        End With
        Return bRes
    End Function

    ''' <summary>
    ''' The detail lines are sent before the header. The detail grid is reloaded only after the
    ''' header save succeeds, so a failed header save leaves the lines as the user entered them.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then
            Exit Sub
        ElseIf Not SaveEmp() Then
            Exit Sub
        ElseIf Save() Then
            LoadDetail(lblRowID.Text) : LockEdit()
        End If
    End Sub

    ''' <summary>
    ''' Writes the header in its own transaction. The detail lines sent earlier by SaveEmp used a
    ''' separate connection and are outside this transaction.
    ''' </summary>
    Private Function Save() As Boolean
        Dim bRes As Boolean = False
        Dim cn As New SqlClient.SqlConnection(Common.AP_Code.CNN())
        Dim cmd As New SqlClient.SqlCommand
        Dim tx As SqlClient.SqlTransaction = Nothing
        Try
            cn.Open() : tx = cn.BeginTransaction("A")
            With cmd
                .Connection = cn : .CommandTimeout = 0 : .Transaction = tx : .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure : .CommandText = "HI_spConvalescence_Save"
                .Parameters.AddWithValue("@RowID", lblRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@PeriodID", cmbPeriodID.Text)
                .Parameters.AddWithValue("@BankID", cmbBankID.Text)
                .Parameters.AddWithValue("@LaborCount", nudLaborCount.Value)
                .Parameters.AddWithValue("@LaborFemale", nudLaborFemale.Value)
                .Parameters.AddWithValue("@SalaryInsurSum", nudSalaryInsurSum.Value)
                .Parameters.AddWithValue("@Memo", txtMemo.Text)
                .Parameters.AddWithValue("@CreatorID", Common.JS_UserID)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            tx.Commit() : bds.EndEdit() : bRes = True
        Catch ex As Exception
            ' The rollback is guarded because tx is still Nothing if opening the connection
            ' failed, and a failed rollback must not hide the original error message.
            Try : tx.Rollback() : Catch ex1 As Exception : End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cn.Close() : cn.Dispose() : cmd.Dispose()
        End Try
        Return bRes
    End Function

    ''' <summary>
    ''' Undo simply re-runs the find, discarding the blank row from AddClick and any edits not yet
    ''' saved.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        dgvList.Find()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Statuses above View are the editing states, which force the detail tab.
        ' SuperTabControl1_SelectedTabChanged then keeps the list tab from being reselected.
        If Status > JS_Enum.JS_eStatus.View Then SuperTabControl1.SelectedTabIndex = 1
        dgvList.Enabled = CloseButton : dgvDetail.AllowUserToAddRows = False
        btnEmp.Enabled = Not CloseButton : btnCalc.Enabled = Not CloseButton
        ' In Edit, the document number and branch of an existing record are locked, while AddNew
        ' leaves them editable.
        If Status = JS_Enum.JS_eStatus.Edit Then
            txtDocumentID.Enabled = False : cmbBranchID.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' RunSP must succeed first, because the report reads the per-output table built from the
    ''' output name, for example [zABC_HI_tmpConvalescence] when the output name is ABC.
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        SuperTabControl1.SelectedTabIndex = 1
        Dim oMenuFR As New JS_MenuRun
        With oMenuFR
            .ReportID = MenuID : .ModuleID = "HI" : .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_HI_tmpConvalescence]"
            .CanPrt = CanPrt
        End With
        If RunSP(oMenuFR) Then
            FR.MenuFR.JS_MenuFR(oMenuFR)
        End If
    End Sub

    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        Dim bRes As Boolean = False
        Dim cn As New SqlClient.SqlConnection(Common.AP_Code.CNN())
        Dim cmd As New SqlClient.SqlCommand
        Try
            cn.Open()
            With cmd
                .Connection = cn : .CommandTimeout = 0
                .Parameters.Clear() : .CommandType = CommandType.StoredProcedure
                .CommandText = "HI_rptConvalescence"
                .Parameters.AddWithValue("@MRowID", lblRowID.Text)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With : bRes = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cn.Close() : cn.Dispose() : cmd.Dispose()
        End Try
        Return bRes
    End Function

    ''' <summary>
    ''' When the number is a duplicate, the field is re-enabled and focused even in Edit status,
    ''' where StatusChanged had disabled it.
    ''' </summary>
    Private Function DocumentDup() As Boolean
        Dim bRes As Boolean = False
        Dim oDocumentDup As New Libs.JS_Document_Dup
        With oDocumentDup
            .TransID = MenuID : .MRowID = lblRowID.Text : .DocumentID = txtDocumentID.Text
        End With
        If oDocumentDup.IsDup("Số chứng từ bị trùng, Anh/Chị vui lòng kiểm tra lại") Then
            Common.AP_Err.SetError(txtDocumentID, "Số phiếu bị trùng.")
            txtDocumentID.Enabled = True : txtDocumentID.Focus() : bRes = True
        End If
        Return bRes
    End Function

    ''' <summary>
    ''' The temporary detail table is created first, and a failure there ends the save before
    ''' anything is sent.
    ''' </summary>
    Private Function SaveEmp() As Boolean
        Dim bRes As Boolean = False
        If Not Data.JS_fTempTableCreate("HI_tblConvalescenceDetail", "_HI_tmpConvalescenceDetail", "MRowID") Then Return False
        Dim sqlCmdI As New SqlClient.SqlCommand
        Dim cn As New SqlClient.SqlConnection(Common.AP_Code.CNN())
        Dim sqlDaI As New SqlClient.SqlDataAdapter
        ' Commits a cell still being edited so its value reaches _dtEmp before the rows are
        ' collected.
        dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
        For Index As Integer = 0 To _dtEmp.Rows.Count - 1
            If _dtEmp.Rows(Index).RowState <> DataRowState.Deleted Then
                ' Earlier AcceptChanges calls in EmpDuplicated and btnCalc_Click leave rows
                ' Unchanged. Marking them Added makes every remaining line go to the save
                ' procedure on each save.
                If _dtEmp.Rows(Index).RowState = DataRowState.Unchanged Then _dtEmp.Rows(Index).SetAdded()
                _dtEmp.Rows(Index).EndEdit()
            End If
        Next
        Try
            If cn.State <> ConnectionState.Open Then cn.Open()
            sqlDaI.InsertCommand = sqlCmdI
            With sqlDaI.InsertCommand
                .Connection = cn
                .CommandTimeout = 0 : .CommandType = CommandType.StoredProcedure
                .Parameters.Clear() : .CommandText = "HI_spConvalescenceDetail_tmpSave"
                .Parameters.AddWithValue("@MRowID", lblRowID.Text)
                .Parameters.Add("@EmpRowID", SqlDbType.VarChar, 50, "EmpRowID")
                .Parameters.Add("@MinSalaryInsur", SqlDbType.Decimal, 20, "MinSalaryInsur")
                .Parameters.Add("@DayOff1", SqlDbType.Decimal, 20, "DayOff1")
                .Parameters.Add("@DayOff2", SqlDbType.Decimal, 20, "DayOff2") : .Parameters.Add("@DayOff3", SqlDbType.Decimal, 20, "DayOff3")
                .Parameters.Add("@InsurAmt", SqlDbType.Decimal, 20, "InsurAmt")
                .Parameters.Add("@Condition", SqlDbType.NVarChar, 250, "Condition") : .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName) : End With
            ' Added and Modified rows both go through the same tmpSave procedure. The
            ' source-column parameters read each row's values.
            sqlDaI.UpdateCommand = sqlDaI.InsertCommand
            ' The flags Added (4) and Modified (16) sum to 20, the same as combining them with Or.
            ' GetChanges returns Nothing when no row matches, which is why the Update call is
            ' guarded.
            Dim iTab As DataTable : iTab = _dtEmp.GetChanges(DataRowState.Added + DataRowState.Modified)
            If Not iTab Is Nothing Then sqlDaI.Update(iTab)
            bRes = True
        Catch ex As Exception : Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cn.Close() : cn.Dispose()
        End Try
        Return bRes
    End Function
#End Region

    ''' <summary>
    ''' Reloads only while viewing, so navigating the list shows each record's lines. During
    ''' editing, the lines being entered are kept.
    ''' </summary>
    Private Sub lblRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRowID.TextChanged
        If Status > JS_Enum.JS_eStatus.View Then Exit Sub
        LoadDetail(lblRowID.Text)
    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' While editing, a switch to the list tab is undone by moving back to the detail tab.
        If Status > JS_Enum.JS_eStatus.View AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
    End Sub

    Private Sub btnEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmp.Click
        If Not BefDetail() Then Exit Sub
        ' The dialog receives the _dtEmp table itself as its Data.
        Using oFrm As New ALL.HR_frmEmployeeSelect
            With oFrm : .MenuAllow = MenuAllow : .Data = _dtEmp : .ShowDialog(Me) : End With
        End Using
    End Sub

    Private Sub cldDocumentDate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cldDocumentDate.Validated
        ' Keeps the period in step with the document date each time the date is validated.
        cmbPeriodID.Text = Funs.JS_fPeriodID(cldDocumentDate.Value)
    End Sub

    Private Sub btnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc.Click
        If Not BefSave() Then Exit Sub
        ' Accepting before the loop removes deleted rows. Accepting after it leaves the calculated
        ' values unflagged, and SaveEmp re-marks them as Added anyway.
        _dtEmp.AcceptChanges()
        For Index As Integer = 0 To _dtEmp.Rows.Count - 1
            Calc(Index)
        Next
        _dtEmp.AcceptChanges()
    End Sub

    ''' <summary>
    ''' MinSalaryInsur is always overwritten with _HR.MinSalarySI, and DayOff1 does not enter the
    ''' amount. Example: a base of 1,000,000 with DayOff2 = 2 and DayOff3 = 1 gives 1,000,000 × (0.5
    ''' + 0.4) = 900,000.
    ''' </summary>
    Private Sub Calc(ByVal _Row As Integer)
        If _dtEmp(_Row).RowState = DataRowState.Deleted Then Exit Sub
        _dtEmp.Rows(_Row).Item("MinSalaryInsur") = _HR.MinSalarySI
        _dtEmp.Rows(_Row).Item("InsurAmt") = _HR.MinSalarySI * (0.25 * _dtEmp.Rows(_Row).Item("DayOff2") + 0.4 * _dtEmp.Rows(_Row).Item("DayOff3"))
    End Sub

    Private Sub btnRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRead.Click
        DataRead()
    End Sub

    Private Sub DataRead()
        Dim dtRes As New DataTable
        ' Only the first returned row is used. When no rows come back, the three labor fields keep
        ' their current values.
        dtRes = Data.JS_fReturnDataTable("HR_spEmployeeInfo", New SqlClient.SqlParameter("@BranchID", cmbBranchID.Text), True)
        If dtRes.Rows.Count > 0 Then
            nudLaborCount.Value = dtRes.Rows(0).Item("LaborCount")
            nudLaborFemale.Value = dtRes.Rows(0).Item("LaborFemale")
            nudSalaryInsurSum.Value = dtRes.Rows(0).Item("SalaryCalcInsur")
        End If
    End Sub


    Private Sub cmbBranchID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBranchID.SelectedIndexChanged
        ' Reads only in editing states, so branch changes caused by binding during navigation do
        ' not overwrite a stored header's figures.
        If Status <= JS_Enum.JS_eStatus.View Then Exit Sub
        DataRead()
    End Sub

    Private Sub dgvDetail_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellEndEdit
        ' Only lines being entered are recalculated, not a grid that is being rebound.
        If Status <= JS_Enum.JS_eStatus.View Then Exit Sub
        ' Only the salary base and the two priced day-count columns trigger Calc; edits to other
        ' columns leave InsurAmt unchanged.
        Select Case dgvDetail.Columns(e.ColumnIndex).Name
            Case "MinSalaryInsur", "DayOff2", "DayOff3"
            Case Else
                Exit Sub
        End Select
        Calc(e.RowIndex)
    End Sub

    Private Sub txtMemo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMemo.TextChanged

    End Sub
End Class
