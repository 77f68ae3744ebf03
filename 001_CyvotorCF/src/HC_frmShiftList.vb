Imports Cyvotor.Libs
Imports Cyvotor.FR

Partial Public Class HC_frmShiftList
    Inherits Libs.JS_Form

    ''' <summary>
    ''' These controls are declared WithEvents so that the Handles clauses further down can attach
    ''' to them. The salary combos, for example, update their labels through SelectedIndexChanged.
    ''' </summary>
    Friend WithEvents JS_Label20 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudEarlyOut As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label21 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudLateIn As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label22 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudLateOut As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label23 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudEarlyIn As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label24 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudMaxOT As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_GroupBox2 As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents chkIsSalaryAVG As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents JS_Label18 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudWeekday1 As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudWeekday2 As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label19 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudRatioPITONT As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label25 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudRatioONT As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label26 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_GroupBox3 As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents chkIsSalaryBSC As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsShiftCalcSI As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents nudHourBefOT As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label27 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbSalaryOH As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents lblSalaryOH As System.Windows.Forms.Label
    Friend WithEvents lblSalaryOW As System.Windows.Forms.Label
    Friend WithEvents cmbSalaryOW As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents lblSalaryON As System.Windows.Forms.Label
    Friend WithEvents cmbSalaryON As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents lblSalaryOT As System.Windows.Forms.Label
    Friend WithEvents cmbSalaryOT As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents Label1 As System.Windows.Forms.Label

    ''' <summary>
    ''' Sets up the list grid that drives the form. Me_Load calls it before dgvList.Find, so the
    ''' query and order are in place before the first load.
    ''' </summary>
    Private Sub Grid()
        dgvList.Dock = DockStyle.Fill
        Dim dcs As New JS_GridCol(Me.MenuID, dgvList)
        With dgvList
            ' The grid is view-only: rows are not added, deleted or edited in it, so changes to a
            ' shift come through the bound detail controls.
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            ' FindClick loads dgvList.SQLResult, and PrintClick passes the same SQLResult to the
            ' report, so a change to the query here reaches both the list and the printout.
            .SQLSelect = "SELECT * FROM HC_tblShiftList"
            ' Sorting by ShiftID keeps the list order the same across reloads.
            .SQLOrder = "ShiftID"
        End With
    End Sub
    ''' <summary>
    ''' Each binding is added with formatting enabled and ties one control property to a column of
    ''' the current bds row. Moving bds.Position therefore refreshes every detail control at once.
    ''' </summary>
    Private Sub Bind()
        ' A control property can hold only one binding, so calling Bind a second time on the same
        ' form throws instead of rebinding.
        Me.txtShiftID.DataBindings.Add("Text", bds, "ShiftID", True)
        Me.txtShiftName.DataBindings.Add("Text", bds, "ShiftName", True)
        Me.txtRemarks.DataBindings.Add("Text", bds, "Remarks", True)
        ' The shift type is written back as the combo's text, not a selected value, unlike the
        ' salary combos below.
        Me.cmbShiftTypeID.DataBindings.Add("Text", bds, "ShiftTypeID", True)
        ' A stored value outside a spinner's Minimum or Maximum cannot be shown. Keep each
        ' control's range wide enough for the existing rows.
        Me.nudShiftHour.DataBindings.Add("Value", bds, "ShiftHour", True)
        Me.nudHourBefOT.DataBindings.Add("Value", bds, "HourBefOT", True)
        Me.nudHourBefON.DataBindings.Add("Value", bds, "HourBefON", True)
        Me.nudRatioOH.DataBindings.Add("Value", bds, "RatioOH", True)
        Me.nudRatioOT.DataBindings.Add("Value", bds, "RatioOT", True)
        Me.nudRatioON.DataBindings.Add("Value", bds, "RatioON", True)
        Me.nudRatioONT.DataBindings.Add("Value", bds, "RatioONT", True)
        Me.nudRatioOW.DataBindings.Add("Value", bds, "RatioOW", True)
        Me.nudRatioPITOH.DataBindings.Add("Value", bds, "RatioPITOH", True)
        Me.nudRatioPITOT.DataBindings.Add("Value", bds, "RatioPITOT", True)
        Me.nudRatioPITON.DataBindings.Add("Value", bds, "RatioPITON", True)
        Me.nudRatioPITONT.DataBindings.Add("Value", bds, "RatioPITONT", True)
        Me.nudRatioPITOW.DataBindings.Add("Value", bds, "RatioPITOW", True)
        ' SelectedValue binding relies on each combo's list and value member matching the values
        ' stored in the Salary columns.
        Me.cmbSalaryOH.DataBindings.Add("SelectedValue", bds, "SalaryOH", True)
        Me.cmbSalaryOT.DataBindings.Add("SelectedValue", bds, "SalaryOT", True)
        Me.cmbSalaryON.DataBindings.Add("SelectedValue", bds, "SalaryON", True)
        Me.cmbSalaryOW.DataBindings.Add("SelectedValue", bds, "SalaryOW", True)
        ' The check boxes bind Checked directly to the flag columns. Save reads the same Checked
        ' values back as parameters.
        Me.chkIsNoneSalary.DataBindings.Add("Checked", bds, "IsNoneSalary", True)
        Me.chkIsAbsence.DataBindings.Add("Checked", bds, "IsAbsence", True)
        Me.chkIsBonusCalcTG.DataBindings.Add("Checked", bds, "IsBonusCalcTG", True)
        Me.chkIsInsurSalary.DataBindings.Add("Checked", bds, "IsInsurSalary", True)
        Me.chkIsShiftCalcSI.DataBindings.Add("Checked", bds, "IsShiftCalcSI", True)

        Me.chkIsSalaryAVG.DataBindings.Add("Checked", bds, "IsSalaryAVG", True)
        Me.chkIsSalaryBSC.DataBindings.Add("Checked", bds, "IsSalaryBSC", True)

        ' AddClick and the Copy item set chkIsLocked.Checked to False after moving to the new row.
        ' Save reads this control, so a new or copied shift is sent as not locked.
        Me.chkIsLocked.DataBindings.Add("Checked", bds, "IsLocked", True)


        ' The minute, tolerance and weekday spinners are bound the same way and are passed to Save
        ' in the same order.
        Me.nudMinute1.DataBindings.Add("Value", bds, "Minute1", True)
        Me.nudMinute2.DataBindings.Add("Value", bds, "Minute2", True)
        Me.nudRelax.DataBindings.Add("Value", bds, "Relax", True)
        Me.nudLateIn.DataBindings.Add("Value", bds, "LateIn", True)
        Me.nudEarlyOut.DataBindings.Add("Value", bds, "EarlyOut", True)
        Me.nudEarlyIn.DataBindings.Add("Value", bds, "EarlyIn", True)
        Me.nudLateOut.DataBindings.Add("Value", bds, "LateOut", True)
        Me.nudMaxOT.DataBindings.Add("Value", bds, "MaxOT", True)
        Me.nudWeekday1.DataBindings.Add("Value", bds, "Weekday1", True)
        Me.nudWeekday2.DataBindings.Add("Value", bds, "Weekday2", True)

    End Sub
    ''' <summary>
    ''' ActionBar status depends only on whether bds holds any rows. It ignores the current row and
    ''' the IsLocked column, so a locked shift is not handled here.
    ''' </summary>
    Private Sub LockEdit()
        ' Status values seen in this form are 0 or 1 from here, 2 for a new or copied row, and 3
        ' for editing. BefSave and StatusChanged branch on 2 and 3.
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub

