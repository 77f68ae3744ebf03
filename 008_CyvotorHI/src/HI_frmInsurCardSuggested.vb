' A master/detail form for documents that list employees with a province code and a hospital code.
' Documents are found through a stored procedure into _dtList, which bds exposes to the list grid,
' the action bar and the bound header controls. lblRowID carries the current document key, and
' each detail load keys on it. Saving runs in a fixed order: validate, write the detail rows to a
' temp table named from JS_OutputName, check that table for repeated employees, then save the
' header in a transaction. The action bar status is set to 2 on add and 3 on edit, and it decides
' which tabs, buttons and reloads are allowed.
Imports System.Data.SqlClient

Public Class HI_frmInsurCardSuggested
#Region " Declare "
    ' Private
    Private _HR As New Libs.JS_HRSetup
    ''' <summary>
    ''' Document rows returned by the find procedure; bds uses this table as its data source, and
    ''' AddClick appends blank rows to it.
    ''' </summary>
    Private _dtList As New DataTable
    ''' <summary>
    ''' Detail rows of the current document; both LoadDetail and btnLoad replace this table, and
    ''' SaveEmp reads it.
    ''' </summary>
    Private _dtEmp As New DataTable
    Private WithEvents bds As New BindingSource
    ''' <summary>
    ''' _ControlCreated makes the tab cycling in Me_Activated run only once.
    ''' </summary>
    Private _ControlCreated, _IsCalculating As Boolean
    ''' <summary>
    ''' Column and row of the last detail cell entered, kept up to date by dgvDetail_CellEnter.
    ''' </summary>
    Private _iCol, _iRow As Integer
#End Region
#Region " Private function "
    ''' <summary>
    ''' Sets up the list grid's columns from MenuID and its search settings; FindClick later sends
    ''' the grid's SQLWhere to the find procedure.
    ''' </summary>
    Private Sub GridList()
        ' Create columns
        Dim g As New Libs.JS_GridCol(MenuID, dgvList)
        ' Common Properties
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .MultiSelect = False
            .ReadOnly = True
            .CreatePanel()
            .SQLException = "(B.IsWrite=1)"
            .SQLOrder = "PeriodID"

            ' The period ID of the HR setup object is placed in quotes inside this SQL fragment.
            .SQLNoRow = "(PeriodID='" & _HR.PeriodID & "')"
        End With
    End Sub
    ''' <summary>
    ''' Sets up the detail grid's columns from MenuID with "D" appended. Sorting is turned off so
    ''' grid rows keep the order of _dtEmp, which RequireCell walks by index.
    ''' </summary>
    Private Sub GridEmp()
        Dim g As New Libs.JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSummaryBar = True
            .IsHideZero = False
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .CreatePanel()
        End With

        Dim colB As Libs.JS_GridColComboEx
        ' These two column names must match the ones RequireCell checks and SaveEmp maps to the
        ' temp-save parameters.
        colB = dgvDetail.Columns("HIProvinceID")
        Libs.ComboCF.JS_sCFProvinceList(colB, "", False)

        Dim colK As Libs.JS_GridColComboEx
        colK = dgvDetail.Columns("HIHospitalID")
        Libs.ComboHR.JS_sHCHospitalList(colK, "", False, False)
    End Sub
    ''' <summary>
    ''' Binds the header controls to the current bds row with formatting enabled; Me_Load calls this
    ''' after dgvList.Find.
    ''' </summary>
    Private Sub Bind()
        ' Moving bds changes this label's text, and lblRowID_TextChanged then reloads the detail.
        lblRowID.DataBindings.Add(New Binding("Text", bds, "RowID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))

        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))

        txtMemo.DataBindings.Add(New Binding("Text", bds, "Memo", True))
    End Sub
    ''' <summary>
    ''' Status 1 means there are rows to view and 0 means the list is empty.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Loads the detail of the document whose key is passed in. Setting DataSource to Nothing first
    ''' drops the grid's binding to the old table before it binds the new one.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        Dim p(0) As SqlParameter
        p(0) = New SqlParameter : p(0).ParameterName = "@MRowID" : p(0).Value = _MRowID
        _dtEmp = Libs.Data.JS_fReturnDataTable("HI_spInsurCardSuggestedDetail_Load", p, True)
        ' Nguồn cho Grid là cáI table
        dgvDetail.DataSource = Nothing
        dgvDetail.DataSource = _dtEmp
    End Sub
#End Region
#Region " Private Form "
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' On first activation each tab control is switched to index 1 and back. Selecting index 1
        ' on SuperTabControl1 also fires SelectedTabChanged, which can load the detail.
        If _ControlCreated Then
        Else
            SuperTabControl1.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 0
            SuperTabControl1.SelectedTabIndex = 0
            _ControlCreated = True
        End If
    End Sub
    ''' <summary>
    ''' The order matters here: branch list, grid layouts, the first search, then bindings and
    ''' status.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Libs.ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        GridList()
        GridEmp()
        ' Find record
        dgvList.Find()
        ' Bind
        Bind()
        ' LockEdit
        LockEdit()
    End Sub
    ''' <summary>
    ''' Ctrl+1 to Ctrl+5 switch tabs or press buttons. Ctrl+3 to Ctrl+5 act only when the button is
    ''' enabled, so keyboard use follows the same rules StatusChanged sets.
    ''' </summary>
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.D1
                    ' In add or edit mode the first tab is not allowed, matching
                    ' SelectedTabChanged.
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
                Case Keys.D5
                    If btnUpdate.Enabled = False Then Exit Sub
                    btnUpdate_Click(btnUpdate, New System.EventArgs)
            End Select

        End If
    End Sub
