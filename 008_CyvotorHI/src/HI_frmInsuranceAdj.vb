' Maintains master records of salary caps and employee/company percentage ratios per period and
' branch, each with a grid of employee rows whose contribution amounts are computed from those
' values. Master rows come from HI_spInsurance_Find into _dtList, which feeds the BindingSource
' bds. bds drives the list grid and the bound edit controls, and the current row's MRowID selects
' the detail rows that LoadDetail puts into _dtEmp. The action bar Status is 0 or 1 while
' browsing, 2 after AddClick and 3 after EditClick, and handlers test Status to decide whether to
' reload details or recompute cells. A save runs BefSave, then SaveEmp sends the detail rows
' through HI_spInsuranceDetailTmp_Save, then Save writes the master in a transaction, all under
' one new session value in Me.RowID.
Imports System.Data.SqlClient
Imports Cyvotor.Libs

Public Class HI_frmInsuranceAdj
    ''' <summary>
    ''' Supplies the current PeriodID, the default caps and ratios copied into a new record, and the
    ''' iUF mode with its fixed AmtUFE/AmtUFC amounts used by InsuranceCalc.
    ''' </summary>
    Private _HR As New JS_HRSetup
    ''' <summary>
    ''' Master rows returned by the find query; AddClick appends blank rows here and Del accepts
    ''' changes after removing one.
    ''' </summary>
    Private _dtList As New DataTable()
    ''' <summary>
    ''' Detail rows of the current master; LoadDetail replaces this table on every call, so any
    ''' reload drops unsaved detail edits.
    ''' </summary>
    Private _dtEmp As New DataTable()
    ''' <summary>
    ''' Current-row source shared by the list grid, the bound edit controls and the action bar's
    ''' navigation.
    ''' </summary>
    Private WithEvents bds As New BindingSource
    ''' <summary>
    ''' _ControlCreated makes the first-activation tab switching run once; _CellValueChanged gates
    ''' InsuranceCalc so it only recomputes after a numeric cell has actually changed.
    ''' </summary>
    Private _ControlCreated, _CellValueChanged As Boolean