#Region "Commands"
    ''' <summary>
    ''' The shift type and salary combos are filled before Bind, so their bindings have item lists
    ''' to match against when the first row is shown.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboHR.JS_sHCShiftType(cmbShiftTypeID)
        ComboHR.JS_sHCSalaryList(cmbSalaryOH)
        ComboHR.JS_sHCSalaryList(cmbSalaryOT)
        ComboHR.JS_sHCSalaryList(cmbSalaryON)
        ComboHR.JS_sHCSalaryList(cmbSalaryOW)
        Call Grid()
        dgvList.Find()
        Call Bind()
        ' The third argument, "Copy", is the key that SubItemClick compares with Sender.Tag. The
        ' two strings must be changed together.
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        ' Each load builds a fresh DataTable from SQLResult and replaces bds.DataSource. Any rows
        ' added or edited but not saved are dropped.
        _dt = Data.JS_fReturnDataTable(dgvList.SQLResult, False)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        ' Clearing DataSource before setting it to bds again makes the grid rebuild from the new
        ' table, even though bds is the same object. Each assignment also raises
        ' DataSourceChanged, which calls LockEdit.
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
        Call LockEdit()
    End Sub
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' The blank row goes to the end of _dt, but the bds view may be sorted or filtered.
        ' JS_fViewIndex finds where that row sits in the view instead of assuming Count - 1.
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        ' Status 2 marks a new record, so BefSave will check the typed ShiftID for duplicates.
        JS_ActionBar1.Status = 2
        chkIsLocked.Checked = False
        txtShiftID.Focus()
    End Sub
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        ' Sender is typed Object, so Tag is read late-bound here.
        Select Case Sender.Tag
            Case "Copy"
                ' An empty table or no current row leaves nothing to copy, so the handler returns
                ' without changing anything.
                If _dt.Rows.Count <= 0 Then Return
                If bds.Current Is Nothing Then Return
                ' Every column is copied by index, ShiftID included. The copy therefore starts
                ' with the same ID as its source. Because Status is 2, BefSave rejects that ID
                ' until the user changes it.
                Dim myRow As DataRow = _dt.NewRow
                For i As Integer = 0 To _dt.Columns.Count - 1
                    myRow(i) = CType(bds.Current, DataRowView).Row(i)
                Next
                _dt.Rows.Add(myRow)
                bds.Position = Libs.JS_fViewIndex(bds, myRow)
                JS_ActionBar1.Status = 2
                chkIsLocked.Checked = False
                txtShiftID.Focus()
        End Select
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim mParameter(0) As SqlClient.SqlParameter
        ' The key comes from the bound text box, which shows the current bds row.
        mParameter(0) = New SqlClient.SqlParameter("@ShiftID", txtShiftID.Text)
        ' The position and ID are captured before the delete runs. After RemoveAt, txtShiftID
        ' shows a different row.
        Dim pos As Integer = bds.Position
        Dim mShiftID As String = txtShiftID.Text
        If Data.JS_fExecuteNonQuery("HC_spShiftList_Del", mParameter, True) Then
            ' The row leaves the list only after the stored procedure reports success, so a failed
            ' delete leaves the list unchanged.
            bds.RemoveAt(pos)
            Call LockEdit()
            ' Example with 5 rows: deleting at position 4 leaves Count 4, which equals pos, so the
            ' cursor moves to 3. Deleting at position 2 leaves the cursor at 2, which is now the
            ' next row. Deleting the only row gives pos 0 equal to Count 0, so Position is set to
            ' -1.
            If pos = bds.Count Then
                bds.Position = pos - 1
            ElseIf pos > 0 Then
                bds.Position = pos
            End If
            ' The audit entry uses the ID saved before removal, not the text box, which has moved
            ' on to another row.
            Call Subs.JS_sAuditLog(Me.MenuID, "Delete", mShiftID, 0)
        End If
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' Status 3 makes StatusChanged disable txtShiftID, so the key cannot change while editing.
        ' Focus goes to the name field instead.
        JS_ActionBar1.Status = 3
        txtShiftName.Focus()
    End Sub
    Private Function BefSave() As Boolean
        ' Errors left from an earlier attempt are cleared first, so only problems from this check
        ' are shown.
        AP_Err.Clear()
        ' OrElse stops at the first failing field. If the ID fails, the name is not checked on
        ' this pass.
        If Funs.JS_fErrorPro(txtShiftID, Status, "") _
            OrElse Funs.JS_fErrorPro(txtShiftName, Status, "") Then
            Return False
        End If
        ' The duplicate lookup runs only for new or copied rows (Status 2). When editing, the
        ' existing ID is expected to be in the table already.
        If Status = 2 AndAlso Data.JS_fExistID(txtShiftID.Text, "HC_tblShiftList", "ShiftID") Then
            AP_Err.SetError(txtShiftID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
            txtShiftID.Focus()
            Return False
        End If
        ' After the ID and name pass, the result of ControlRequire decides whether the save goes
        ' ahead.
        Return ControlRequire()
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' Validation runs before any database work, and the audit and status update run only after
        ' Save returns True.
        If BefSave() = False Then Return
        If Save() = False Then Return
        ' Status is still 2 or 3 at this point, so IIf picks "Add" or "Edit". The audit call must
        ' stay before LockEdit, which sets Status to 1.
        Call Subs.JS_sAuditLog(Me.MenuID, IIf(Status = 2, "Add", "Edit"), txtShiftID.Text, 0)
        Call LockEdit()
    End Sub
    ''' <summary>
    ''' Parameters are read from the controls, not from the bds row. Whatever the controls show at
    ''' the moment of the click is what gets stored. The same procedure and parameter set are used
    ''' for both add and edit.
    ''' </summary>
    Private Function Save() As Boolean
        Dim tmpReturn As Boolean = False
        Dim mComm As New SqlClient.SqlCommand
        Dim mConnect As New SqlClient.SqlConnection(AP_Code.CNN())
        Dim mTranx As SqlClient.SqlTransaction = Nothing
        Try
            mConnect.Open()
            mTranx = mConnect.BeginTransaction("A")
            With mComm
                .Connection = mConnect
                ' A CommandTimeout of 0 means ADO.NET waits for the command with no time limit.
                .CommandTimeout = 0
                .Transaction = mTranx
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HC_spShiftList_Save"
                .Parameters.AddWithValue("@ShiftID", txtShiftID.Text)
                .Parameters.AddWithValue("@ShiftName", txtShiftName.Text)
                .Parameters.AddWithValue("@Remarks", txtRemarks.Text)
                .Parameters.AddWithValue("@ShiftTypeID", cmbShiftTypeID.Text)
                .Parameters.AddWithValue("@ShiftHour", nudShiftHour.Value)
                .Parameters.AddWithValue("@HourBefOT", nudHourBefOT.Value)
                .Parameters.AddWithValue("@HourBefON", nudHourBefON.Value)
                .Parameters.AddWithValue("@RatioOH", nudRatioOH.Value)
                .Parameters.AddWithValue("@RatioOT", nudRatioOT.Value)
                .Parameters.AddWithValue("@RatioON", nudRatioON.Value)
                .Parameters.AddWithValue("@RatioONT", nudRatioONT.Value)
                .Parameters.AddWithValue("@RatioOW", nudRatioOW.Value)
                .Parameters.AddWithValue("@RatioPITOH", nudRatioPITOH.Value)
                .Parameters.AddWithValue("@RatioPITOT", nudRatioPITOT.Value)
                .Parameters.AddWithValue("@RatioPITON", nudRatioPITON.Value)
                .Parameters.AddWithValue("@RatioPITONT", nudRatioPITONT.Value)
                .Parameters.AddWithValue("@RatioPITOW", nudRatioPITOW.Value)
                .Parameters.AddWithValue("@Minute1", nudMinute1.Value)
                .Parameters.AddWithValue("@Minute2", nudMinute2.Value)
                .Parameters.AddWithValue("@Relax", nudRelax.Value)
                .Parameters.AddWithValue("@LateIn", nudLateIn.Value)
                .Parameters.AddWithValue("@EarlyOut", nudEarlyOut.Value)
                .Parameters.AddWithValue("@EarlyIn", nudEarlyIn.Value)
                .Parameters.AddWithValue("@LateOut", nudLateOut.Value)
                .Parameters.AddWithValue("@MaxOT", nudMaxOT.Value)
                .Parameters.AddWithValue("@Weekday1", nudWeekday1.Value)
                .Parameters.AddWithValue("@Weekday2", nudWeekday2.Value)
                .Parameters.AddWithValue("@SalaryOH", JS_fIsNull(cmbSalaryOH.SelectedValue, ""))
                .Parameters.AddWithValue("@SalaryOT", JS_fIsNull(cmbSalaryOT.SelectedValue, ""))
                .Parameters.AddWithValue("@SalaryON", JS_fIsNull(cmbSalaryON.SelectedValue, ""))
                .Parameters.AddWithValue("@SalaryOW", JS_fIsNull(cmbSalaryOW.SelectedValue, ""))
                .Parameters.AddWithValue("@IsNoneSalary", chkIsNoneSalary.Checked)
                .Parameters.AddWithValue("@IsAbsence", chkIsAbsence.Checked)
                .Parameters.AddWithValue("@IsBonusCalcTG", chkIsBonusCalcTG.Checked)
                .Parameters.AddWithValue("@IsInsurSalary", chkIsInsurSalary.Checked)
                .Parameters.AddWithValue("@IsShiftCalcSI", chkIsShiftCalcSI.Checked)
                .Parameters.AddWithValue("@IsSalaryAVG", chkIsSalaryAVG.Checked)
                .Parameters.AddWithValue("@IsSalaryBSC", chkIsSalaryBSC.Checked)
                .Parameters.AddWithValue("@IsLocked", chkIsLocked.Checked)
                ' JS_UserID is sent as the creator on every call, whether the row is new or
                ' edited.
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .ExecuteNonQuery()
            End With
            mTranx.Commit()
            ' EndEdit commits the bound edits into _dt only after the database commit has
            ' succeeded. On failure the row stays in its pending edit state.
            bds.EndEdit()
            tmpReturn = True
        Catch ex As Exception
            ' mTranx is still Nothing if Open or BeginTransaction threw. The nested Try keeps a
            ' failed rollback from hiding the original error shown on the next line.
            Try : mTranx.Rollback() : Catch ex2 As Exception : End Try
            Call Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The Finally block closes and disposes the connection and command whether the save
            ' succeeds or fails.
            mConnect.Close() : mConnect.Dispose() : mComm.Dispose()
        End Try
        Return tmpReturn
    End Function