#End Region
#Region " Private Control "
#Region " DVG "
    ''' <summary>
    ''' Checks the session first; if Save12 fails, the list is left unchanged. The form's own RowID,
    ''' not lblRowID, is used as the session ID both here and in the find call.
    ''' </summary>
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        ' CheckLoad
        Dim CFCheck As New Libs.JS_Session
        With CFCheck
            .CFID = "BranchID" : .SessionID = RowID : .CodeID = "%" : .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With
        Dim sK(2) As String, V(2) As Object
        sK(0) = "@SessionID" : V(0) = RowID
        sK(1) = "@Where" : V(1) = dgvList.SQLWhere
        sK(2) = "@OutputName" : V(2) = Libs.Common.JS_OutputName
        _dtList = Libs.Data.JS_fReturnDataTable("HI_spInsurCardSuggested_Find", sK, V, True)
        ' The action bar, the list grid and the bound header controls all share one position
        ' through bds.
        bds.DataSource = _dtList
        JS_ActionBar1.BindingBar = bds

        ' Nguồn cho Grid là cáI table
        dgvList.DataSource = Nothing : dgvList.DataSource = bds

        LockEdit()

        ' On tab index 0 the detail is not loaded here; switching to index 1 loads it through
        ' SelectedTabChanged.
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub

        LoadDetail(lblRowID.Text)
    End Sub
    ''' <summary>
    ''' Switching to tab index 1 loads the detail of the selected row through SelectedTabChanged
    ''' while the status is 1 or less.
    ''' </summary>
    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub
