' Keeps the user and group list, with a read-only search grid above edit boxes. Each search
' reloads _dt from the query the grid builds and rebinds bds, which feeds the grid, the action bar
' and the boxes. LockEdit then sets the bar to browse or empty. Add appends a blank row and goes
' to it (status 2), and Edit sets status 3. Save runs BefSave, calls the save procedure, then
' stores any typed password. On load the branch and department lists are filled, the grid is set
' up and searched, and the boxes are bound last.
Imports Cyvotor.Libs

''' <summary>
''' Users and user groups (AP_tblUserList). A new password is stored through Subs.JS_sUserPassSave, the
''' same call the password dialog makes. Saved by AP_spUserList_Save, removed by AP_spUserList_Del.
''' </summary>
Public Class AP_frmUserList
    ''' <summary>
    ''' Holds the rows of the last search. Add appends to it, and every search replaces it.
    ''' </summary>
    Private _dt As New DataTable
    ''' <summary>
    ''' The grid, the action bar's navigation and the edit boxes all share this source, so moving
    ''' its position changes which user the boxes show.
    ''' </summary>
    Private WithEvents bds As New BindingSource

    Private Sub Grid()
        Dim dgcMenu As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()

            .SQLSelect = "SELECT * FROM AP_tblUserList"
            ' Groups come before users, because IsGroup descending puts true first. Within each
            ' kind the rows are ordered by UserID.
            .SQLOrder = "IsGroup DESC, UserID"
        End With
    End Sub
    ''' <summary>
    ''' Each box follows the current row of bds. The password box is not bound, so it never shows a
    ''' stored value.
    ''' </summary>
    Private Sub Bind()
        txtUserID.DataBindings.Add(New Binding("Text", bds, "UserID", True))
        txtUserName.DataBindings.Add(New Binding("Text", bds, "UserName", True))
        chkIsGroup.DataBindings.Add(New Binding("Checked", bds, "IsGroup", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbDepartmentID.DataBindings.Add(New Binding("Text", bds, "DepartmentID", True))
        txtEmailAddress.DataBindings.Add(New Binding("Text", bds, "EmailAddress", True))
        chkIsAdmin.DataBindings.Add(New Binding("Checked", bds, "IsAdmin", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", bds, "IsLocked", True))
        chkIsERP.DataBindings.Add(New Binding("Checked", bds, "IsERP", True))
        chkIsHRM.DataBindings.Add(New Binding("Checked", bds, "IsHRM", True))
        chkIsSME.DataBindings.Add(New Binding("Checked", bds, "IsSME", True))
    End Sub
    ''' <summary>
    ''' Status 1 when the search found at least one row, 0 when it found none.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ComboAP.JS_sAPBranchList(cmbBranchID)
        ComboAP.JS_sAPDepartmentList(cmbDepartmentID)
        Grid()
        dgvList.Find()
        Bind()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        _dt = Data.JS_fReturnDataTable(dgvList.SQLResult, False)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        ' Clearing the source first forces the grid to rebind to the new table.
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dt.Rows.Add()
        ' The blank row is added to the table, and JS_fViewIndex looks up its index in the view,
        ' so the position does not rely on the new table row being last in the view.
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        ' A new user starts unlocked. Save sends chkIsLocked.Checked, so this is the stored value
        ' unless it is changed.
        chkIsLocked.Checked = False
        txtUserID.Focus()
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' Position and ID are read first because RemoveAt moves the binding.
        Dim iRow As Integer = bds.Position
        Dim sDeletedID As String = txtUserID.Text
        ' The row leaves bds only when the procedure reports success, so a failed delete leaves
        ' the list unchanged.
        If Data.JS_fExecuteNonQuery("AP_spUserList_Del", New String() {"@UserID"}, New Object() {sDeletedID}, True) Then
            bds.RemoveAt(iRow)
            LockEdit()
            Subs.JS_sAuditLog(MenuID, "Delete", sDeletedID, 0)
        End If
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
    End Sub
    Private Function BefSave() As Boolean
        AP_Err.Clear()
        ' If either check reports a problem the save stops. OrElse skips the second check once the
        ' first one fails.
        If Funs.JS_fErrorPro(txtUserID, Status, "") OrElse _
           Funs.JS_fErrorPro(txtUserName, Status, "") Then Return False
        ' The duplicate check runs only when adding; when editing the code box is disabled.
        If Status = 2 Then
            If Data.JS_fExistID(txtUserID.Text, "AP_tblUserList", "UserID") Then
                AP_Err.SetError(txtUserID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
                txtUserID.Focus()
                Return False
            End If
        End If
        Return ControlRequire()
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        ' Names and values are matched by position, so a parameter added to one array must go into
        ' the other at the same index.
        Dim _Name As String() = {"@UserID", "@UserName", "@IsGroup", "@BranchID", _
                                 "@DepartmentID", "@EmailAddress", "@IsAdmin", "@IsLocked", _
                                 "@IsERP", "@IsHRM", "@IsSME", "@CreatorID"}
        Dim _Value As Object() = {txtUserID.Text, txtUserName.Text, chkIsGroup.Checked, cmbBranchID.Text, _
                                  cmbDepartmentID.Text, txtEmailAddress.Text, chkIsAdmin.Checked, chkIsLocked.Checked, _
                                  chkIsERP.Checked, chkIsHRM.Checked, chkIsSME.Checked, Common.JS_UserID}
        If Data.JS_fExecuteNonQuery("AP_spUserList_Save", _Name, _Value, True) Then
            ' The bound edits are committed to _dt only after the database accepts them.
            bds.EndEdit()
            ' A typed password is stored with the same call the password dialog makes.
            If txtUserPass.Text <> "" Then Subs.JS_sUserPassSave(txtUserID.Text, txtUserPass.Text)
            ' Cleared so the same password is not stored again on the next save.
            txtUserPass.Text = ""
            ' Logged before LockEdit resets the status, so the entry tells Add from Edit.
            Subs.JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), txtUserID.Text, 0)
            LockEdit()
        End If
    End Sub
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        dgvList.Find()
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        dgvList.Enabled = Me.CloseButton
        If Me.Status = 3 Then txtUserID.Enabled = False
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim objMenu As New JS_MenuRun
        With objMenu
            .ReportID = MenuID
            .ModuleID = "AP"
            ' The report lists the rows the grid found.
            .SQL = dgvList.SQLResult
            .CanPrt = CanPrt
        End With
        FR.MenuFR.JS_MenuFR(objMenu)
    End Sub
End Class
