' Shows a grid of rows loaded by a JS_ControlRequire helper for the form given in FormID, and lets
' the user edit, save, delete or reload them. On load the grid is configured, the helper gets
' FormID and an empty table, FormSave runs, then DataLoad fills the grid and sets the action bar
' status. Save and delete set DialogResult to OK only when the helper reports success.
Imports System.Windows.Forms
Public Class JS_frmControlRequire
    Private _ControlRequire As New JS_ControlRequire
    Private _Data As New DataTable
    Private _FormID As JS_Form
    ''' <summary>
    ''' Must be set before the form loads, because Load passes it to the helper.
    ''' </summary>
    Public WriteOnly Property FormID() As JS_Form
        Set(ByVal value As JS_Form)
            _FormID = value
        End Set
    End Property
    Private Sub Grid()
        Dim Col As New JS_GridCol("CTRQ", dgvList)
        With dgvList
            ' Only columns already defined on the grid are shown; extra columns in the bound table
            ' stay hidden.
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = False
        End With
    End Sub
    Private Sub JS_frmControlRequire_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Grid()
        Me.CanDel = True
        Me.CanAdd = True
        Me.JS_ActionBar1.CanEdit = Common.JS_IsAdmin OrElse Common.JS_IsWelvoTro
        With _ControlRequire
            ' FormID and Data are assigned before FormSave and every later DataLoad call uses
            ' them.
            .FormID = _FormID
            .Data = _Data
            .FormSave()
        End With

        Me.DataLoad()
    End Sub
    Private Sub DataLoad()
        _ControlRequire.DataLoad()
        ' Clearing the source first makes the grid rebind even if the helper returns the same
        ' table object.
        dgvList.DataSource = Nothing
        dgvList.DataSource = _ControlRequire.Data
        If dgvList.RowCount > 0 Then
            JS_ActionBar1.Status = JS_eStatus.Normal
        Else
            ' An empty result puts the bar in Performing instead of Normal.
            JS_ActionBar1.Status = JS_eStatus.Performing

        End If
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        If _ControlRequire.DataDel Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = JS_eStatus.Edit
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If _ControlRequire.DataSave Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Whatever the new status, users can never add or delete grid rows directly.
        dgvList.AllowUserToAddRows = False
        dgvList.AllowUserToDeleteRows = False
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Discards unsaved grid edits by reloading from the helper.
        Me.DataLoad()
    End Sub
End Class
