' Edits allowance adjustment documents: a master list held in _dtList and shown through bds, and a
' detail table of employee rows held in _dtEmp. The master grid's search fills bds, and moving
' between rows reloads the detail whenever the detail tab is open and the form is browsing. Saving
' runs in a fixed order: validate, write each detail row under a new session ID, then save the
' master in a transaction with that same session ID. Status 0 means no rows, 1 means browsing, 2
' means adding and 3 means editing, as set on the action bar; the tab, lock and reload handlers
' all branch on it.
Imports Cyvotor.Libs
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient

Public Class HP_frmAllowanceAdj
    ''' <summary>
    ''' Supplies the current HR period, which is used for the grid's no-row filter and as the
    ''' default period of a new document.
    ''' </summary>
    Dim _HR As New Cyvotor.Libs.JS_HRSetup
    Private _dtList As New DataTable()
    Private _dtEmp As New DataTable()
    Private WithEvents bds As New BindingSource()
    ''' <summary>
    ''' Makes the tab setup in Me_Activated run only on the first activation.
    ''' </summary>
    Private _ControlCreated As Boolean
    Private Sub GridList()
        Dim colList As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            ' Condition the search bar uses when no row is selected: the current HR period.
            .SQLNoRow = "(A.PeriodID='" & _HR.PeriodID & "')"

        End With
    End Sub
    Private Sub GridEmp()
        Dim colEmp As New JS_GridCol("HPAD", dgvDetail)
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
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        cmbPeriodID.DataBindings.Add(New Binding("Text", bds, "PeriodID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbAllowanceID.DataBindings.Add(New Binding("Text", bds, "AllowanceID", True))
        txtMemo.DataBindings.Add(New Binding("Text", bds, "Memo", True))
        chkIsSystem.DataBindings.Add(New Binding("Checked", bds, "IsSystem", True))
    End Sub
    Private Sub LockEdit()
        ' Browse status (1) needs at least one master row; with an empty list the bar drops to 0.
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else : JS_ActionBar1.Status = 0
        End If
    End Sub
    Private Sub LoadDetail(ByVal _MRowID As String)
        ' Replaces the detail table with a new one, so any unsaved detail edits are dropped.
        ' SystemLock runs after each load so the edit button matches the row that was just loaded.
        _dtEmp = JS_fReturnDataTable("HP_spAllowanceDetail_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvDetail.DataSource = _dtEmp
        SystemLock()
    End Sub
    Private Sub SystemLock()
        ' System-flagged documents can never be edited. Any other document is editable only with
        ' edit rights while browsing (Status 1), not while adding or editing.
        If chkIsSystem.Checked Then
            JS_ActionBar1.EditEnable = False
        Else : JS_ActionBar1.EditEnable = CanEdit AndAlso Status = 1
        End If
    End Sub
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Selects each tab page once and then returns to the first tabs, so every page has been
        ' shown before the user works with the form.
        If _ControlCreated Then Return
        SuperTabControl1.SelectedTabIndex = 1
        SuperTabControl2.SelectedTabIndex = 1
        SuperTabControl2.SelectedTabIndex = 0

        SuperTabControl1.SelectedTabIndex = 0
        _ControlCreated = True
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The combos are filled before the grids are set up and searched. The bindings are added
        ' last, after Find has run.
        JS_sAPPeriodList(cmbPeriodID, "", True)
        JS_sAPBranchList(cmbBranchID, "", True, True)
        JS_sHRAllowanceList(cmbAllowanceID, "(iApp>=2)", True)
        GridList()
        GridEmp()
        dgvList.Find()
        Bind()
        LockEdit()
    End Sub
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Only Ctrl combinations are handled. Ctrl+1 opens the list tab, but not while adding or
        ' editing. Ctrl+2 opens the detail tab. Ctrl+3 acts like the employee button, and only
        ' when that button is enabled.
        If e.Control = False Then Exit Sub
        Dim _Key As Keys = e.KeyCode
        Select Case _Key
            Case Keys.D1
                If Status > 1 Then Exit Sub
                SuperTabControl1.SelectedTabIndex = 0
            Case Keys.D2
                SuperTabControl1.SelectedTabIndex = 1
            Case Keys.D3
                If Not btnEmp.Enabled Then Exit Sub
                btnEmp_Click(btnEmp, New System.EventArgs())

        End Select
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Dim SS As New Cyvotor.Libs.JS_Session
        With SS
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            ' If the session setup for the branch filter fails, the search stops and the current
            ' list stays as it is.
            If Not .Save12() Then Return
        End With
        ' The search is keyed by this form's RowID and the grid's current filter. The result
        ' replaces the whole list, and the action bar and grid are rebound to it.
        _dtList = JS_fReturnDataTable("HP_spAllowance_Find", New String() {"@SessionID", "@Where", "@OutputName"}, New Object() {RowID, dgvList.SQLWhere, Common.JS_OutputName}, True)
        bds.DataSource = _dtList
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
        ' The detail is reloaded only when the detail tab is showing.
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub
    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub
  
  
    Private Sub cmbAllowanceID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAllowanceID.SelectedIndexChanged
        txtAllowanceName.Text = cmbAllowanceID.ColValue(1)
    End Sub

    Private Sub cmbPeriodID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPeriodID.SelectedIndexChanged
        ' Copies the selected period's start and end dates into the two date pickers.
        cldHRDate1.Value = cmbPeriodID.ColValue("HRDate1")
        cldHRDate2.Value = cmbPeriodID.ColValue("HRDate2")
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dtList.Rows.Add()
        ' The new row is added at the end of the table, but the view may be sorted, so its
        ' position in bds is looked up rather than taken as Count-1.
        bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))
        lblMRowID.Text = funs.JS_NewID
        ' Setting status 2 switches to the detail tab. The tab handler does not load while
        ' editing, so LoadDetail is called explicitly below with the new ID, which gives an empty
        ' detail for a fresh document.
        JS_ActionBar1.Status = 2
        cmbBranchID.Text = Common.JS_BranchID
        cmbPeriodID.Text = _HR.PeriodID
        cmbPeriodID.Focus()
        chkIsSystem.Checked = False
        LoadDetail(lblMRowID.Text)
    End Sub
    Private Sub BefDel()
        ' Shared by delete and edit. A system flag blocks edit; if the period start date fails
        ' verification, both delete and edit are blocked.
        If chkIsSystem.Checked Then JS_ActionBar1.EditEnable = False
        If Not funs.JS_fDateVerified(cmbPeriodID.ColValue("HRDate1")) Then
            JS_ActionBar1.DelEnable = False
            JS_ActionBar1.EditEnable = False
            Exit Sub
        End If

    End Sub
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        BefDel()
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        If Del() Then LockEdit()
    End Sub
    Private Function Del() As Boolean
        Dim Kq As Boolean = False
        ' The position is kept so the cursor can be put back after the row is removed.
        Dim Lan_Gan As Integer = bds.Position
        If Data.JS_fExecuteNonQuery("HP_spAllowance_Del", New String() {"@MRowID"}, New Object() {lblMRowID.Text}, True) Then
            bds.RemoveAt(Lan_Gan)

            ' Removing the last row moves the cursor to the new last row: with 5 rows and position
            ' 4 removed, Count becomes 4 and the position becomes 3. Otherwise the same index now
            ' holds the row that followed the deleted one: removing position 2 leaves position 2
            ' on the former third-from-zero row. Emptying the list sets the position to -1.
            If Lan_Gan = bds.Count Then
                bds.Position = Lan_Gan - 1
            Else
                If Lan_Gan > 0 Then
                    bds.Position = Lan_Gan
                End If
            End If
            Kq = True

        End If

        Return Kq
    End Function
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        BefDel()
        ' BefDel may have switched editing off; in that case the form stays in browse mode.
        If Not JS_ActionBar1.EditEnable Then Exit Sub
        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)
        cmbPeriodID.Focus()
    End Sub
    Private Function BefSave() As Boolean
        If JS_fErrorPro(cmbPeriodID, Status, "") OrElse _
            JS_fErrorPro(cmbBranchID, Status, "") OrElse _
            JS_fErrorPro(cmbAllowanceID, Status, "") Then Return False
        ' Runs only when all three required combos pass. Note that EmpDuplicated also accepts all
        ' pending changes on the detail table.
        If EmpDuplicated() Then Return False
        Return True
    End Function
    Private Function EmpDuplicated() As Boolean
        Dim Kq As Boolean = False
        ' AcceptChanges removes rows marked deleted and marks every other row Unchanged, before
        ' SaveEmp runs.
        _dtEmp.AcceptChanges()
        ' Rows count as duplicates only when both EmployeeID and Remarks match. The same employee
        ' with two different remarks passes, and two rows for E01 with empty remarks are reported
        ' as "E01 (2 lần)".
        Dim q = From row In _dtEmp.AsEnumerable
                Let EmployeeID = row.Field(Of String)("EmployeeID"), _
                    Remarks = row.Field(Of String)("Remarks")
                Group row By EmployeeID, Remarks
                    Into Count() _
            Select EmployeeID, Remarks, iCount = Count

        Dim lst = From rows In q Where rows.iCount > 1
        If lst.Count > 0 Then
            Dim _Err As String = "Danh sách nhân viên không được trùng: Mỗi nhân viên chỉ được nhập 1 dòng. Vui lòng kiểm tra lại."
            For i As Integer = 0 To lst.Count - 1
                _Err &= ControlChars.NewLine & lst(i).EmployeeID & " (" & lst(i).iCount & " lần)"
            Next
            JS_sErrShow(_Err, "Thông báo lỗi ...")
            Kq = True
        End If
        Return Kq
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' A fresh session ID is used for each save attempt. SaveEmp tags every detail row with it,
        ' and Save passes it to the master procedure, so the detail must be written first.
        RowID = JS_NewID()
        If Not BefSave() Then Exit Sub
        If Not SaveEmp() Then Return
        If Save() Then
            ' Status still holds the mode here (2 means add), so the audit log records Add or Edit
            ' before LockEdit sets the bar back to browse.
            JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), cmbPeriodID.Text & "-" & cmbAllowanceID.Text, 0)
            LockEdit()
            LoadDetail(lblMRowID.Text)
        End If
    End Sub
    Private Function Save() As Boolean
        Dim Kq As Boolean = False
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Dim cmd As New SqlCommand
        Dim tran As SqlTransaction = Nothing
        Try
            cnn.Open()
            tran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                .CommandTimeout = 0
                .Transaction = tran
                .Parameters.Clear()
                ' 4 is CommandType.StoredProcedure.
                .CommandType = 4
                .CommandText = "HP_spAllowance_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@PeriodID", cmbPeriodID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@AllowanceID", cmbAllowanceID.Text)
                .Parameters.AddWithValue("@Memo", txtMemo.Text)
                .Parameters.AddWithValue("@CreatorID", Common.JS_UserID)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            tran.Commit()
            ' The pending edit on the bound master row is ended only after the database commit has
            ' succeeded.
            bds.EndEdit()
            Kq = True
        Catch ex As Exception
            Try
                ' tran is still Nothing if opening the connection failed, so the rollback is
                ' wrapped in its own Try.
                tran.Rollback()
            Catch ex2 As Exception

            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return Kq
    End Function
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        dgvList.Find()
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        If Status > 1 Then SuperTabControl1.SelectedTabIndex = 1
        ' The list grid and the detail tools follow the form's CloseButton value in opposite ways:
        ' when the list grid is enabled, the employee and tool buttons are disabled.
        dgvList.Enabled = Me.CloseButton
        dgvDetail.AllowUserToAddRows = False
        btnEmp.Enabled = Not Me.CloseButton
        btnTool.Enabled = Not Me.CloseButton

    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick

        Dim FR As New JS_MenuRun
        With FR
            .EntryID = lblMRowID.Text
            .ModuleID = "HR"
            .ReportID = MenuID
            ' Both report queries read tables named from the session output name, the same name
            ' that Print passes to the print procedure.
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_HP_rptAllowance1]"
            .SQL1 = "SELECT * FROM [z" & Common.JS_OutputName & "_HP_rptAllowance2]"
            .CanPrt = CanPrt
        End With
        ' The report opens only if the print procedure has committed.
        If Print(FR) Then
            Cyvotor.FR.MenuFR.JS_MenuFR(FR)
        End If
    End Sub
    Private Function Print(ByVal _FR As JS_MenuRun) As Boolean
        Dim Kq As Boolean = False
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Dim cmd As New SqlCommand
        Dim tran As SqlTransaction = Nothing
        Try
            cnn.Open()
            tran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                .CommandTimeout = 0
                .Transaction = tran
                .Parameters.Clear()
                .CommandType = 4
                .CommandText = "HP_spAllowance_Prt"
                .Parameters.AddWithValue("@MRowID", _FR.EntryID)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            tran.Commit()
            Kq = True
        Catch ex As Exception
            Try
                tran.Rollback()
            Catch ex2 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return Kq
    End Function
    Private Function SaveEmp() As Boolean
        Dim Kq As Boolean = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(Common.AP_Code.CNN)
        Dim CmdIns As New SqlCommand
        Dim da = New SqlDataAdapter()
        dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
        ' Every row still present is marked Added, so GetChanges returns all of them and each one
        ' is sent. Modified rows use the UpdateCommand, which is the same insert procedure.
        For i As Integer = 0 To _dtEmp.Rows.Count - 1 Step 1
            If _dtEmp.Rows(i).RowState = DataRowState.Deleted Then Continue For
            If _dtEmp.Rows(i).RowState = DataRowState.Unchanged Then _dtEmp.Rows(i).SetAdded()
            _dtEmp.Rows(i).EndEdit()
        Next i
        Try
            If cnn.State <> ConnectionState.Open Then cnn.Open()
            da.InsertCommand = cmd
            With da
                With .InsertCommand
                    .Connection = cnn
                    .CommandTimeout = 0
                    .CommandType = 4
                    .Parameters.Clear()
                    .CommandText = "HP_spAllowanceDetailTmp_Save"
                    ' These parameters take their values from the detail columns of the same
                    ' names, row by row. @SessionID is one fixed value for every row.
                    .Parameters.Add("@EmpRowID", SqlDbType.VarChar, 50, "EmpRowID")
                    .Parameters.Add("@AllowanceAmt", SqlDbType.Decimal, 20, "AllowanceAmt")
                    .Parameters.Add("@iYear", SqlDbType.Decimal, 20, "iYear")
                    .Parameters.Add("@iDay", SqlDbType.Decimal, 20, "iDay")
                    .Parameters.Add("@RefDate", SqlDbType.DateTime, 20, "RefDate")
                    .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")

                    .Parameters.AddWithValue("@SessionID", RowID)
                End With
                da.UpdateCommand = da.InsertCommand
            End With
            Dim dt2 As DataTable = _dtEmp.GetChanges(DataRowState.Modified Or DataRowState.Added)
            If Not dt2 Is Nothing Then
                ' The adapter runs on the copy returned by GetChanges, so the row states in _dtEmp
                ' itself stay as set above. A Nothing result means no rows were sent.
                da.Update(dt2)
            End If
            Kq = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return Kq

    End Function
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        ' Reloads the detail for a new current row only while browsing with the detail tab open.
        If Status > 1 Then Return
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)


    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' While adding or editing, the list tab cannot be selected. Forcing index 1 raises this
        ' handler again, which then exits because of the edit status.
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then
            SuperTabControl1.SelectedTabIndex = 1
        End If
        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub
            LoadDetail(lblMRowID.Text)
        End If
    End Sub

    Private Sub btnEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmp.Click
        SuperTabControl2.SelectedTabIndex = 1
        With New ALL.HR_frmEmployeeSelect
            .MenuAllow = MenuAllow
            ' The dialog receives the form's own detail table as its data.
            .Data = _dtEmp
            .ShowDialog(Me)
        End With

    End Sub
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Using frm As New Cyvotor.Libs.JS_frmImport(MenuID)
        ' Imported rows are loaded only when the import dialog returns OK.
        If frm.ShowDialog(AP_MainForm) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        End Using
        Excel()
    End Sub
    Private Sub Excel()
        ' Replaces the whole detail table with the imported rows, keyed only by the session output
        ' name.
        _dtEmp = JS_fReturnDataTable("HP_spAllowanceDetail_Imp", New String() {"@OuputName"}, New Object() {Common.JS_OutputName}, True)
        dgvDetail.DataSource = _dtEmp
    End Sub
    Private Sub btnChild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChild.Click
        Dim frm As New HP_frmAllowanceChild
        If frm.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        ' The dialog's month range, amount and date are passed to Child. Cancelling the dialog
        ' leaves the detail unchanged.
        Child(frm.Month1, frm.Month2, frm.Amount, frm.Date2)

    End Sub
    Private Sub Child(ByVal _Month1 As Decimal, ByVal _Month2 As Decimal, ByVal _Amount As Decimal, ByVal _Date2 As Date)
        ' Replaces the detail table with the rows the procedure builds from the month range,
        ' amount and date.
        _dtEmp = JS_fReturnDataTable("HP_spAllowanceDetail_Child", New String() {"@Month1", "@Month2", "@Amount", "@Date"}, New Object() {_Month1, _Month2, _Amount, _Date2}, True)
        dgvDetail.DataSource = _dtEmp
    End Sub
End Class