#End Region

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo reruns the grid's Find, the same call Me_Load uses to fill the list.
        dgvList.Find()
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The list is enabled only while the form's CloseButton property is true, which ties list
        ' navigation to that state.
        dgvList.Enabled = Me.CloseButton
        ' Only Status 3 disables the ID box here, so the key passed to Save when editing stays the
        ' one that was loaded.
        If Status = 3 Then txtShiftID.Enabled = False
    End Sub
    Private Sub dgvList_DataSourceChanged(sender As Object, e As EventArgs) Handles dgvList.DataSourceChanged
        Call LockEdit()
    End Sub
    ''' <summary>
    ''' The report gets the same SQLResult the list was loaded from, together with this menu's ID
    ''' and its CanPrt value.
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim mMenuRun As New JS_MenuRun()
        With mMenuRun
            .ReportID = Me.MenuID
            .ModuleID = "HC"
            .SQL = dgvList.SQLResult
            .CanPrt = CanPrt
        End With
        MenuFR.JS_MenuFR(mMenuRun)
    End Sub
    Private Sub dgvList_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs) Handles dgvList.RowPrePaint
        ' The grid must contain an IsLocked column, or this lookup throws. Locked rows are shaded
        ' gray.
        If Funs.JS_fC01(dgvList("IsLocked", e.RowIndex).Value) = 1 Then
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGray
        Else
            ' Row styles persist between paints, so an unlocked row is reset to Color.Empty.
            ' Otherwise it would keep an earlier gray.
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Empty
        End If
    End Sub
    ''' <summary>
    ''' A shift that carries no salary has no salary ratios.
    ''' </summary>
    Private Sub chkIsNoneSalary_Click(sender As Object, e As EventArgs) Handles chkIsNoneSalary.Click
        ' Checked already holds its new value when Click is raised. Unchecking the box returns
        ' here and leaves the ratios as they are.
        If Not chkIsNoneSalary.Checked Then Return
        ' Only the five non-PIT ratios are zeroed. The PIT ratios keep their values.
        For Each _Nud As JS_NumericUpDown In New JS_NumericUpDown() {nudRatioOH, nudRatioOT, nudRatioON, nudRatioONT, nudRatioOW}
            _Nud.Value = 0
        Next
    End Sub
    Private Sub cmbSalaryOH_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSalaryOH.SelectedIndexChanged
        ' The label shows column 1 of the selected combo item. The event also fires when a bds
        ' position change moves the bound SelectedValue, so the label follows the current row.
        lblSalaryOH.Text = cmbSalaryOH.ColValue(1)
    End Sub
    Private Sub cmbSalaryOT_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSalaryOT.SelectedIndexChanged
        lblSalaryOT.Text = cmbSalaryOT.ColValue(1)
    End Sub
    Private Sub cmbSalaryON_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSalaryON.SelectedIndexChanged
        lblSalaryON.Text = cmbSalaryON.ColValue(1)
    End Sub
    Private Sub cmbSalaryOW_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSalaryOW.SelectedIndexChanged
        lblSalaryOW.Text = cmbSalaryOW.ColValue(1)
    End Sub
End Class