#End Region
#Region " Action Bar "
    ''' <summary>
    ''' Appends a blank row and moves bds to it. JS_fViewIndex turns the table row into a position
    ''' in the view, which can differ from its table index.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' Show data detail
        _dtList.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))

        lblRowID.Text = Libs.Funs.JS_NewID()
        ' The explicit LoadDetail below is needed because, once the status exceeds 1, both the tab
        ' handler and the label handler skip loading.
        JS_ActionBar1.Status = 2

        LoadDetail(lblRowID.Text)
        Me.txtDocumentID.Focus()
    End Sub
    ''' <summary>
    ''' The position is saved before the delete. If the delete procedure fails, the row stays and
    ''' nothing moves.
    ''' </summary>
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim sK1(0) As SqlParameter
        sK1(0) = New SqlParameter : sK1(0).ParameterName = "@RowID" : sK1(0).Value = lblRowID.Text
        Dim _Position As Integer = bds.Position
        If Libs.Data.JS_fExecuteNonQuery("HI_spInsurCardSuggested_Del", sK1, True) = False Then Exit Sub
        bds.RemoveAt(_Position)
        ' AcceptChanges drops the removed row from _dtList so it does not linger as a deleted row.
        _dtList.AcceptChanges()
        LockEdit()

        ' Example: with 5 rows, deleting position 4 leaves 4 rows, so the position moves to 3.
        ' Deleting position 2 of 5 keeps position 2, which is now the next row.
        If _Position = bds.Count Then
            bds.Position = _Position - 1
        ElseIf _Position > 0 Then
            bds.Position = _Position
        End If
    End Sub
    ''' <summary>
    ''' Status 3 makes StatusChanged disable txtDocumentID. The detail is loaded here because the
    ''' tab handlers skip loading in edit mode.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3

        LoadDetail(lblRowID.Text)
        Me.txtDocumentID.Focus()
    End Sub
    ''' <summary>
    ''' Requires a document number and a branch; a True result from JS_fErrorPro counts as an error
    ''' and stops the caller.
    ''' </summary>
    Private Function BefDetail() As Boolean
        If Libs.Funs.JS_fErrorPro(txtDocumentID, Status, "") Then Return False
        If Libs.Funs.JS_fErrorPro(cmbBranchID, Status, "") Then Return False
        Return True
    End Function
    ''' <summary>
    ''' Checks run in this order: header fields, then a duplicate document number, then the detail
    ''' cells. Step 0 only needs the detail to have rows; step 1 also checks every row's codes.
    ''' </summary>
    Private Function BefSave(ByVal _Step As Byte) As Boolean
        If Not BefDetail() Then Return False

        If DocumentDup() Then Return False
        If Not RequireCell(_Step) Then Return False
        Return True
    End Function
    ''' <summary>
    ''' Clears old cell errors, then marks every row missing a province or hospital code rather than
    ''' stopping at the first one, so the user sees all gaps at once.
    ''' </summary>
    Private Function RequireCell(ByVal _Step As Byte) As Boolean
        RequireCell = True
        Dim iRow As Integer
        With Me.dgvDetail
            .ErrorClear()

            ' With no detail rows, a message is shown and the result is False for both steps.
            If .RowCount <= 0 Then Libs.Funs.JS_fMsgBox("Anh/Chị phải chọn danh sách nhân viên cần cấp sổ BHXH, thẻ BHYT.", MsgBoxStyle.OkCancel, Libs.JS_Enum.JS_MsgImage.Warning, Libs.JS_Enum.JS_MsgButton.OK) : Return False
            If _Step = 0 Then Return True

            For iRow = 0 To .RowCount - 1
                If .Item("HIProvinceID", iRow).Value Is DBNull.Value OrElse _
                    .Item("HIProvinceID", iRow).Value = "" Then
                    .Item("HIProvinceID", iRow).ErrorText = "Mã tỉnh BHXH bắt buộc nhập." : RequireCell = False
                End If

                If .Item("HIHospitalID", iRow).Value Is DBNull.Value OrElse _
                    .Item("HIHospitalID", iRow).Value = "" Then
                    .Item("HIHospitalID", iRow).ErrorText = "Mã BVKCB bắt buộc nhập." : RequireCell = False
                End If
            Next
        End With
    End Function
    ''' <summary>
    ''' SaveEmp must run before DuplicatedCheck, because the check reads the temp table that SaveEmp
    ''' fills.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave(1) Then Exit Sub
        If Not SaveEmp() Then Exit Sub
        If Not DuplicatedCheck() Then Exit Sub

        ' Save data
        Dim cnn As New SqlConnection(Libs.Common.AP_Code.CNN), cmd As New SqlCommand
        Dim st As SqlTransaction = Nothing
        Try
            cnn.Open() : st = cnn.BeginTransaction("A")
            With cmd
                ' A timeout of 0 lets the procedure run without a time limit.
                .Connection = cnn : .CommandTimeout = 0 : .Transaction = st
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure : .CommandText = "HI_spInsurCardSuggested_Save"
                ' 1. Information
                .Parameters.AddWithValue("@RowID", lblRowID.Text.ToUpper)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@Memo", txtMemo.Text)

                .Parameters.AddWithValue("@CreatorID", Libs.Common.JS_UserID)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)

                .ExecuteNonQuery()
            End With
            '
            st.Commit() : bds.EndEdit()
            LockEdit()

            LoadDetail(lblRowID.Text)

        Catch ex As Exception
            ' The rollback has its own Try, since st is still Nothing if the connection failed to
            ' open.
            Try : st.Rollback() : Catch : End Try
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...") : Exit Sub
        Finally
            cnn.Close() : cnn.Dispose()
            cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Runs the search again, which replaces _dtList and so discards any unsaved added row.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        dgvList.Find()
    End Sub
    ''' <summary>
    ''' In add or edit mode the form is forced to tab index 1. The list grid follows CloseButton,
    ''' while btnEmp and btnLoad take the opposite state. btnUpdate is enabled only at status 1.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Lock Control
        If Status > 1 Then SuperTabControl1.SelectedTabIndex = 1

        dgvList.Enabled = CloseButton
        dgvDetail.AllowUserToAddRows = False

        btnEmp.Enabled = Not CloseButton
        btnLoad.Enabled = Not CloseButton
        btnUpdate.Enabled = IIf(Status = 1, True, False)

        ' In edit mode the document number is locked; DocumentDup enables it again when it finds a
        ' duplicate.
        If Status = 3 Then Me.txtDocumentID.Enabled = False
    End Sub
    ''' <summary>
    ''' RunSP fills the report table for the current document. The report reads that table only if
    ''' RunSP returned True.
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        SuperTabControl1.SelectedTabIndex = 1
        ' FR
        Dim FR As New Libs.JS_MenuRun
        With FR
            .ReportID = MenuID : .ModuleID = "HI"
            .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_HI_tmpInsurCardSuggested]"
            .CanPrt = CanPrt
        End With
        If RunSP(FR) Then Cyvotor.FR.MenuFR.JS_MenuFR(FR)
    End Sub
    ''' <summary>
    ''' Runs the report procedure for the current lblRowID. On any error it shows the message and
    ''' returns False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        Dim cnn As New SqlConnection(Libs.Common.AP_Code.CNN), cmd As New SqlCommand
        RunSP = False
        Try
            cnn.Open()
            With cmd
                .Connection = cnn : .CommandTimeout = 0 : .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure : .CommandText = "HI_rptInsurCardSuggested"

                ' Paramaters
                .Parameters.AddWithValue("@MRowID", lblRowID.Text)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            Return True
        Catch ex As Exception
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...") : Exit Function
        Finally
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Groups the temp detail rows by employee and keeps groups with more than one row; for
    ''' example, an employee entered on two rows gives DupCount 2. SaveClick continues only when
    ''' JS_fDuplicatedCheck returns True.
    ''' </summary>
    Private Function DuplicatedCheck() As Boolean
        Dim sSQL As String = "SELECT E.EmployeeID, E.EmployeeName, COUNT(*) AS DupCount " & _
            "FROM [z" & Libs.Common.JS_OutputName & "_HI_tmpInsurCardSuggestedDetail] R " & _
            "INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = R.EmpRowID " & _
            "GROUP BY E.EmployeeID, E.EmployeeName " & _
            "HAVING COUNT(*)>1"
        Return Libs.Funs.JS_fDuplicatedCheck(sSQL, "Danh sách nhân viên bị trùng")
    End Function
    ''' <summary>
    ''' Returns True when the document number already exists for another record. It sets an error on
    ''' the field and re-enables it so the number can be corrected even in edit mode.
    ''' </summary>
    Private Function DocumentDup() As Boolean
        Dim v_DocumentDup As New Libs.JS_Document_Dup
        DocumentDup = False
        With v_DocumentDup
            .TransID = MenuID : .MRowID = lblRowID.Text : .DocumentID = txtDocumentID.Text
        End With

        If v_DocumentDup.IsDup("Số chứng từ bị trùng, Anh/Chị vui lòng kiểm tra lại") Then
            Libs.Common.AP_Err.SetError(txtDocumentID, "Số phiếu bị trùng.")
            txtDocumentID.Enabled = True
            txtDocumentID.Focus()
            Return True
        End If
    End Function
    ''' <summary>
    ''' Recreates the temp detail table, then sends every row that is not deleted through the
    ''' temp-save procedure. It returns False on any failure, after showing the message.
    ''' </summary>
    Private Function SaveEmp() As Boolean
        SaveEmp = False

        If Not Libs.Data.JS_fTempTableCreate("HI_tblInsurCardSuggestedDetail", "_HI_tmpInsurCardSuggestedDetail", "MRowID") Then Return False
        Dim cmdU As New SqlCommand, cnn As New SqlConnection(Libs.Common.AP_Code.CNN)
        Dim cmd As New SqlCommand, da As New SqlDataAdapter

        ' Commits the edit of the current cell so the change reaches _dtEmp before the row states
        ' are read.
        Me.dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
        For iRow As Integer = 0 To _dtEmp.Rows.Count - 1
            If _dtEmp.Rows(iRow).RowState = DataRowState.Deleted Then
            Else
                ' SetAdded is only valid on Unchanged rows. After this, every row that is not
                ' deleted is either Added or Modified, so GetChanges picks all of them.
                If _dtEmp.Rows(iRow).RowState = DataRowState.Unchanged Then _dtEmp.Rows(iRow).SetAdded()
                _dtEmp.Rows(iRow).EndEdit()
            End If
        Next
        'Update

        Try
            If cnn.State <> ConnectionState.Open Then cnn.Open()

            '1. Insert dtGrid

            da.InsertCommand = cmdU
            With da.InsertCommand
                .Connection = cnn : .CommandTimeout = 0 : .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "HI_spInsurCardSuggestedDetail_tmpSave"
                ' @MRowID is one fixed value; the other parameters take their values from each
                ' row's columns.
                .Parameters.AddWithValue("@MRowID", lblRowID.Text.ToUpper)
                .Parameters.Add("@RowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@EmpRowID", SqlDbType.VarChar, 50, "EmpRowID")
                .Parameters.Add("@SIBookNo", SqlDbType.VarChar, 50, "SIBookNo")
                .Parameters.Add("@IsHadBook", SqlDbType.Bit, 50, "IsHadBook")

                .Parameters.Add("@HIProvinceID", SqlDbType.VarChar, 50, "HIProvinceID")
                .Parameters.Add("@HIHospitalID", SqlDbType.VarChar, 50, "HIHospitalID")
                .Parameters.Add("@HICode", SqlDbType.VarChar, 50, "HICode")
                .Parameters.Add("@InsurHealthNo", SqlDbType.VarChar, 50, "InsurHealthNo")
                .Parameters.Add("@Date1", SqlDbType.DateTime, 50, "Date1")
                .Parameters.Add("@Date2", SqlDbType.DateTime, 50, "Date2")

                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
            End With

            ' Modified rows go through the same procedure as added rows, because both are written
            ' into the fresh temp table.
            da.UpdateCommand = da.InsertCommand
            ' GetChanges returns Nothing when there are no added or modified rows, so Update is
            ' skipped; deleted rows are left out by the filter.
            Dim dt As DataTable = _dtEmp.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If Not dt Is Nothing Then da.Update(dt)

            SaveEmp = True
        Catch ex As Exception
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...") : Exit Function
        Finally
            cnn.Close() : cnn.Dispose()
            cmdU.Dispose() : cmd.Dispose() : da.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Follows bds navigation: the detail reloads only in view mode and only while tab index 1 is
    ''' showing.
    ''' </summary>
    Private Sub lblRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRowID.TextChanged
        If Status > 1 Then Exit Sub

        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblRowID.Text)
    End Sub
    ''' <summary>
    ''' In add or edit mode, a move to tab index 0 is sent back to index 1, and no reload happens,
    ''' so detail rows that are still being edited are not overwritten.
    ''' </summary>
    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1

        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub
            LoadDetail(lblRowID.Text)
        End If
    End Sub
#End Region
#Region " Button "
    ''' <summary>
    ''' Needs the header fields first, then opens the employee selection dialog with _dtEmp itself
    ''' passed as Data.
    ''' </summary>
    Private Sub btnEmp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEmp.Click
        If Not BefDetail() Then Exit Sub
        ' Hiển thị màn hình
        With New Cyvotor.ALL.HR_frmEmployeeSelect
            .MenuAllow = MenuAllow : .Data = _dtEmp
            .ShowDialog(Me) : .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Checks only that the detail has rows, writes it to the temp table, then replaces _dtEmp with
    ''' the result of the calculation procedure run on that table.
    ''' </summary>
    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        If Not BefSave(0) Then Exit Sub
        If Not SaveEmp() Then Exit Sub

        _dtEmp = Libs.Data.JS_fReturnDataTable( _
        "HI_spInsurCardSuggestedDetail_Calc", _
        New SqlParameter("@OutputName", Libs.Common.JS_OutputName), True)
        ' Nguồn cho Grid là cáI table
        dgvDetail.DataSource = Nothing
        dgvDetail.DataSource = _dtEmp
    End Sub
    ''' <summary>
    ''' Opens the update form for the current document; StatusChanged enables this button only at
    ''' status 1.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        With New HI_frmInsurCardSuggestedUpdate
            .RowID = lblRowID.Text
            .MenuAllow = MenuAllow
            .ShowDialog()
        End With
    End Sub
#End Region
    ''' <summary>
    ''' Records the entered cell in _iCol and _iRow.
    ''' </summary>
    Private Sub dgvDetail_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellEnter
        _iCol = e.ColumnIndex : _iRow = e.RowIndex
    End Sub
#End Region
End Class
