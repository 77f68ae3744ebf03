' A Windows Forms screen for insurance-change documents, with a read-only list grid of headers and
' an editable grid of employee detail rows. Both the list grid and the header controls bind
' through bds, so moving to another row changes lblRowID, and that value is the key every load,
' save, delete and print call uses. Load sets up both grids, runs Find and then binds the header
' controls. Saving and calculating first write the detail rows to an output-named temp table
' through SaveEmp, then call a stored procedure. The action bar Status drives which tab and
' buttons are usable.
Imports Cyvotor.Libs
Imports System.Data.SqlClient

Public Class HI_frmInsurChanged
    Inherits JS_Form
    ''' <summary>
    ''' Only its PeriodID is read here, to build the list grid's no-row filter.
    ''' </summary>
    Private _HR As New JS_HRSetup
    ''' <summary>
    ''' Header rows returned by Find; bds wraps this table, and Add appends blank rows to it.
    ''' </summary>
    Private _dtList As New DataTable
    ''' <summary>
    ''' Detail rows of the current document; LoadDetail and btnLoad replace it with a new table, and
    ''' btnEmp hands this same reference to the employee-selection dialog.
    ''' </summary>
    Private _dtEmp As New DataTable
    ''' <summary>
    ''' Shared by the list grid and the header bindings, so both always show the same current row.
    ''' </summary>
    Private WithEvents bds As New BindingSource
    ''' <summary>
    ''' Set after the first Activated pass so the tab switching there runs once per form instance.
    ''' </summary>
    Private _ControlCreated As Boolean
    Private _IsCalculating As Boolean
    Private _iCol As Integer
    Private _iRow As Integer

    ''' <summary>
    ''' Configures the list grid as read-only and single-select, with a search bar and no summary
    ''' bar.
    ''' </summary>
    Private Sub GridList()
        Dim _Col As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .MultiSelect = False
            .ReadOnly = True
            .CreatePanel()

            .SQLException = "(B.IsRead=1)"
            ' Single quotes in PeriodID are doubled so the value stays inside the SQL literal,
            ' e.g. O'X becomes 'O''X'.
            .SQLNoRow = "(PeriodID='" & Replace(_HR.PeriodID, "'", "''") & "')"
        End With
    End Sub
    ''' <summary>
    ''' The detail grid takes its column layout from MenuID with "D" appended, so it is kept
    ''' separate from the list grid's layout.
    ''' </summary>
    Private Sub GridEmp()
        Dim _Col As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSummaryBar = True
            .IsHideZero = False
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .CreatePanel()
        End With
        ' Each CType assumes the named column is a JS_GridColComboEx; a column of another type
        ' throws at load. The group list is limited by the filter "(ParentID<>'')".
        ComboHR.JS_sHIInsurGroup(CType(dgvDetail.Columns("GroupID"), Cyvotor.Libs.JS_GridColComboEx), "(ParentID<>'')")
        ComboAP.JS_sAPPeriodList(CType(dgvDetail.Columns("PeriodID1"), Cyvotor.Libs.JS_GridColComboEx))
        ComboAP.JS_sAPPeriodList(CType(dgvDetail.Columns("PeriodID2"), Cyvotor.Libs.JS_GridColComboEx))
        ComboHR.JS_sHCJobTitleList(CType(dgvDetail.Columns("JobTitleID1"), Cyvotor.Libs.JS_GridColComboEx))
        ComboHR.JS_sHCJobTitleList(CType(dgvDetail.Columns("JobTitleID2"), Cyvotor.Libs.JS_GridColComboEx))
    End Sub
    ''' <summary>
    ''' Bindings use formatting, and lblRowID follows the current RowID, so moving bds raises
    ''' lblRowID.TextChanged, which reloads the detail.
    ''' </summary>
    Private Sub Bind()
        lblRowID.DataBindings.Add(New Binding("Text", bds, "RowID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        txtMemo.DataBindings.Add(New Binding("Text", bds, "Memo", True))
    End Sub
    ''' <summary>
    ''' Status 1 when bds holds at least one row and 0 when it is empty; Add and Edit set 2 and 3
    ''' directly.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
    Private Sub LoadDetail(ByVal _MRowID As String)
        Dim _prm(0) As SqlParameter
        _prm(0) = New SqlParameter
        _prm(0).ParameterName = "@MRowID"
        _prm(0).Value = _MRowID
        _dtEmp = Data.JS_fReturnDataTable("HI_spInsurChangedDetail_Load", _prm)

        ' The DataSource is cleared first so the grid drops its binding to the old table before it
        ' takes the new one.
        dgvDetail.DataSource = Nothing
        dgvDetail.DataSource = _dtEmp
    End Sub
    ''' <summary>
    ''' Selects the second tab of both tab controls and then returns each to its first tab, only on
    ''' the first activation.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If _ControlCreated Then Exit Sub

        SuperTabControl1.SelectedTabIndex = 1
        SuperTabControl2.SelectedTabIndex = 1
        SuperTabControl2.SelectedTabIndex = 0
        SuperTabControl1.SelectedTabIndex = 0

        _ControlCreated = True
    End Sub
    ''' <summary>
    ''' The branch combo and both grids must be set up before Find fills bds, and Bind runs after
    ''' Find. LockEdit comes last so that Status matches the rows just loaded.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboAP.JS_sAPBranchList(cmbBranchID)

        GridList()
        GridEmp()
        dgvList.Find()
        Bind()
        LockEdit()
    End Sub
    ''' <summary>
    ''' Ctrl+1 to Ctrl+4 shortcuts. Ctrl+3 and Ctrl+4 check the button's Enabled state, so the
    ''' shortcut follows the same rules StatusChanged applies to the buttons.
    ''' </summary>
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.D1
                    If Status > 1 Then Exit Sub
                    SuperTabControl1.SelectedTabIndex = 0
                Case Keys.D2
                    SuperTabControl1.SelectedTabIndex = 1
                Case Keys.D3
                    If btnEmp.Enabled = False Then Exit Sub
                    btnEmp_Click(btnEmp, New System.EventArgs)
                Case Keys.D4
                    If btnLoad.Enabled = False Then Exit Sub
                    btnLoad_Click(btnLoad, New System.EventArgs)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' The session row is saved first with branch code "%"; if that fails, nothing is reloaded.
    ''' Find then passes the grid's current SQLWhere and the output name to HI_spInsurChanged_Find,
    ''' and rebinds bds, the action bar and the grid to the new table.
    ''' </summary>
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Dim _Session As New JS_Session
        With _Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If .Save12 = False Then Exit Sub
        End With
        Dim _FieldNames() As String = {"@SessionID", "@Where", "@OutputName"}
        Dim _FieldValues() As Object = {RowID, dgvList.SQLWhere, JS_OutputName}
        _dtList = Data.JS_fReturnDataTable("HI_spInsurChanged_Find", _FieldNames, _FieldValues)
        bds.DataSource = _dtList
        JS_ActionBar1.BindingBar = bds

        dgvList.DataSource = Nothing
        dgvList.DataSource = bds

        LockEdit()

        ' On the list tab the detail is not loaded; SelectedTabChanged loads it once the detail
        ' tab is shown.
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblRowID.Text)
    End Sub
    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub
    ''' <summary>
    ''' Appends a blank header row and moves bds to it. JS_fViewIndex converts the table row to its
    ''' index in the binding source's view before a new ID is written into lblRowID.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dtList.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))
        lblRowID.Text = Funs.JS_NewID()

        ' Status 2 raises StatusChanged, which moves to the detail tab. From then on
        ' SelectedTabChanged and lblRowID.TextChanged skip loading, so the explicit LoadDetail
        ' below is needed.
        JS_ActionBar1.Status = 2

        LoadDetail(lblRowID.Text)

        txtDocumentID.Focus()
    End Sub
    ''' <summary>
    ''' Deletes the current header in the database and, only on success, removes it from bds.
    ''' </summary>
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim _sSQL As String = "HI_spInsurChanged_Del"
        Dim _prm(0) As SqlParameter
        _prm(0) = New SqlParameter
        _prm(0).ParameterName = "@RowID"
        _prm(0).Value = lblRowID.Text

        ' The position is captured before removal so the cursor can be restored afterwards.
        Dim _Pos As Integer = bds.Position
        If Data.JS_fExecuteNonQuery(_sSQL, _prm) = True Then
            bds.RemoveAt(_Pos)
            ' AcceptChanges drops the row now marked Deleted, so it no longer sits in _dtList.
            _dtList.AcceptChanges()
            LockEdit()
            ' With 5 rows, deleting position 4 leaves 4 rows, so the cursor moves to 3. Deleting
            ' position 2 keeps position 2, which now holds the next row.
            If _Pos = bds.Count Then
                bds.Position = _Pos - 1
            ElseIf _Pos > 0 Then
                bds.Position = _Pos
            End If
        End If
    End Sub
    ''' <summary>
    ''' Status 3 makes StatusChanged disable the document number. The detail is reloaded here
    ''' because the tab handlers skip loading while Status is above 1.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
        LoadDetail(lblRowID.Text)
        txtDocumentID.Focus()
    End Sub

    ''' <summary>
    ''' Header checks: JS_fErrorPro returning True means the control failed, and the check stops at
    ''' the first failure.
    ''' </summary>
    Private Function BefDetail() As Boolean
        If Funs.JS_fErrorPro(txtDocumentID, Status) Then Return False
        If Funs.JS_fErrorPro(cmbBranchID, Status) Then Return False

        Return True
    End Function
    ''' <summary>
    ''' Checks run in order: header fields, then a duplicate document number, then the detail grid,
    ''' and the first failure stops the rest.
    ''' </summary>
    Private Function BefSave(ByVal _Step As Byte) As Boolean
        If BefDetail() = False Then Return False
        If DocumentDup() Then Return False

        If RequireCell(_Step) = False Then Return False

        Return True
    End Function
    ''' <summary>
    ''' Step 0 checks only GroupID (used by btnLoad); step 1 also requires PeriodID1 and JobTitleID2
    ''' (used by Save).
    ''' </summary>
    Private Function RequireCell(ByVal _Step As Byte) As Boolean
        Dim _AllowSave As Boolean = True
        With dgvDetail
            .ErrorClear()
            If .RowCount <= 0 Then
                Funs.JS_fMsgBox("Anh/Chị phải chọn danh sách nhân viên tham gia Bảo hiểm.", MsgBoxStyle.OkOnly, JS_Enum.JS_MsgImage.Warning, JS_Enum.JS_MsgButton.OK)
                Return False
            End If

            ' Every row is checked before returning, so all missing cells are flagged at once
            ' rather than only the first.
            For i As Integer = 0 To .RowCount - 1
                If .Item("GroupID", i).Value Is DBNull.Value OrElse .Item("GroupID", i).Value = "" Then
                    .Item("GroupID", i).ErrorText = "Mã phân loại bắt buộc nhập"
                    _AllowSave = False
                End If
                If _Step = 0 Then Continue For

                If .Item("PeriodID1", i).Value Is DBNull.Value OrElse .Item("PeriodID1", i).Value = "" Then
                    .Item("PeriodID1", i).ErrorText = "Kỳ bắt đầu phải nhập"
                    _AllowSave = False
                End If
                If .Item("JobTitleID2", i).Value Is DBNull.Value OrElse .Item("JobTitleID2", i).Value = "" Then
                    .Item("JobTitleID2", i).ErrorText = "Chức danh công việc mới/hiện phải nhập."
                    _AllowSave = False
                End If
            Next

            Return _AllowSave
        End With
    End Function
    ''' <summary>
    ''' Validates, writes the detail rows to the temp table, then saves the header in a transaction.
    ''' SaveEmp uses its own connection, so its writes are not part of this transaction.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If BefSave(1) = False Then Exit Sub
        If SaveEmp() = False Then Exit Sub

        Dim cnn As New SqlConnection(Common.AP_Code.CNN)
        Dim cmd As New SqlCommand
        Dim tnx As SqlTransaction = Nothing
        Try
            cnn.Open()
            tnx = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                .CommandTimeout = 0
                .Transaction = tnx
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HI_spInsurChanged_Save"
                ' RowID is uppercased here as in SaveEmp's @MRowID, so the header and detail keys
                ' match.
                .Parameters.AddWithValue("@RowID", lblRowID.Text.ToUpper)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@Memo", txtMemo.Text)

                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            tnx.Commit()
            ' After commit, EndEdit pushes the bound header values into the current row. LockEdit
            ' returns Status to 1, and the detail is reread from the database.
            bds.EndEdit()
            LockEdit()
            LoadDetail(lblRowID.Text)
        Catch ex As Exception
            ' The rollback has its own Try because tnx is still Nothing if Open failed, and a
            ' rollback can throw on a broken connection. Either way the original error is shown.
            Try
                tnx.Rollback()
            Catch ex1 As Exception
            End Try
            Subs.JS_sErrShow(ex.Message)
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Discards unsaved header rows and edits by rerunning Find.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        dgvList.Find()
    End Sub
    ''' <summary>
    ''' While adding or editing, the detail tab is forced. The list grid is enabled, and the
    ''' employee and load buttons disabled, according to CloseButton.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        If Status > 1 Then SuperTabControl1.SelectedTabIndex = 1
        dgvList.Enabled = CloseButton
        dgvDetail.AllowUserToAddRows = False
        btnEmp.Enabled = Not CloseButton
        btnLoad.Enabled = Not CloseButton
        If Status = 3 Then
            txtDocumentID.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The report reads two tables named from the output name. A "]" is doubled for bracket
    ''' quoting, so a]b gives [za]]b_HI_tmpInsurChanged1]. The tables are filled by RunSP first, and
    ''' the report opens only when RunSP succeeds.
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        SuperTabControl1.SelectedTabIndex = 1
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "HI"
            .SQL = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_HI_tmpInsurChanged1]"
            .SQL1 = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_HI_tmpInsurChanged2]"
            .CanPrt = CanPrt
        End With
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub
    ''' <summary>
    ''' Runs HI_rptInsurChanged for the current header. It returns True only when the procedure runs
    ''' without an exception; otherwise it shows the message and returns False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(Common.AP_Code.CNN)
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HI_rptInsurChanged"
                .Parameters.AddWithValue("@MRowID", lblRowID.Text)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            Return True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message)
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Groups the temp detail rows by employee and reports any employee listed more than once; the
    ''' result comes from JS_fDuplicatedCheck.
    ''' </summary>
    Private Function DuplicatedCheck() As Boolean
        Dim _sSQL As String = "SELECT E.EmployeeID, E.EmployeeName, COUNT(*) AS DupCount " & _
                                "FROM [z" & Replace(JS_OutputName, "]", "]]") & "_HI_tmpInsurChangedDetail] R " & _
                                "INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = R.EmpRowID " & _
                                "GROUP BY E.EmployeeID, E.EmployeeName HAVING COUNT(*)>1"
        Return Funs.JS_fDuplicatedCheck(_sSQL, "Danh sách nhân viên bị trùng")
    End Function
    ''' <summary>
    ''' Returns True when the document number is already used. In that case it re-enables the number
    ''' box, which Edit had disabled, so the user can correct it.
    ''' </summary>
    Private Function DocumentDup() As Boolean
        Dim _dp As Boolean = False
        Dim _p1 As New JS_Document_Dup
        With _p1
            .TransID = MenuID
            .MRowID = lblRowID.Text
            .DocumentID = txtDocumentID.Text
        End With
        _dp = _p1.IsDup("Số chứng từ bị trùng, Anh/Chị vui lòng kiểm tra lại")

        If _dp Then
            Common.AP_Err.SetError(txtDocumentID, "Số phiếu bị trùng.")
            txtDocumentID.Enabled = True
            txtDocumentID.Focus()
        End If

        Return _dp
    End Function
    ''' <summary>
    ''' Writes every non-deleted detail row to the temp table through
    ''' HI_spInsurChangedDetail_tmpSave, and returns False if the temp table cannot be made or any
    ''' write fails.
    ''' </summary>
    Private Function SaveEmp() As Boolean
        SaveEmp = False
        If Not Data.JS_fTempTableCreate("HI_tblInsurChangedDetail", "_HI_tmpInsurChangedDetail", "MRowID") Then Return False

        Dim cmdInsert As New SqlCommand
        Dim cmdSave As New SqlCommand
        Dim _Cnn As New SqlConnection(Common.AP_Code.CNN)
        Dim _DA As New SqlDataAdapter

        ' Commits a pending cell edit so the last typed value is in the table before the rows are
        ' read.
        dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
        For i As Integer = 0 To _dtEmp.Rows.Count - 1
            If _dtEmp.Rows(i).RowState = DataRowState.Deleted Then
                Continue For
            ElseIf _dtEmp.Rows(i).RowState = DataRowState.Unchanged Then
                ' Unchanged rows are marked Added so GetChanges includes them. With one unchanged,
                ' one modified and one deleted row, two procedure calls are made.
                _dtEmp.Rows(i).SetAdded()
            End If
            ' Ends any pending edit on the row so its proposed values become current before the
            ' adapter reads them.
            _dtEmp.Rows(i).EndEdit()
        Next

        Try
            If _Cnn.State <> ConnectionState.Open Then _Cnn.Open()

            _DA.InsertCommand = cmdInsert
            With _DA.InsertCommand
                .Connection = _Cnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "HI_spInsurChangedDetail_tmpSave"

                .Parameters.AddWithValue("@MRowID", lblRowID.Text.ToUpper)
                .Parameters.Add("@RowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@EmpRowID", SqlDbType.VarChar, 50, "EmpRowID")
                .Parameters.Add("@GroupID", SqlDbType.VarChar, 50, "GroupID")

                .Parameters.Add("@JobTitleID1", SqlDbType.VarChar, 50, "JobTitleID1")
                .Parameters.Add("@JobTitleID2", SqlDbType.VarChar, 50, "JobTitleID2")

                .Parameters.Add("@SalaryCalcInsurO", SqlDbType.Decimal, 50, "SalaryCalcInsurO")
                .Parameters.Add("@AllowanceInsurO1", SqlDbType.Decimal, 50, "AllowanceInsurO1")
                .Parameters.Add("@AllowanceInsurO2", SqlDbType.Decimal, 50, "AllowanceInsurO2")
                .Parameters.Add("@AllowanceInsurO3", SqlDbType.Decimal, 50, "AllowanceInsurO3")
                .Parameters.Add("@AllowanceInsurO9", SqlDbType.Decimal, 50, "AllowanceInsurO9")

                .Parameters.Add("@SalaryCalcInsurN", SqlDbType.Decimal, 50, "SalaryCalcInsurN")
                .Parameters.Add("@AllowanceInsurN1", SqlDbType.Decimal, 50, "AllowanceInsurN1")
                .Parameters.Add("@AllowanceInsurN2", SqlDbType.Decimal, 50, "AllowanceInsurN2")
                .Parameters.Add("@AllowanceInsurN3", SqlDbType.Decimal, 50, "AllowanceInsurN3")
                .Parameters.Add("@AllowanceInsurN9", SqlDbType.Decimal, 50, "AllowanceInsurN9")
                .Parameters.Add("@PeriodID1", SqlDbType.VarChar, 50, "PeriodID1")
                .Parameters.Add("@PeriodID2", SqlDbType.VarChar, 50, "PeriodID2")
                .Parameters.Add("@Ratio", SqlDbType.Decimal, 50, "Ratio")
                .Parameters.Add("@IsNoReturnHICard", SqlDbType.Bit, 50, "IsNoReturnHICard")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
            End With
            ' Modified rows go through the same procedure as added ones, so every row is sent the
            ' same way.
            _DA.UpdateCommand = _DA.InsertCommand
            ' GetChanges returns Nothing when no row is Added or Modified, for example when the
            ' grid is empty, hence the check before Update.
            Dim _MyData As DataTable = _dtEmp.GetChanges(DataRowState.Modified Or DataRowState.Added)
            If Not _MyData Is Nothing Then _DA.Update(_MyData)
            Return True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message)
        Finally
            _Cnn.Close()
            _Cnn.Dispose()
            cmdInsert.Dispose()
            cmdSave.Dispose()
            _DA.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Reloads the detail when the header changes, but only on the detail tab and outside add and
    ''' edit; in those modes Add and Edit load it themselves.
    ''' </summary>
    Private Sub lblRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRowID.TextChanged
        If Status > 1 Then Exit Sub
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblRowID.Text)
    End Sub
    ''' <summary>
    ''' In add or edit mode, choosing the list tab is bounced back to the detail tab. That
    ''' reassignment raises this event again, and the second pass exits because Status is above 1.
    ''' </summary>
    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub
            LoadDetail(lblRowID.Text)
        End If
    End Sub
    ''' <summary>
    ''' Requires valid header fields, then opens the employee picker on the same _dtEmp table the
    ''' grid shows.
    ''' </summary>
    Private Sub btnEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmp.Click
        If BefDetail() = False Then Exit Sub
        With New ALL.HR_frmEmployeeSelect
            .MenuAllow = MenuAllow
            .Data = _dtEmp
            .ShowDialog(Me) : .Dispose()
        End With
    End Sub
    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        If BefSave(0) = False Then Exit Sub
        If SaveEmp() = False Then Exit Sub

        _dtEmp = Data.JS_fReturnDataTable("HI_spInsurChangedDetail_Calc", New SqlParameter("@OutputName", JS_OutputName))

        dgvDetail.DataSource = Nothing
        dgvDetail.DataSource = _dtEmp
    End Sub
    ''' <summary>
    ''' Records the last entered cell's column and row indexes.
    ''' </summary>
    Private Sub dgvDetail_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellEnter
        _iCol = e.ColumnIndex
        _iRow = e.RowIndex
    End Sub

End Class