#Region " SQL List"
    ''' <summary>
    ''' Configures the read-only master list grid with a search bar; the no-row filter embeds the
    ''' current period with single quotes doubled, so a quote inside PeriodID cannot end the
    ''' literal.
    ''' </summary>
    Private Sub GridList()
        Dim oField As JS_GridCol = New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLException = "(B.IsRead=1)"
            .SQLNoRow = "(I.PeriodID='" & Replace(_HR.PeriodID, "'", "''") & "')"
        End With
    End Sub

    ''' <summary>
    ''' Configures the detail grid with a summary bar and hidden zero values; rows cannot be typed
    ''' in, so they only come from loaded data and the employee picker.
    ''' </summary>
    Private Sub GridEmp()
        Dim oField As JS_GridCol = New JS_GridCol("IAID", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSummaryBar = True
            .IsHideZero = True
            .CreatePanel()
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Binds each edit control to a column of bds with formatting enabled, so moving bds.Position
    ''' refreshes all of them and typed values flow back into the current _dtList row.
    ''' </summary>
    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        cmbPeriodID.DataBindings.Add(New Binding("Text", bds, "PeriodID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        nudDayInsurMin.DataBindings.Add(New Binding("Value", bds, "DayInsurMin", True))
        nudMaxSalarySI.DataBindings.Add(New Binding("Value", bds, "MaxSalarySI", True))
        nudMaxSalaryHI.DataBindings.Add(New Binding("Value", bds, "MaxSalaryHI", True))
        nudMaxSalaryJL.DataBindings.Add(New Binding("Value", bds, "MaxSalaryJL", True))

        nudSIRatioEmp.DataBindings.Add(New Binding("Value", bds, "SIRatioEmp", True))
        nudSIRatioCom.DataBindings.Add(New Binding("Value", bds, "SIRatioCom", True))
        nudHIRatioEmp.DataBindings.Add(New Binding("Value", bds, "HIRatioEmp", True))
        nudHIRatioCom.DataBindings.Add(New Binding("Value", bds, "HIRatioCom", True))
        nudJLRatioEmp.DataBindings.Add(New Binding("Value", bds, "JLRatioEmp", True))
        nudJLRatioCom.DataBindings.Add(New Binding("Value", bds, "JLRatioCom", True))
        nudUFSalaryMax.DataBindings.Add(New Binding("Value", bds, "UFSalaryMax", True))
        nudUFRatioEmp.DataBindings.Add(New Binding("Value", bds, "UFRatioEmp", True))
        nudUFRatioCom.DataBindings.Add(New Binding("Value", bds, "UFRatioCom", True))

        txtMemo.DataBindings.Add(New Binding("Text", bds, "Memo", True))
        chkIsSystem.DataBindings.Add(New Binding("Checked", bds, "IsSystem", True))
    End Sub

    ''' <summary>
    ''' Status 1 when there is a current row to act on, 0 when the list is empty.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub

    ''' <summary>
    ''' Replaces _dtEmp with the rows for the given master ID and rebinds the grid, then refreshes
    ''' delete/edit availability, which reads chkIsSystem and so depends on the bound current row.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtEmp = Libs.Data.JS_fReturnDataTable("HI_spInsuranceDetail_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvDetail.DataSource = _dtEmp
        SystemLock()
    End Sub

    ''' <summary>
    ''' System records can be neither edited nor deleted; otherwise both need the user's permission
    ''' and Status 1, so they stay off while the list is empty or a record is being added or edited.
    ''' </summary>
    Private Sub SystemLock()
        If chkIsSystem.Checked Then
            JS_ActionBar1.DelEnable = False : JS_ActionBar1.EditEnable = False
        Else
            JS_ActionBar1.DelEnable = (Me.CanDel AndAlso Status = 1)
            JS_ActionBar1.EditEnable = (Me.CanEdit AndAlso Status = 1)
        End If
    End Sub

    ''' <summary>
    ''' Only on the first activation: selecting the second tab of each tab control and then the
    ''' first shows each tab once before the user works with the form.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If _ControlCreated Then Exit Sub
        Me.SuperTabControl1.SelectedTabIndex = 1 : Me.SuperTabControl2.SelectedTabIndex = 1
        Me.SuperTabControl2.SelectedTabIndex = 0 : Me.SuperTabControl1.SelectedTabIndex = 0
        _ControlCreated = True
    End Sub

    ''' <summary>
    ''' Fills the period and branch combos, sets up both grids, runs the list search, then binds the
    ''' controls to bds and sets the initial status.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ctlCombo As JS_ComboEx
        ctlCombo = cmbPeriodID : JS_sAPPeriodList(ctlCombo, "", True) : cmbPeriodID = ctlCombo
        ctlCombo = cmbBranchID : JS_sAPBranchList(ctlCombo, "", True, True) : cmbBranchID = ctlCombo

        GridList() : GridEmp()
        dgvList.Find() : Bind() : LockEdit()

        ' Zero minimums on every numeric control keep negative caps and ratios from being entered
        ' or saved.
        nudDayInsurMin.Minimum = 0 : nudMaxSalarySI.Minimum = 0
        nudMaxSalaryHI.Minimum = 0 : nudMaxSalaryJL.Minimum = 0
        nudSIRatioEmp.Minimum = 0 : nudSIRatioCom.Minimum = 0
        nudHIRatioEmp.Minimum = 0 : nudHIRatioCom.Minimum = 0 : nudJLRatioEmp.Minimum = 0 : nudJLRatioCom.Minimum = 0
        nudUFSalaryMax.Minimum = 0 : nudUFRatioEmp.Minimum = 0 : nudUFRatioCom.Minimum = 0
    End Sub

    ''' <summary>
    ''' Ctrl+1 shows the list tab except while adding or editing, Ctrl+2 shows the detail tab, and
    ''' Ctrl+3 acts like the employee button, but only when that button is enabled.
    ''' </summary>
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control = True Then
            Select Case e.KeyCode
                Case Keys.D1 : If Me.Status > 1 Then Exit Sub
                    Me.SuperTabControl1.SelectedTabIndex = 0
                Case Keys.D2 : Me.SuperTabControl1.SelectedTabIndex = 1
                Case Keys.D3 : If Me.btnEmp.Enabled = False Then Exit Sub
                    Call btnEmp_Click(Me.btnEmp, New EventArgs())
            End Select
        End If
    End Sub

#Region " List Click"
    ''' <summary>
    ''' Stores the branch choice under the form's session ID first; if Save12 reports failure, the
    ''' list is left as it was. The query then receives that session ID plus the grid's search
    ''' condition.
    ''' </summary>
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Dim oSession As New Libs.JS_Session
        With oSession
            .CFID = "BranchID" : .SessionID = Me.RowID : .CodeID = "%" : .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With
        _dtList = Libs.Data.JS_fReturnDataTable("HI_spInsurance_Find", New String() {"@SessionID", "@Where", "@OutputName"}, _
            New Object() {Me.RowID, Me.dgvList.SQLWhere, JS_OutputName}, True)
        ' Rebinding bds to the new table resets its position to the first row and refreshes the
        ' action bar's navigation.
        Me.bds.DataSource = _dtList : JS_ActionBar1.BindingBar = Me.bds
        dgvList.DataSource = Me.bds : LockEdit()
        ' Details are only fetched when the detail tab is showing; otherwise SelectedTabChanged
        ' loads them when the user switches.
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(Me.lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Opening the detail tab triggers SelectedTabChanged, which loads the current row's details.
    ''' </summary>
    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub
#End Region

#Region " JS_Action Click"
    ''' <summary>
    ''' Appends an empty master row, moves bds to it, enters Status 2 and fills every field with
    ''' defaults from _HR.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dtList.Rows.Add()
        ' The row's place in the view can differ from its table index when the list is sorted or
        ' filtered, so JS_fViewIndex finds where the new row sits in bds.
        bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        nudDayInsurMin.Value = _HR.MinInsurDay
        nudMaxSalarySI.Value = _HR.MaxSalarySI
        nudMaxSalaryHI.Value = _HR.MaxSalaryHI
        nudMaxSalaryJL.Value = _HR.MaxSalaryJL
        nudSIRatioEmp.Value = _HR.InsurSocialE
        nudSIRatioCom.Value = _HR.InsurSocialC
        nudHIRatioEmp.Value = _HR.InsurHealthE
        nudHIRatioCom.Value = _HR.InsurHealthC
        nudJLRatioEmp.Value = _HR.InsurJoblessE
        nudJLRatioCom.Value = _HR.InsurJoblessC
        nudUFSalaryMax.Value = _HR.MaxSalaryUF
        nudUFRatioEmp.Value = _HR.RatioUFE
        nudUFRatioCom.Value = _HR.RatioUFC
        chkIsSystem.Checked = False
        cmbPeriodID.Text = _HR.PeriodID : cmbPeriodID.Focus()
        ' A fresh MRowID is assigned, and LoadDetail is called directly because
        ' lblRowID_TextChanged ignores text changes while Status is above 1.
        lblMRowID.Text = JS_NewID() : LoadDetail(Me.lblMRowID.Text)
    End Sub
#Region " Delete"
    ''' <summary>
    ''' The status is refreshed only when the delete succeeded.
    ''' </summary>
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        If Del() Then LockEdit()
    End Sub

    ''' <summary>
    ''' Deletes the current master in the database, then removes it from bds and accepts the change
    ''' so the removal does not remain pending in _dtList.
    ''' </summary>
    Private Function Del() As Boolean
        Dim _Pro As Boolean = False
        Dim arrPara() As String = {"@MRowID"}
        Dim arrVal() As Object = {lblMRowID.Text}
        Dim lPos As Integer = bds.Position
        If Libs.Data.JS_fExecuteNonQuery("HI_spInsurance_Del", arrPara, arrVal, True) Then
            _Pro = True : bds.RemoveAt(lPos) : _dtList.AcceptChanges()
            ' With 3 rows and lPos 2 (the last), the count drops to 2 and the position moves back
            ' to 1; with lPos 1 the next row has slid into index 1 and is selected.
            If lPos = bds.Count Then : bds.Position = lPos - 1
            ElseIf lPos > 0 Then : bds.Position = lPos
            End If
        End If
        Return _Pro
    End Function
#End Region

#Region " Edit"
    ''' <summary>
    ''' BefDel may turn off editing for system records or unverified periods, so the enable flag is
    ''' checked again before entering Status 3.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Call BefDel()
        If JS_ActionBar1.EditEnable = False Then Exit Sub
        JS_ActionBar1.Status = 3 : LoadDetail(Me.lblMRowID.Text) : cmbPeriodID.Focus()
    End Sub
#End Region

#Region " Save"
    ''' <summary>
    ''' Requires a period and a branch, then rejects the save if any employee appears more than once
    ''' in the details.
    ''' </summary>
    Private Function BefSave() As Boolean
        If JS_fErrorPro(cmbPeriodID, Status, "") = True OrElse JS_fErrorPro(cmbBranchID, Status, "") = True Then Return False
        If EmpDuplicated() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Groups detail rows by EmployeeID and reports, in one message, every ID that has more than
    ''' one row, with its count. AcceptChanges runs first, which drops rows marked deleted from the
    ''' grouping and resets every remaining row to Unchanged; SaveEmp relies on that state when it
    ''' marks rows for sending.
    ''' </summary>
    Private Function EmpDuplicated() As Boolean
        Dim bReturn As Boolean = False
        _dtEmp.AcceptChanges()
        Dim GroupRow = From row As DataRow In _dtEmp _
            Group row By EmployeeID = row.Field(Of String)("EmployeeID") Into Count() _
            Select EmployeeID, iCount = Count _
            Where iCount > 1

        If GroupRow.Count > 0 Then
            Dim sMsg As String = "Danh sách nhân viên không được trùng: Mỗi nhân viên chỉ được nhập 1 dòng. Vui lòng kiểm tra lại."
            For i As Integer = 0 To GroupRow.Count - 1
                sMsg &= vbCrLf & GroupRow(i).EmployeeID & " (" & GroupRow(i).iCount & " lần)"
            Next
            JS_sErrShow(sMsg, "Thông báo lỗi ...") : bReturn = True
        End If
        Return bReturn
    End Function

    ''' <summary>
    ''' Each save attempt gets a new session ID, and SaveEmp and Save pass that same value to their
    ''' procedures. A failing step stops the chain; after success the status and details are
    ''' refreshed from the database.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        Me.RowID = JS_NewID()
        If BefSave() = False Then Exit Sub
        If SaveEmp() = False Then Exit Sub
        If Save() = False Then Exit Sub
        LockEdit() : Call LoadDetail(Me.lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Writes the master fields in one transaction and ends the pending edit on bds only after the
    ''' commit succeeds.
    ''' </summary>
    Private Function Save() As Boolean
        Dim bReturn As Boolean = False
        Dim cmdSql As New SqlClient.SqlCommand
        Dim sqlCnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim sqlTran As SqlTransaction = Nothing
        Try
            sqlCnn.Open() : sqlTran = sqlCnn.BeginTransaction("A")
            With cmdSql
                .Connection = sqlCnn : .CommandTimeout = 0 : .Transaction = sqlTran
                .Parameters.Clear() : .CommandType = CommandType.StoredProcedure
                .CommandText = "HI_spInsurance_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@PeriodID", cmbPeriodID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@DayInsurMin", nudDayInsurMin.Value)
                .Parameters.AddWithValue("@MaxSalarySI", nudMaxSalarySI.Value)
                .Parameters.AddWithValue("@MaxSalaryHI", nudMaxSalaryHI.Value)
                .Parameters.AddWithValue("@MaxSalaryJL", nudMaxSalaryJL.Value)
                .Parameters.AddWithValue("@SIRatioEmp", nudSIRatioEmp.Value)
                .Parameters.AddWithValue("@SIRatioCom", nudSIRatioCom.Value)
                .Parameters.AddWithValue("@HIRatioEmp", nudHIRatioEmp.Value)
                .Parameters.AddWithValue("@HIRatioCom", nudHIRatioCom.Value)
                .Parameters.AddWithValue("@JLRatioEmp", nudJLRatioEmp.Value)
                .Parameters.AddWithValue("@JLRatioCom", nudJLRatioCom.Value)
                .Parameters.AddWithValue("@UFSalaryMax", nudUFSalaryMax.Value)
                .Parameters.AddWithValue("@UFRatioEmp", nudUFRatioEmp.Value)
                .Parameters.AddWithValue("@UFRatioCom", nudUFRatioCom.Value)
                ' The union mode comes from _HR, not from any control on the form.
                .Parameters.AddWithValue("@iUnion", _HR.iUF)
                .Parameters.AddWithValue("@Memo", txtMemo.Text)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@SessionID", Me.RowID) : .ExecuteNonQuery()
            End With : sqlTran.Commit() : bds.EndEdit() : bReturn = True
        Catch ex As Exception
            ' Rollback is guarded because sqlTran is still Nothing when opening the connection
            ' failed, and a second error there would hide the first message.
            Try
                sqlTran.Rollback()
            Catch ex2 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            sqlCnn.Close() : sqlCnn.Dispose() : cmdSql.Dispose()
        End Try
        Return bReturn
    End Function
#End Region

#Region " UnKhoa"
    ''' <summary>
    ''' Discards the open add or edit by calling the list grid's Find again, as the form does on
    ''' load.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        dgvList.Find()
    End Sub
#End Region

#Region " StatusChanged"
    ''' <summary>
    ''' Add and edit force the detail tab, CloseButton enables the list grid and the employee button
    ''' opposite to each other, and in Status 3 the period of an existing record cannot be changed.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        If Status > 1 Then SuperTabControl1.SelectedTabIndex = 1
        dgvList.Enabled = Me.CloseButton
        dgvDetail.AllowUserToAddRows = False
        btnEmp.Enabled = Not Me.CloseButton
        If Status = 3 Then cmbPeriodID.Enabled = False
    End Sub
#End Region

    ''' <summary>
    ''' Hands the report runner the menu ID, the module and a query over the whole master table,
    ''' together with the user's print permission.
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim oReport As New JS_MenuRun
        With oReport
            .ReportID = MenuID : .ModuleID = "HI" : .SQL = "SELECT * FROM HI_tblInsurance" : .CanPrt = Me.CanPrt
        End With
        FR.MenuFR.JS_MenuFR(oReport)
    End Sub
#End Region

#Region " Detail"
    ''' <summary>
    ''' Sends the detail rows to HI_spInsuranceDetailTmp_Save through a data adapter on its own
    ''' connection, separate from the master transaction in Save.
    ''' </summary>
    Private Function SaveEmp() As Boolean
        Dim bReturn As Boolean = False
        Dim cmdDelete As New SqlCommand, cmdInsert As New SqlCommand, sqlCnn As New SqlConnection(AP_Code.CNN), da As New SqlDataAdapter
        dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
        ' Rows still Unchanged after EmpDuplicated's AcceptChanges are marked Added, so every
        ' current row, not only edited ones, is picked up by GetChanges below.
        For i As Integer = 0 To _dtEmp.Rows.Count - 1
            If _dtEmp.Rows(i).RowState = DataRowState.Deleted Then Continue For
            If _dtEmp.Rows(i).RowState = DataRowState.Unchanged Then _dtEmp.Rows(i).SetAdded()
            _dtEmp.Rows(i).EndEdit()
        Next

        Try
            If sqlCnn.State = ConnectionState.Open = False Then sqlCnn.Open()
            ''insert
            da.InsertCommand = cmdInsert
            With da.InsertCommand
                .Connection = sqlCnn : .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear() : .CommandText = "HI_spInsuranceDetailTmp_Save"
                ' Each of these parameters takes its value from the same-named column of the row
                ' being sent.
                .Parameters.Add("@EmpRowID", SqlDbType.VarChar, 50, "EmpRowID")
                .Parameters.Add("@WorkDay", SqlDbType.Decimal, 20, "WorkDay")
                .Parameters.Add("@SalaryInsur", SqlDbType.Decimal, 20, "SalaryInsur")
                .Parameters.Add("@AllowanceInsur", SqlDbType.Decimal, 20, "AllowanceInsur")

                .Parameters.Add("@iSI", SqlDbType.TinyInt, 20, "iSI")
                .Parameters.Add("@SalaryCalcSI", SqlDbType.Decimal, 20, "SalaryCalcSI")
                .Parameters.Add("@SIAmtEmp", SqlDbType.Decimal, 20, "SIAmtEmp")
                .Parameters.Add("@SIAmtCom", SqlDbType.Decimal, 20, "SIAmtCom")

                .Parameters.Add("@iHI", SqlDbType.TinyInt, 20, "iHI")
                .Parameters.Add("@SalaryCalcHI", SqlDbType.Decimal, 20, "SalaryCalcHI")
                .Parameters.Add("@HIAmtEmp", SqlDbType.Decimal, 20, "HIAmtEmp")
                .Parameters.Add("@HIAmtCom", SqlDbType.Decimal, 20, "HIAmtCom")

                .Parameters.Add("@iJL", SqlDbType.TinyInt, 20, "iJL")
                .Parameters.Add("@SalaryCalcJL", SqlDbType.Decimal, 20, "SalaryCalcJL")
                .Parameters.Add("@JLAmtEmp", SqlDbType.Decimal, 20, "JLAmtEmp")
                .Parameters.Add("@JLAmtCom", SqlDbType.Decimal, 20, "JLAmtCom")

                .Parameters.Add("@iUF", SqlDbType.TinyInt, 20, "iUF")
                .Parameters.Add("@SalaryCalcUF", SqlDbType.Decimal, 20, "SalaryCalcUF")
                .Parameters.Add("@UFAmtEmp", SqlDbType.Decimal, 20, "UFAmtEmp")
                .Parameters.Add("@UFAmtCom", SqlDbType.Decimal, 20, "UFAmtCom")
                ' The session value is fixed, so it is the same for every row sent.
                .Parameters.AddWithValue("@SessionID", Me.RowID)
            End With
            ' Modified rows go through the same procedure as added ones.
            da.UpdateCommand = da.InsertCommand
            Dim _dtChange As DataTable = _dtEmp.GetChanges(DataRowState.Added Or DataRowState.Modified)
            ' GetChanges returns Nothing when no row qualifies, for example with an empty detail
            ' table, and the save still counts as successful.
            If _dtChange Is Nothing = False Then da.Update(_dtChange)
            bReturn = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            sqlCnn.Close() : sqlCnn.Dispose()
        End Try : Return bReturn
    End Function

    ''' <summary>
    ''' When bds moves to another master, details are reloaded while browsing on the detail tab; in
    ''' add/edit this is skipped, which is why AddClick loads details itself.
    ''' </summary>
    Private Sub lblRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 OrElse SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(Me.lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' While adding or editing, the list tab cannot be chosen and the selection is forced back to
    ''' the detail tab. On the detail tab outside add/edit, the current master's details are
    ''' reloaded.
    ''' </summary>
    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub
            LoadDetail(Me.lblMRowID.Text)
        End If
    End Sub

    ''' <summary>
    ''' Switches the inner tab and opens the employee picker modally with _dtEmp as its data; the
    ''' picker is disposed after it closes.
    ''' </summary>
    Private Sub btnEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmp.Click
        SuperTabControl2.SelectedTabIndex = 1
        Dim oFrmCall As New Cyvotor.ALL.HR_frmEmployeeSelect
        With oFrmCall
            .MenuAllow = Me.MenuAllow : .Data = _dtEmp
            .ShowDialog(Me) : .Dispose()
        End With
    End Sub

#Region " Tinh Toan"
    ''' <summary>
    ''' Recomputes one detail row from the form's caps and ratios, but only when a numeric cell
    ''' changed after editing began. Each base is SalaryInsur plus AllowanceInsur, capped at the
    ''' matching maximum: 8,000,000 + 2,000,000 against a cap of 9,000,000 gives 9,000,000.
    ''' </summary>
    Private Sub InsuranceCalc(ByVal _iRow As Integer)
        If Not _CellValueChanged Then Exit Sub
        With dgvDetail
            Dim SalaryCalcSI, SalaryCalcHI, SalaryCalcJL As Decimal
            If .Item("SalaryInsur", _iRow).Value + .Item("AllowanceInsur", _iRow).Value >= nudMaxSalarySI.Value Then
                SalaryCalcSI = nudMaxSalarySI.Value
            Else : SalaryCalcSI = CDec(.Item("SalaryInsur", _iRow).Value + .Item("AllowanceInsur", _iRow).Value)
            End If
            .Item("SalaryCalcSI", _iRow).Value = SalaryCalcSI
            If .Item("SalaryInsur", _iRow).Value + .Item("AllowanceInsur", _iRow).Value >= nudMaxSalaryHI.Value Then
                SalaryCalcHI = nudMaxSalaryHI.Value
            Else : SalaryCalcHI = CDec(.Item("SalaryInsur", _iRow).Value + .Item("AllowanceInsur", _iRow).Value)
            End If
            .Item("SalaryCalcHI", _iRow).Value = SalaryCalcHI
            If .Item("SalaryInsur", _iRow).Value + .Item("AllowanceInsur", _iRow).Value >= nudMaxSalaryJL.Value Then
                SalaryCalcJL = nudMaxSalaryJL.Value
            Else : SalaryCalcJL = CDec(.Item("SalaryInsur", _iRow).Value + .Item("AllowanceInsur", _iRow).Value)
            End If
            .Item("SalaryCalcJL", _iRow).Value = SalaryCalcJL

            ' Rows with fewer work days than DayInsurMin get zero for every amount. Otherwise mode
            ' 1 splits the cost by the employee and company ratios, mode 2 charges the company
            ' both ratios and the employee nothing, and any other mode zeroes both.
            If .Item("WorkDay", _iRow).Value >= nudDayInsurMin.Value Then
                If .Item("iSI", _iRow).Value = 1 Then
                    ' Example: a base of 9,000,000 with ratio 8 gives 720,000. Math.Round on
                    ' Decimal rounds midpoints to the even whole number, so 1,234.5 becomes 1,234.
                    .Item("SIAmtEmp", _iRow).Value = Math.Round(SalaryCalcSI * nudSIRatioEmp.Value / 100, 0)
                    .Item("SIAmtCom", _iRow).Value = Math.Round(SalaryCalcSI * nudSIRatioCom.Value / 100, 0)
                ElseIf .Item("iSI", _iRow).Value = 2 Then
                    .Item("SIAmtEmp", _iRow).Value = 0
                    .Item("SIAmtCom", _iRow).Value = Math.Round(SalaryCalcSI * (nudSIRatioEmp.Value + nudSIRatioCom.Value) / 100, 0)
                Else
                    .Item("SIAmtEmp", _iRow).Value = 0 : .Item("SIAmtCom", _iRow).Value = 0
                End If

                If .Item("iHI", _iRow).Value = 1 Then
                    .Item("HIAmtEmp", _iRow).Value = Math.Round(SalaryCalcHI * nudHIRatioEmp.Value / 100, 0)
                    .Item("HIAmtCom", _iRow).Value = Math.Round(SalaryCalcHI * nudHIRatioCom.Value / 100, 0)
                ElseIf .Item("iHI", _iRow).Value = 2 Then
                    .Item("HIAmtEmp", _iRow).Value = 0
                    .Item("HIAmtCom", _iRow).Value = Math.Round(SalaryCalcHI * (nudHIRatioEmp.Value + nudHIRatioCom.Value) / 100, 0)
                Else
                    .Item("HIAmtEmp", _iRow).Value = 0 : .Item("HIAmtCom", _iRow).Value = 0
                End If

                If .Item("iJL", _iRow).Value = 1 Then
                    .Item("JLAmtEmp", _iRow).Value = Math.Round(SalaryCalcJL * nudJLRatioEmp.Value / 100, 0)
                    .Item("JLAmtCom", _iRow).Value = Math.Round(SalaryCalcJL * nudJLRatioCom.Value / 100, 0)
                ElseIf .Item("iJL", _iRow).Value = 2 Then
                    .Item("JLAmtEmp", _iRow).Value = 0
                    .Item("JLAmtCom", _iRow).Value = Math.Round(SalaryCalcJL * (nudJLRatioEmp.Value + nudJLRatioCom.Value) / 100, 0)
                Else
                    .Item("JLAmtEmp", _iRow).Value = 0 : .Item("JLAmtCom", _iRow).Value = 0
                End If

                ' UF amounts depend on _HR.iUF: mode 1 uses the fixed AmtUFE and AmtUFC, mode 2
                ' applies the UF ratios to the SI base SalaryCalcSI, and any other mode gives 0.
                If .Item("iUF", _iRow).Value = 1 Then
                    .Item("UFAmtEmp", _iRow).Value = IIf(_HR.iUF = 1, _HR.AmtUFE, IIf(_HR.iUF = 2, Math.Round(SalaryCalcSI * nudUFRatioEmp.Value / 100, 0), 0))
                    .Item("UFAmtCom", _iRow).Value = IIf(_HR.iUF = 1, _HR.AmtUFC, IIf(_HR.iUF = 2, Math.Round(SalaryCalcSI * nudUFRatioCom.Value / 100, 0), 0))
                ElseIf .Item("iUF", _iRow).Value = 2 Then
                    .Item("UFAmtEmp", _iRow).Value = 0
                    .Item("UFAmtCom", _iRow).Value = IIf(_HR.iUF = 1, _HR.AmtUFE + _HR.AmtUFC, IIf(_HR.iUF = 2, Math.Round(SalaryCalcSI * (nudUFRatioEmp.Value + nudUFRatioCom.Value) / 100, 0), 0))
                Else
                    .Item("UFAmtEmp", _iRow).Value = 0 : .Item("UFAmtCom", _iRow).Value = 0
                End If
            Else
                .Item("SIAmtEmp", _iRow).Value = 0 : .Item("SIAmtCom", _iRow).Value = 0
                .Item("HIAmtEmp", _iRow).Value = 0 : .Item("HIAmtCom", _iRow).Value = 0
                .Item("JLAmtEmp", _iRow).Value = 0 : .Item("JLAmtCom", _iRow).Value = 0
                .Item("UFAmtEmp", _iRow).Value = 0 : .Item("UFAmtCom", _iRow).Value = 0
            End If
        End With
        ' Clearing the flag stops a later CellEndEdit that has no new change from recomputing.
        _CellValueChanged = False
    End Sub

    ''' <summary>
    ''' Each edit starts with no change recorded.
    ''' </summary>
    Private Sub dgvDetail_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvDetail.CellBeginEdit
        _CellValueChanged = False
    End Sub

    ''' <summary>
    ''' Only edits to work days, salary, allowance or the four mode columns trigger a recompute, and
    ''' only while Status is above 1.
    ''' </summary>
    Private Sub dgvDetail_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellEndEdit
        If Status <= 1 Then Exit Sub
        Dim sNameCol As String = dgvDetail.Columns(e.ColumnIndex).Name
        If sNameCol = "WorkDay" OrElse sNameCol = "SalaryInsur" OrElse sNameCol = "AllowanceInsur" OrElse sNameCol = "iSI" OrElse sNameCol = "iHI" OrElse sNameCol = "iJL" OrElse sNameCol = "iUF" Then
            InsuranceCalc(e.RowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Records a change only for numeric columns and ignores negative column indexes.
    ''' </summary>
    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        If Status <= 1 OrElse e.ColumnIndex < 0 Then Exit Sub
        If TypeOf dgvDetail.Columns(e.ColumnIndex) Is JS_GridColNumber = False Then Exit Sub
        _CellValueChanged = True
    End Sub

    ''' <summary>
    ''' Disables editing for system records, and disables both editing and deletion when the
    ''' selected period's HRDate1 fails JS_fDateVerified.
    ''' </summary>
    Private Sub BefDel()
        If chkIsSystem.Checked = True Then JS_ActionBar1.EditEnable = False
        If Not JS_fDateVerified(cmbPeriodID.ColValue("HRDate1")) Then JS_ActionBar1.DelEnable = False : JS_ActionBar1.EditEnable = False
    End Sub
    ''' <summary>
    ''' Runs the same checks on the action bar's before-delete event.
    ''' </summary>
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        Call BefDel()
    End Sub
#End Region

#End Region
End Class
