' Handles the allowance list form's action-bar and button events: adding, copying, editing,
' deleting and saving allowance rows, approving or releasing them, and opening the detail dialogs.
' A new or copied row is added to the in-memory table _dt and selected through the binding source
' bds. BefSave then checks the controls, and Save sends their values to a stored procedure inside
' a transaction. Status 2 marks adding and 3 editing; StatusChanged and nudiApp_ValueChanged use
' that status, the rights flags and the approval level in nudiApp to decide which buttons are
' enabled. Each server change is followed by an audit log entry or a list reload.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports System.Data.SqlClient

Partial Public Class HR_frmAllowanceList
    Inherits JS_Form

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' Adds an empty row and moves bds onto it, so the bound controls edit that row; the lines
        ' below then put default values into them.
        _dt.Rows.Add()
        ' JS_fViewIndex finds where the new row sits in the view, because a sorted or filtered
        ' view may not show it last.
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2

        chkIsLocked.Checked = False

        chkIsSalaryAVG.Checked = False

        chkIsDate1.Checked = False
        chkIsDate2.Checked = False
        chkIsNoPrint.Checked = False

        cmbPrintID.Text = "PC"
        cmbAllowanceValueID.Text = "V01"
        cmbAllowanceShift.Text = "V09"
        nudiDec.Value = 3

        ' The approval level and the approved checkbox are set together to match the rule in
        ' nudiApp_ValueChanged: if _Trans.IsApp is True the level is 1 and the box is cleared; if
        ' False the level is 2 and the box is checked.
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        chkIsApp.Checked = Not _Trans.IsApp

        txtAllowanceID.Focus()
    End Sub

    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Dim Row As DataRow
        Dim i As Integer

        Select Case Sender.Tag
            Case "Copy"
                ' Copying needs a current row, and a row already marked Deleted can't be read as a
                ' source.
                If _dt.Rows.Count <= 0 Then Exit Sub
                If CType(bds.Current, DataRowView).Row.RowState = DataRowState.Deleted Then Exit Sub

                Row = _dt.NewRow
                ' Every column is copied by index, including AllowanceID, so an unchanged ID fails
                ' the duplicate check in BefSave when the copy is saved.
                For i = 0 To _dt.Columns.Count - 1
                    Row.Item(i) = CType(bds.Current, DataRowView).Row.Item(i)
                Next
                _dt.Rows.Add(Row)

                bds.Position = Libs.JS_fViewIndex(bds, Row)

                JS_ActionBar1.Status = 2
                ' The copy starts unlocked and gets the default approval level, not the ones of
                ' its source row.
                chkIsLocked.Checked = False

                nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
                chkIsApp.Checked = Not _Trans.IsApp
                txtAllowanceID.Focus()
        End Select
    End Sub

    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        ' Runs before the delete confirmation so the entry controls are read-only while the user
        ' decides.
        LockEntry()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim _Index As Integer
        ' The ID is kept before the row is removed so the audit log still gets it after the
        ' binding moves.
        Dim _ID As String = txtAllowanceID.Text

        _Index = bds.Position
        If JS_fExecuteNonQuery("HR_spAllowanceList_Del", New String() {"@AllowanceID"}, _
            New Object() {txtAllowanceID.Text}, True) Then
            ' The local row is removed only after the stored procedure succeeds; AcceptChanges
            ' then drops it from _dt so it isn't left in the Deleted state.
            bds.RemoveAt(_Index)
            _dt.AcceptChanges()

            LockEdit()
            ' Chooses the row to show after the delete. With 5 rows and index 4 deleted, Count
            ' becomes 4, so the position moves back to 3. For an inner index, the same position
            ' now shows the next row. At index 0 the position is left as bds set it.
            If _Index = bds.Count Then
                bds.Position = _Index - 1
            ElseIf _Index > 0 Then
                bds.Position = _Index
            End If

            JS_sAuditLog(MenuID, "Delete", _ID, 0)
        End If
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Dim _HasRight As Boolean

        LockEntry()
        ' EditEnable on the action bar decides whether editing may go on; without it the form
        ' stays in its current status.
        _HasRight = JS_ActionBar1.EditEnable
        If Not _HasRight Then Exit Sub

        JS_ActionBar1.Status = 3

        txtAllowanceName.Focus()
    End Sub

    Private Function BefSave() As Boolean
        ' Uses Or rather than OrElse, so every control is checked even after the first failure;
        ' any single failure stops the save.
        If JS_fErrorPro(txtAllowanceID, Status, "") _
           Or JS_fErrorPro(txtAllowanceName, Status, "") _
           Or JS_fErrorPro(cmbBranchID, Status, "") _
           Or JS_fErrorPro(cmbAllowanceTypeID, Status, "") _
           Or JS_fErrorPro(cmbPrintID, Status, "") _
           Or JS_fErrorPro(cmbAllowanceValueID, Status, "") _
           Or JS_fErrorPro(cmbAllowanceShift, Status, "") _
           Or JS_fErrorPro(cmbApplyID, Status, "") Then
            Return False
        End If

        ' The duplicate-ID check runs only in status 2 (adding or copying). When editing, the ID
        ' box is disabled and the row already exists.
        If Status = 2 AndAlso JS_fExistID(txtAllowanceID.Text, "HR_tblAllowanceList", "AllowanceID") Then
            AP_Err.SetError(txtAllowanceID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
            txtAllowanceID.Focus()
            Return False
        End If

        Return True
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        'Kiem tra loi 
        If Not BefSave() Then Exit Sub

        ' Makes HI and JL equal to SI in the values sent, whatever way the boxes were set.
        chkIsHI.Checked = chkIsSI.Checked
        chkIsJL.Checked = chkIsSI.Checked
        If Save() Then
            ' Status is read after a successful save to decide whether the audit entry says Add or
            ' Edit.
            JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), txtAllowanceID.Text, 0)
            LockEdit()
        End If
    End Sub

    ''' <summary>
    ''' Returns True only after the stored procedure ran and the transaction committed. Any
    ''' exception rolls back, shows the message and returns the default False.
    ''' </summary>
    Private Function Save() As Boolean
        Dim mn As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN())
        Dim tran As SqlTransaction

        Save = False

        Try
            cnn.Open()
            tran = cnn.BeginTransaction("A")


            With mn
                .Connection = cnn
                ' A timeout of 0 lets the command wait with no limit.
                .CommandTimeout = 0
                .Transaction = tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                ' One stored procedure receives every field; the server decides whether to insert
                ' or update.
                .CommandText = "HR_spAllowanceList_Save"

                .Parameters.AddWithValue("@AllowanceID", txtAllowanceID.Text)
                .Parameters.AddWithValue("@AllowanceName", txtAllowanceName.Text)

                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@AllowanceTypeID", cmbAllowanceTypeID.Text)

                .Parameters.AddWithValue("@PrintID", cmbPrintID.Text)
                .Parameters.AddWithValue("@ApplyID", cmbApplyID.Text)
                .Parameters.AddWithValue("@AllowanceShift", cmbAllowanceShift.Text)
                .Parameters.AddWithValue("@AllowanceValueID", cmbAllowanceValueID.Text)

                .Parameters.AddWithValue("@IsSI", chkIsSI.Checked)
                .Parameters.AddWithValue("@IsHI", chkIsHI.Checked)
                .Parameters.AddWithValue("@IsJL", chkIsJL.Checked)
                .Parameters.AddWithValue("@IsPIT", chkIsPIT.Checked)
                .Parameters.AddWithValue("@IsNoPrint", chkIsNoPrint.Checked)
                .Parameters.AddWithValue("@IsSalaryAVG", chkIsSalaryAVG.Checked)

                .Parameters.AddWithValue("@IsDate1", chkIsDate1.Checked)
                .Parameters.AddWithValue("@IsDate2", chkIsDate2.Checked)

                ' The number of decimals is passed as the NumericUpDown's Decimal value.
                .Parameters.AddWithValue("@iDec", nudiDec.Value)

                .Parameters.AddWithValue("@SalaryAcctID", cmbSalaryAcctID.Text)
                .Parameters.AddWithValue("@CostAcctID", cmbCostAcctID.Text)
                .Parameters.AddWithValue("@JobID", cmbJobID.Text)
                .Parameters.AddWithValue("@CostID", cmbCostID.Text)

                .Parameters.AddWithValue("@ACode1ID", cmbACode1ID.Text)
                .Parameters.AddWithValue("@ACode2ID", cmbACode2ID.Text)
                .Parameters.AddWithValue("@ACode3ID", cmbACode3ID.Text)
                .Parameters.AddWithValue("@ACode4ID", cmbACode4ID.Text)
                .Parameters.AddWithValue("@ACode5ID", cmbACode5ID.Text)

                .Parameters.AddWithValue("@IsLocked", chkIsLocked.Checked)
                ' JS_UserID is recorded as the creator of the row.
                .Parameters.AddWithValue("@CreatorID", JS_UserID)

                .ExecuteNonQuery()
            End With

            tran.Commit()
            ' The pending edit on the bound row is committed only after the database commit, so a
            ' failed save leaves the grid row still in edit.
            bds.EndEdit()

            Save = True
        Catch ex As Exception
            Try
                ' If the rollback itself fails, that error is ignored so the original exception's
                ' message is the one shown.
                tran.Rollback()
            Catch ex2 As Exception
            End Try

            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are released on both paths.
            cnn.Close()
            cnn.Dispose()
            mn.Dispose()
        End Try
    End Function

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo re-runs the list search, the same call used to refresh after approve and release.
        dgvList.Find()
    End Sub


    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' While an add or edit is open, the grid and the approval buttons follow CloseButton.
        dgvList.Enabled = CloseButton

        If Status = 3 Then
            ' The key can't be changed in edit mode; renaming goes through btnID instead.
            txtAllowanceID.Enabled = False
        End If

        ' The shift/fixed button and the ID-change button work only in status 1, and ID change
        ' also needs CanEdit.
        btnShift.Enabled = IIf(Status = 1, True, False)
        btnID.Enabled = IIf(Status = 1, CanEdit, False)

        btnApp.Enabled = CloseButton
        ' Approve needs the right and an entry not yet approved; release needs the right and an
        ' approved entry.
        btnAP.Enabled = CloseButton AndAlso CanAP AndAlso Not chkIsApp.Checked
        btnRL.Enabled = CloseButton AndAlso CanRL AndAlso chkIsApp.Checked

        ' The apply button needs a selected apply code other than T01, and status 1.
        If cmbApplyID.SelectedIndex < 0 Then
            btniApply.Enabled = False
        Else
            btniApply.Enabled = Status = 1 AndAlso Not cmbApplyID.Text.Equals("T01")
        End If
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim MenuRun As New JS_MenuRun
        With MenuRun
            .ReportID = MenuID
            .ModuleID = "HR"
            ' The report is given the whole allowance table, not just the current row.
            .SQL = "SELECT * FROM dbo.HR_tblAllowanceList"
            .CanPrt = CanPrt
        End With
        JS_MenuFR(MenuRun)
    End Sub

    Private Sub cmbAllowanceTypeID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAllowanceTypeID.SelectedIndexChanged
        ' Column 1 of the selected combo row fills the name box next to the code; the three
        ' handlers below do the same for their combos.
        txtAllowanceTypeName.Text = cmbAllowanceTypeID.ColValue(1)
    End Sub

    Private Sub cmbApplyID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbApplyID.SelectedIndexChanged
        txtApplyName.Text = cmbApplyID.ColValue(1)
    End Sub

    Private Sub cmbAllowanceValueID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAllowanceValueID.SelectedIndexChanged
        txtAllowanceValueName.Text = cmbAllowanceValueID.ColValue(1)
    End Sub

    Private Sub cmbAllowanceShift_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAllowanceShift.SelectedIndexChanged
        txtAllowanceShift.Text = cmbAllowanceShift.ColValue(1)
    End Sub
    Private Sub txtAllowanceID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAllowanceID.TextChanged
        ' Repeats the apply-button rule from StatusChanged, since the bound row can change without
        ' a status change.
        If cmbApplyID.SelectedIndex < 0 Then
            btniApply.Enabled = False
        Else
            btniApply.Enabled = Status = 1 AndAlso Not cmbApplyID.Text.Equals("T01")
        End If
    End Sub

    Private Sub chkIsSI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIsSI.CheckedChanged
        ' SI drives HI and JL, so the two follow it each time it is ticked or cleared.
        chkIsHI.Checked = chkIsSI.Checked
        chkIsJL.Checked = chkIsSI.Checked
    End Sub

    Private Sub btniApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btniApply.Click
        ' T02 and T04 open the per-employee dialog with the date flags; T03 opens the per-job
        ' dialog; any other code opens nothing.
        If (New String() {"T02", "T04"}).Contains(cmbApplyID.Text) Then
            With New HR_frmAllowanceEmp
                .BranchID = cmbBranchID.Text
                .AllowanceID = txtAllowanceID.Text
                .AllowanceName = txtAllowanceName.Text

                .MenuAllow = MenuAllow

                .IsDate1 = chkIsDate1.Checked
                .IsDate2 = chkIsDate2.Checked
                .ShowDialog(AP_MainForm)
            End With
        ElseIf cmbApplyID.Text.Equals("T03") Then
            With New HR_frmAllowanceJob
                .AllowanceID = txtAllowanceID.Text
                .AllowanceName = txtAllowanceName.Text

                .MenuAllow = MenuAllow
                .ShowDialog(AP_MainForm)
            End With
        End If
    End Sub

    Private Sub btnShift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShift.Click
        ' Types A01 and A09 open the fixed-amount dialog; every other type opens the shift dialog.
        Select Case cmbAllowanceTypeID.Text
            Case "A01", "A09"
                With New HR_frmAllowanceFixed
                    .AllowanceID = txtAllowanceID.Text
                    .AllowanceName = txtAllowanceName.Text

                    .AllowanceTypeID = cmbAllowanceTypeID.Text
                    .AllowanceTypeName = txtAllowanceTypeName.Text

                    .MenuAllow = MenuAllow
                    .ShowDialog(AP_MainForm)
                End With
            Case Else
                With New HR_frmAllowanceShift
                    .AllowanceID = txtAllowanceID.Text
                    .AllowanceName = txtAllowanceName.Text

                    .AllowanceTypeID = cmbAllowanceTypeID.Text
                    .AllowanceTypeName = txtAllowanceTypeName.Text

                    .MenuAllow = MenuAllow
                    .ShowDialog(AP_MainForm)
                End With
        End Select
    End Sub

    Private Sub btnID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnID.Click
        With New ALL.JS_frmCFIDChange
            .MenuAllow = MenuAllow
            .TransID = "AllowanceID"
            .CFName = Me.Text
            ' ID1 and ID2 both start as the current ID. On OK the dialog's ID2 is written back
            ' into the ID box.
            .ID1 = txtAllowanceID.Text
            .ID2 = txtAllowanceID.Text
            .MaxLen = CByte(txtAllowanceID.MaxLength)
            If .ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                txtAllowanceID.Text = .ID2
            End If
        End With
    End Sub

    Private Sub nudiApp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiApp.ValueChanged
        ' A level of 2 or more counts as approved; for example, 1 clears the box and 2 checks it.
        chkIsApp.Checked = IIf(nudiApp.Value >= 2, True, False)
        If chkIsApp.Checked Then btnAP.Enabled = False
        If Not chkIsApp.Checked Then btnRL.Enabled = False
        ' These two lines settle the button states from status, rights and approval.
        btnAP.Enabled = Status = 1 AndAlso CanAP AndAlso Not chkIsApp.Checked
        btnRL.Enabled = Status = 1 AndAlso CanRL AndAlso chkIsApp.Checked
    End Sub

    Private Sub btnAP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAP.Click
        ' Approval sets iApp to 2 on the server. The local controls are then set to match, and the
        ' list is reloaded.
        Dim SQL As String = "UPDATE HR_tblAllowanceList " & _
        "SET iApp=2 WHERE (AllowanceID=@AllowanceID)"

        If JS_fExecuteNonQuery(SQL, New String() {"@AllowanceID"}, New Object() {txtAllowanceID.Text}, False) Then
            nudiApp.Value = 2
            chkIsApp.Checked = True
            dgvList.Find()
        End If
    End Sub

    Private Sub btnRL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRL.Click
        ' Release puts iApp back to 1, the unapproved level, and mirrors this locally before
        ' reloading.
        Dim SQL As String = "UPDATE HR_tblAllowanceList " & _
        "SET iApp=1 WHERE (AllowanceID=@AllowanceID)"

        If JS_fExecuteNonQuery(SQL, New String() {"@AllowanceID"}, New Object() {txtAllowanceID.Text}, False) Then
            nudiApp.Value = 1
            chkIsApp.Checked = False
            dgvList.Find()
        End If
    End Sub
End Class
