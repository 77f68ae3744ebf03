' A password-protected form for maintaining a list of SQL connection settings. The rows come from
' _CE.DataLoad into a DataTable, and one BindingSource feeds both the read-only grid and the
' detail text boxes, so moving through the grid fills the editors. On load, Grid, List and Bind
' must run in that order: Bind needs the loaded table's columns, and calling it twice would add
' duplicate bindings. The action bar's Status drives the flow: List sets 0 or 1, Add sets 2 and
' Edit sets 3, and saving or undoing reloads through List.
Imports Cyvotor.Libs
Public Class Config
    Private _CE As New JS_CECN
    Private _dt As New DataTable
    Private WithEvents bds As New BindingSource
#Region "Grid"
    Private Sub Grid()
        ' AutoGenerateColumns is off, so only these four columns show, and each DataPropertyName
        ' must match a column name returned by DataLoad.
        Dim _WelvotroIP As New DataGridViewTextBoxColumn
        With _WelvotroIP
            .HeaderText = "Máy Chủ WelvoTro"
            .DataPropertyName = "WelvoTroIP"
            .Width = 150
        End With
        Dim _SQLServer As New DataGridViewTextBoxColumn
        With _SQLServer
            .HeaderText = "Máy Chủ SQL"
            .DataPropertyName = "SQLServer"
            .Width = 150
        End With
        Dim _SQLData As New DataGridViewTextBoxColumn
        With _SQLData
            .HeaderText = "Tên Dữ Liệu"
            .DataPropertyName = "SQLData"
            .Width = 120
        End With
        Dim _AutoOk As New DataGridViewCheckBoxColumn
        With _AutoOk
            .HeaderText = "M.Định"
            .DataPropertyName = "IsActive"
            .Width = 50
        End With
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .Columns.AddRange(_WelvotroIP, _SQLServer, _SQLData, _AutoOk)
            .ReadOnly = True
        End With
    End Sub
#End Region
#Region "List"
    Private Sub List()
        ' Clearing the grid's DataSource before setting it again makes the grid rebind to the
        ' reloaded table.
        _dt = _CE.DataLoad
        bds.DataSource = _dt
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds

        ' Status ends at 1 when rows exist and 0 when the table is empty.
        JS_ActionBar1.Status = 3
        If dgvList.RowCount > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
#End Region
#Region "Bind"
    Private Sub Bind()
        ' lblRowID holds the key of the current row, and Delete and Save read the key from it.
        lblRowID.DataBindings.Add(New Binding("Text", bds, "RowID", True))
        txtSQLLAN.DataBindings.Add(New Binding("Text", bds, "SQLLAN", True))
        txtSQLServer.DataBindings.Add(New Binding("Text", bds, "SQLServer", True))
        txtSQLData.DataBindings.Add(New Binding("Text", bds, "SQLData", True))
        txtSQLLogin.DataBindings.Add(New Binding("Text", bds, "SQLUser", True))
        ' txtPass keeps the stored password of the current row, while txtSQLPass holds only what
        ' the user typed or the placeholder.
        txtPass.DataBindings.Add(New Binding("Text", bds, "SQLPass", True))

    End Sub
#End Region
#Region "Me_Load"
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim frmPass As New Confirm
        With frmPass
            Me.Hide()
            ' Any result other than OK ends the application, so the setup below runs only after
            ' the Confirm dialog succeeds.
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then
                Windows.Forms.Application.Exit()
            Else
                Me.Show()
                JS_IsDesignMode = False
                CanEdit = True
                CanAdd = True
                CanDel = True
                JS_ActionBar1.SetAllow(Me)
                Grid()
                List()
                Bind()
            End If
        End With
    End Sub
#End Region
#Region "Thêm"
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' Both password boxes are cleared, so a new row takes the value typed into txtSQLPass.
        lblRowID.Text = Funs.JS_NewID
        txtSQLLAN.Text = ""
        txtSQLServer.Text = ""
        txtSQLData.Text = ""
        txtSQLLogin.Text = ""
        txtSQLPass.Text = ""
        txtPass.Text = ""
        JS_ActionBar1.Status = 2

        txtSQLLAN.Focus()
    End Sub
#End Region
#Region "Xóa"
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' A null CurrentCell means the grid is empty, so there is no row to delete.
        If dgvList.CurrentCell Is Nothing Then Exit Sub
        If _CE.Del(lblRowID.Text) Then
            List()
        End If
    End Sub
#End Region
#Region "Sửa"
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' The placeholder tells Save to keep the stored password unless the user replaces it.
        txtSQLPass.Text = "Password Saved"
        JS_ActionBar1.Status = 3
        txtSQLLAN.Focus()
    End Sub
#End Region
#Region "Lưu"
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If _CE.SetActive() Then
            _CE.RowID = lblRowID.Text
            _CE.SQLLAN = txtSQLLAN.Text
            _CE.SQLServer = txtSQLServer.Text
            _CE.SQLData = txtSQLData.Text
            _CE.SQLUser = txtSQLLogin.Text
            ' If the placeholder is left unchanged, the bound stored password in txtPass is saved
            ' again. Any other text, including an empty box, becomes the new password.
            If txtSQLPass.Text.Equals("Password Saved") Then
                _CE.SQLPass = txtPass.Text
            Else
                _CE.SQLPass = txtSQLPass.Text
            End If
            ' Status is passed on here: 2 after Add, or 3 after Edit.
            If _CE.Save(Status) Then
                List()
            End If

        End If
    End Sub
#End Region
#Region "StatusChanged"
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The grid is locked while Status is 2 or 3, so the user cannot move to another row during
        ' an unsaved edit.
        dgvList.Enabled = Status <= 1
    End Sub
#End Region
#Region "Khôi phục"
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        List()
    End Sub
#End Region
#Region "Maint"
    Private Sub btnMaint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaint.Click
        Dim frmDataMaint As New DataMaint
        With frmDataMaint
            .ShowDialog(Me)
        End With
    End Sub
#End Region
#Region "bds_PositionChanged"
    Private Sub bds_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bds.PositionChanged
        ' Moving to another row resets the placeholder, so the next row is not saved with the
        ' previous row's typed password.
        txtSQLPass.Text = "Password Saved"
    End Sub
#End Region
End Class
