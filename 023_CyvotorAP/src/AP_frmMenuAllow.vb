Imports System.Data.SqlClient
Imports Cyvotor.Libs

''' <summary>
''' Menu rights of a user or group: pick the user on the left and the module above, tick what each
''' menu allows (IsRun ... IsUL, iPri). AP_spMenuAllow_Load lists the module's menus with the rights
''' held and AP_spMenuAllow_Save writes each row back; the copy button hands the user to
''' AP_frmMenuAllowCopy. Administrators are not listed, as they hold every right.
''' </summary>
Public Class AP_frmMenuAllow
    ''' <summary>
    ''' Rights rows for the selected user and module. The table is replaced on every load and sent
    ''' whole to the save procedure.
    ''' </summary>
    Private _dt As New DataTable

    ''' <summary>
    ''' The user grid takes its column layout from MenuID plus "U", kept apart from the rights
    ''' grid's layout.
    ''' </summary>
    Private Sub GridU()
        Dim Grid As New JS_GridCol(MenuID & "U", dgvUser)
        With dgvUser
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With
    End Sub
    ''' <summary>
    ''' The rights grid is editable so the rights can be ticked, but rows cannot be added or
    ''' removed.
    ''' </summary>
    Private Sub Grid()
        Dim Grid As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = False
        End With
    End Sub
    ''' <summary>
    ''' Returns empty when no user row is current, and also when its UserID is null. DataLoad and
    ''' btnCopy treat an empty value as no user.
    ''' </summary>
    Private ReadOnly Property UserID() As String
        Get
            If dgvUser.CurrentRow Is Nothing Then Return ""
            Return Funs.JS_fIsNull(dgvUser.Item("UserID", dgvUser.CurrentRow.Index).Value, "")
        End Get
    End Property
    Private Sub DataLoad()
        _dt = Data.JS_fReturnDataTable("AP_spMenuAllow_Load", New String() {"@UserID", "@ModuleID", "@iApp", "@LangID"}, _
                                       New Object() {UserID, cmbModuleID.Text, Common.AP_Application, Common.JS_Lang}, True)
        dgvList.DataSource = _dt
        ' Editing is offered only when a user is selected and the module has menus; for example,
        ' no current user gives 0 even if rows come back.
        JS_ActionBar1.Status = IIf(UserID <> "" AndAlso _dt.Rows.Count > 0, 1, 0)
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        GridU()
        Grid()
        ' Groups are listed first (IsGroup DESC), then users by UserID.
        dgvUser.DataSource = Data.JS_fReturnDataTable("SELECT UserID, UserName, IsGroup FROM AP_tblUserList WHERE (IsAdmin=0) ORDER BY IsGroup DESC, UserID", False)
        ComboAP.JS_sAPModuleList(cmbModuleID)
        DataLoad()
    End Sub
    Private Sub dgvUser_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvUser.CurrentCellChanged
        ' Reloads only below Status 2, so a selection change never discards ticks made while
        ' adding or editing.
        If Me.Status < 2 Then DataLoad()
    End Sub
    Private Sub cmbModuleID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbModuleID.SelectedIndexChanged
        ' Shows the module name from column 1 of the selected combo row.
        txtModuleName.Text = cmbModuleID.ColValue(1)
        If Me.Status < 2 Then DataLoad()
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
    End Sub
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Save() Then
            ' The log entry carries the user whose rights were saved.
            Subs.JS_sAuditLog(MenuID, "Edit", UserID, 0)
            DataLoad()
        End If
    End Sub
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        DataLoad()
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The user and module stay fixed while their rights are being edited.
        dgvUser.Enabled = Me.CloseButton
        cmbModuleID.Enabled = Me.CloseButton
        btnCopy.Enabled = Me.CloseButton
        dgvList.AllowUserToAddRows = False
        dgvList.AllowUserToDeleteRows = False
    End Sub
    Private Function Save() As Boolean
        ' Commits the cell still being edited, so its tick reaches _dt before the rows are sent.
        dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Dim _Command As New SqlCommand()
        With _Command
            .CommandText = "AP_spMenuAllow_Save"
            ' UserID is one fixed value for every row, while the other parameters are mapped by
            ' name to each row's columns.
            .Parameters.AddWithValue("@UserID", UserID)
            .Parameters.Add("@MenuID", SqlDbType.NVarChar, 20, "MenuID")
            ' Adds one bit parameter per right; each name serves as the column, and with "@" in
            ' front as the parameter.
            For Each _Col As String In New String() {"IsRun", "IsAdd", "IsEdit", "IsDel", "IsPrt", "IsAP", "IsRL", "IsCL", "IsOP", "IsLK", "IsUL"}
                .Parameters.Add("@" & _Col, SqlDbType.Bit, 1, _Col)
            Next
            .Parameters.Add("@iPri", SqlDbType.TinyInt, 1, "iPri")
        End With
        ' Sends the rows of _dt through the command and returns its success.
        Return Data.JS_fExecuteDataTable(_dt, _Command)
    End Function
    Private Sub btnCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        ' With no user selected there is nothing to copy.
        If UserID = "" Then Exit Sub
        Dim frm As New AP_frmMenuAllowCopy
        With frm
            .MenuAllow = MenuAllow
            .UserID = UserID
            .UserName = Funs.JS_fIsNull(dgvUser.Item("UserName", dgvUser.CurrentRow.Index).Value, "")
            ' Logged only when the copy form closes with OK.
            If .ShowDialog(Me) = DialogResult.OK Then Subs.JS_sAuditLog(MenuID, "Copy", UserID, 0)
        End With
    End Sub
End Class
