Imports Cyvotor.Libs

''' <summary>
''' Sickness Maternity [IX06]: the claims for the sickness and maternity allowance of the social
''' insurance, on the pattern of HI_frmConvalescence: the list of claims and, on the second tab, one
''' claim (number, date, period, branch, memo) with its employees, their days off and the amount
''' claimed; printed through HI_rptSicknessMaternity.
''' </summary>
Public Class HI_frmSicknessMaternity : Inherits JS_Form
    ''' <summary>
    ''' Supplies the current period, used as the grid's SQLNoRow filter and as the default period of
    ''' a new claim.
    ''' </summary>
    Dim _HR As New Libs.JS_HRSetup
    Private _dtList As New DataTable
    Private _dtEmp As New DataTable
    Private WithEvents bds As New BindingSource
    ''' <summary>
    ''' Set on first activation so the tab switch in Me_Activated runs only once.
    ''' </summary>
    Private _ControlCreated As Boolean

    Private Sub GridList()
        Dim oGridCol As New JS_GridCol(MenuID, dgvList) : With dgvList
            .AutoGenerateColumns = False : .AllowUserToAddRows = False : .AllowUserToDeleteRows = False
            .IsUseSearchBar = True : .IsUseSummaryBar = False : .MultiSelect = False : .ReadOnly = True
            .CreatePanel()
            ' Quotes in the period are doubled inside the literal, e.g. a'b becomes 'a''b'.
            .SQLException = "(B.IsRead=1)" : .SQLNoRow = "(PeriodID='" & Replace(_HR.PeriodID, "'", "''") & "')"
        End With
    End Sub

    Private Sub GridEmp()
        ' Cells can be edited, but rows are never added or deleted here; employees come through
        ' btnEmp's dialog.
        Dim oGridCol As New JS_GridCol(MenuID & "D", dgvDetail) : With dgvDetail
            .AutoGenerateColumns = False : .AllowUserToAddRows = False : .AllowUserToDeleteRows = False
            .IsHideZero = False : .SortMode = DataGridViewColumnSortMode.NotSortable
        End With
    End Sub

    Private Sub Bind()
        ' Binding RowID to the label makes every list move change its text, which
        ' lblRowID_TextChanged turns into a detail reload.
        lblRowID.DataBindings.Add(New Binding("Text", bds, "RowID", True))
        cmbPeriodID.DataBindings.Add("Text", bds, "PeriodID", True)
        cmbBranchID.DataBindings.Add("Text", bds, "BranchID", True)
        txtDocumentID.DataBindings.Add("Text", bds, "DocumentID", True)
        cldDocumentDate.DataBindings.Add("Value", bds, "DocumentDate", True)
        txtMemo.DataBindings.Add("Text", bds, "Memo", True)
    End Sub

    Private Sub LockEdit()
        ' View when the list has rows, NoData when it is empty; also run after delete and save.
        If bds.Count > 0 Then
            JS_ActionBar1.Status = JS_Enum.JS_eStatus.View
        Else
            JS_ActionBar1.Status = JS_Enum.JS_eStatus.NoData
        End If
    End Sub

    Private Sub LoadDetail(ByVal _MRowID As String)
        ' Rows for one claim by its RowID; DataSource is cleared first so the grid rebinds to the
        ' new table.
        _dtEmp = Data.JS_fReturnDataTable("HI_spSicknessMaternityDetail_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvDetail.DataSource = Nothing
        dgvDetail.DataSource = _dtEmp
    End Sub

    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If _ControlCreated Then Exit Sub
        ' On first activation it shows the second tab once and returns to the list; the flag keeps
        ' later activations from resetting the tab the user chose.
        SuperTabControl1.SelectedTabIndex = 1 : SuperTabControl1.SelectedTabIndex = 0 : _ControlCreated = True
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboAP.JS_sAPPeriodList(cmbPeriodID, "", True)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ' Lists are filled and grids set up before the first find; bindings and LockEdit come
        ' after.
        GridList() : GridEmp() : dgvList.Find()
        Bind() : LockEdit()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        With New JS_Session
            ' Stores a session entry under RowID for BranchID with code %; if Save12 fails the
            ' find stops and the list keeps its old rows. The same RowID goes to the find
            ' procedure as @SessionID.
            .CFID = "BranchID" : .SessionID = RowID : .CodeID = "%"
            If Not .Save12 Then Exit Sub
        End With
        _dtList = Data.JS_fReturnDataTable("HI_spSicknessMaternity_Find", New String() {"@SessionID", "@Where", "@OutputName"}, _
                                           New Object() {RowID, dgvList.SQLWhere, Common.JS_OutputName}, True)
        bds.DataSource = _dtList : JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = Nothing : dgvList.DataSource = bds
        LockEdit()
        ' Employees are reloaded here only when the claim tab is showing.
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblRowID.Text)
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dtList.Rows.Add() : bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))
        ' The new RowID is made here and becomes the claim key sent to both save procedures.
        lblRowID.Text = Funs.JS_NewID : JS_ActionBar1.Status = JS_Enum.JS_eStatus.AddNew
        cldDocumentDate.Value = Today
        ' Defaults are today's date and the HR period; validating the date later recomputes the
        ' period.
        cmbPeriodID.Text = _HR.PeriodID
        ' Loaded explicitly for the new RowID; from now on lblRowID_TextChanged skips loading
        ' because Status is AddNew.
        LoadDetail(lblRowID.Text)
        txtDocumentID.Focus()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' Position kept by index: deleting the last of 4 (index 3) moves to index 2; deleting a
        ' middle one keeps its index, now the next claim.
        Dim iPos As Integer = bds.Position
        If Data.JS_fExecuteNonQuery("HI_spSicknessMaternity_Del", New String() {"@RowID"}, New Object() {lblRowID.Text}, True) Then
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
        ' Employees are reread on Edit, so the grid starts from the saved rows.
        LoadDetail(lblRowID.Text)
        txtMemo.Focus()
    End Sub

    ''' <summary>
    ''' Header checks shared by BefSave and btnEmp, so employees cannot be chosen before document
    ''' number, branch and period are filled.
    ''' </summary>
    Private Function BefDetail() As Boolean
        If Funs.JS_fErrorPro(txtDocumentID, Status, "") OrElse Funs.JS_fErrorPro(cmbBranchID, Status, "") _
            OrElse Funs.JS_fErrorPro(cmbPeriodID, Status, "") Then Return False
        Return True
    End Function

    Private Function BefSave() As Boolean
        If Not BefDetail() Then Return False
        If DocumentDup() Then Return False
        ' At least one employee row is needed; the message box only informs, and the save stops.
        If dgvDetail.RowCount <= 0 Then
            Funs.JS_fMsgBox("Anh/Chị phải chọn danh sách nhân viên được hưởng trợ cấp.", MsgBoxStyle.OkCancel, JS_Enum.JS_MsgImage.Information, JS_Enum.JS_MsgButton.OK)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns True on a duplicate document number: the box is marked, re-enabled because Edit
    ''' disables it, and focused.
    ''' </summary>
    Private Function DocumentDup() As Boolean
        Dim oDocumentDup As New Libs.JS_Document_Dup
        With oDocumentDup
            .TransID = MenuID : .MRowID = lblRowID.Text : .DocumentID = txtDocumentID.Text
        End With
        If oDocumentDup.IsDup("Số chứng từ bị trùng, Anh/Chị vui lòng kiểm tra lại") Then
            Common.AP_Err.SetError(txtDocumentID, "Số phiếu bị trùng.")
            txtDocumentID.Enabled = True : txtDocumentID.Focus() : Return True
        End If
        Return False
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        If Not SaveEmp() Then Exit Sub
        ' A single-line If covers every statement after Then, so the reload and LockEdit happen
        ' only when Save returns True; employees are staged by SaveEmp first, and a failed staging
        ' stops before the header is saved.
        If Save() Then LoadDetail(lblRowID.Text) : LockEdit()
    End Sub

    Private Function Save() As Boolean
        Dim bRes As Boolean = False
        Dim cn As New SqlClient.SqlConnection(Common.AP_Code.CNN())
        Dim cmd As New SqlClient.SqlCommand
        Dim tx As SqlClient.SqlTransaction = Nothing
        Try
            ' The transaction holds only the header procedure, which is rolled back if it fails.
            cn.Open() : tx = cn.BeginTransaction("A")
            With cmd
                .Connection = cn : .CommandTimeout = 0 : .Transaction = tx : .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure : .CommandText = "HI_spSicknessMaternity_Save"
                .Parameters.AddWithValue("@RowID", lblRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@PeriodID", cmbPeriodID.Text)
                .Parameters.AddWithValue("@Memo", txtMemo.Text)
                .Parameters.AddWithValue("@CreatorID", Common.JS_UserID)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' bds.EndEdit follows the commit, so the list row's edits are kept only on success.
            tx.Commit() : bds.EndEdit() : bRes = True
        Catch ex As Exception
            ' Rollback errors are swallowed, including the one when Open failed and tx is still
            ' Nothing, so the original message is the one shown.
            Try : tx.Rollback() : Catch ex1 As Exception : End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cn.Close() : cn.Dispose() : cmd.Dispose()
        End Try
        Return bRes
    End Function

    Private Function SaveEmp() As Boolean
        Dim bRes As Boolean = False
        ' The temp table is created before any staging; if that fails nothing is sent.
        If Not Data.JS_fTempTableCreate("HI_tblSicknessMaternityDetail", "_HI_tmpSicknessMaternityDetail", "MRowID") Then Return False
        Dim sqlCmdI As New SqlClient.SqlCommand
        Dim cn As New SqlClient.SqlConnection(Common.AP_Code.CNN())
        Dim sqlDaI As New SqlClient.SqlDataAdapter
        dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
        ' Every remaining employee row is forced to Added so the whole list is staged, not only
        ' edited rows; Deleted rows are skipped here and left out by GetChanges.
        For Index As Integer = 0 To _dtEmp.Rows.Count - 1
            If _dtEmp.Rows(Index).RowState = DataRowState.Deleted Then Continue For
            If _dtEmp.Rows(Index).RowState = DataRowState.Unchanged Then _dtEmp.Rows(Index).SetAdded()
            _dtEmp.Rows(Index).EndEdit()
        Next
        Try
            If cn.State <> ConnectionState.Open Then cn.Open()
            sqlDaI.InsertCommand = sqlCmdI
            With sqlDaI.InsertCommand
                .Connection = cn
                .CommandTimeout = 0 : .CommandType = CommandType.StoredProcedure
                .Parameters.Clear() : .CommandText = "HI_spSicknessMaternityDetail_tmpSave"
                ' MRowID and OutputName are fixed values sent with every row; the other parameters
                ' take each row's column.
                .Parameters.AddWithValue("@MRowID", lblRowID.Text)
                .Parameters.Add("@EmpRowID", SqlDbType.VarChar, 50, "EmpRowID")
                .Parameters.Add("@DayOff", SqlDbType.Decimal, 20, "DayOff")
                .Parameters.Add("@InsurAmt", SqlDbType.Decimal, 20, "InsurAmt")
                .Parameters.Add("@Condition", SqlDbType.NVarChar, 250, "Condition")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
            End With
            ' Modified rows use the same staging procedure.
            sqlDaI.UpdateCommand = sqlDaI.InsertCommand
            Dim iTab As DataTable = _dtEmp.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If Not iTab Is Nothing Then sqlDaI.Update(iTab)
            bRes = True
        Catch ex As Exception : Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cn.Close() : cn.Dispose()
        End Try
        Return bRes
    End Function

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        dgvList.Find()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Adding or editing forces the claim tab, and SelectedTabChanged keeps it there until the
        ' status drops back to View.
        If Status > JS_Enum.JS_eStatus.View Then SuperTabControl1.SelectedTabIndex = 1
        ' Grid row adding is off, so employees come only through btnEmp; btnEmp and the list are
        ' enabled in opposite states.
        dgvList.Enabled = CloseButton : dgvDetail.AllowUserToAddRows = False
        btnEmp.Enabled = Not CloseButton
        ' Both the document number and the branch are locked in Edit only.
        If Status = JS_Enum.JS_eStatus.Edit Then txtDocumentID.Enabled = False : cmbBranchID.Enabled = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' Switches to the claim tab, runs the report procedure for the current RowID, and opens
        ' the viewer only if that succeeded.
        SuperTabControl1.SelectedTabIndex = 1
        Dim oMenuFR As New JS_MenuRun
        With oMenuFR
            .ReportID = MenuID : .ModuleID = "HI" : .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_HI_tmpSicknessMaternity]"
            .CanPrt = CanPrt
        End With
        If Data.JS_fExecuteNonQuery("HI_rptSicknessMaternity", New String() {"@MRowID", "@OutputName"}, New Object() {lblRowID.Text, Common.JS_OutputName}, True) Then
            MenuFR.JS_MenuFR(oMenuFR)
        End If
    End Sub

    Private Sub lblRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRowID.TextChanged
        ' While adding or editing, the employees being entered must not be replaced, so reloads
        ' happen only in View.
        If Status > JS_Enum.JS_eStatus.View Then Exit Sub
        LoadDetail(lblRowID.Text)
    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' Bounces back to the claim tab while adding or editing.
        If Status > JS_Enum.JS_eStatus.View AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
    End Sub

    Private Sub btnEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmp.Click
        ' The header must be valid first; the dialog is given _dtEmp itself as its data and is
        ' disposed when closed.
        If Not BefDetail() Then Exit Sub
        With New ALL.HR_frmEmployeeSelect : .MenuAllow = MenuAllow : .Data = _dtEmp : .ShowDialog(Me) : .Dispose() : End With
    End Sub

    Private Sub cldDocumentDate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cldDocumentDate.Validated
        ' The period is recomputed from the validated date, overriding the default or a chosen
        ' period.
        cmbPeriodID.Text = Funs.JS_fPeriodID(cldDocumentDate.Value)
    End Sub
End Class
