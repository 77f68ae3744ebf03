#Region " JS_frmGridSave "
''' <summary>
''' Form tùy chọn ẩn hiện cột
''' </summary>
Public Class JS_frmGridSave
    Inherits JS_Form
#Region " Thuộc tính "
    ''' <summary>
    ''' Set by the caller before the form loads, because DataLoad hands it to _GridSave and btnCopy
    ''' reads its Tag as the grid identifier.
    ''' </summary>
    Public Property Grid() As JS_Grid
#End Region
#Region " Khai báo "
    ''' <summary>
    ''' Holds the column settings for the current grid and selected user; DataLoad refills it and
    ''' binds its DataList to dgvList.
    ''' </summary>
    Private _GridSave As New JS_clsGridSave
#End Region
#Region " Hàm Tạo "
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region
#Region " Hàm "
    ''' <summary>
    ''' Configures dgvList before DataLoad binds data; with AutoGenerateColumns off, only the
    ''' columns defined on the form are shown.
    ''' </summary>
    Private Sub GridLoad()
        dgvList.Dock = DockStyle.Fill
        Dim FromGrid As New JS_GridCol("GRID", dgvList)
        With dgvList
            .AutoColumnsName = True
            .AutoGenerateColumns = False
            .ReadOnly = False
            ' The three permission columns are editable and visible only for an administrator, so
            ' other users can change only the remaining settings.
            .Columns.Item("IsAllowView").ReadOnly = Not Common.JS_IsAdmin
            .Columns.Item("IsAllowEdit").ReadOnly = Not Common.JS_IsAdmin
            .Columns.Item("IsReadOnly").ReadOnly = Not Common.JS_IsAdmin
            '------------------------------------------------------------
            .Columns.Item("IsAllowView").Visible = Common.JS_IsAdmin
            .Columns.Item("IsAllowEdit").Visible = Common.JS_IsAdmin
            .Columns.Item("IsReadOnly").Visible = Common.JS_IsAdmin


        End With
    End Sub

    ''' <summary>
    ''' The user list is filled and the current user selected before GridLoad and DataLoad run, so
    ''' the first load uses that user.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.CanEdit = True
        '----------------------------------------------
        ComboAP.JS_sAPUserList(cmbUserID, "(IsGroup=0)", True)
        cmbUserID.Text = Common.JS_UserID
        '----------------------------------------------
        Me.CanEdit = True
        ' Only an administrator may delete saved settings.
        Me.CanDel = Common.JS_IsAdmin
        '----------------------------------------------
        Call GridLoad()
        Call DataLoad()
    End Sub
    '-------------------------------------------------------------------------------------
    Private Sub DataLoad()
        ' Grid and UserID are pushed in again on every call, so each reload reflects the user
        ' currently chosen in cmbUserID.
        _GridSave.Grid = Grid
        _GridSave.UserID = cmbUserID.Text
        _GridSave.DataLoad()
        '-------------------------------------------------------------
        dgvList.DataSource = _GridSave.DataList
        '-------------------------------------------------------------
        Status = JS_eStatus.View
        ' The form and the action bar are both returned to View, leaving edit mode after every
        ' load, save or undo.
        JS_ActionBar1.Status = JS_eStatus.View
    End Sub
#End Region
#Region " Sự kiện "
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' A successful delete closes the dialog with Cancel rather than OK.
        If _GridSave.DataDel Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub
    '------------------------------------------------------------------------------------
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Status = JS_eStatus.Edit
    End Sub
    '------------------------------------------------------------------------------------
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' Pushes any pending cell edit into the bound list so DataSave sees the value in the cell
        ' still being edited.
        dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        If _GridSave.DataSave Then
            Call DataLoad()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
    '------------------------------------------------------------------------------------
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The rows mirror the grid's columns, so users cannot add or remove them.
        dgvList.AllowUserToAddRows = False
        dgvList.AllowUserToDeleteRows = False
        '---------------------------------------------------------------
        cmbUserID.Enabled = CloseButton
        btnCopy.Enabled = CloseButton AndAlso Common.JS_IsAdmin
    End Sub
    '-------------------------------------------------------------------------------------
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo discards unsaved edits by reloading the stored settings.
        Call DataLoad()
    End Sub
#End Region

    Private Sub cmbUserID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUserID.SelectedIndexChanged
        ' Shows the UserName of the chosen row, then loads that user's settings.
        txtUserName.Text = cmbUserID("UserName")
        Call DataLoad()
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        ' Repeats the administrator check made when enabling btnCopy.
        If Common.JS_IsAdmin = False Then Return
        ' ---------------------
        Using f As New JS_frmGridSaveCopy
            With f
                ' The Using block disposes the copy dialog after ShowDialog returns.
                .GridID = CStr(Grid.Tag)
                .UserID1 = cmbUserID.Text
                .UserName = CStr(txtUserName.Text)
                .ShowDialog()
            End With
        End Using
    End Sub
End Class
#End Region
