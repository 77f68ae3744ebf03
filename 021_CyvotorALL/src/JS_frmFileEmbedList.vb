' Lists the files embedded for one entry in a read-only grid and lets the user add, delete, open
' or save a copy of the selected file. On load the grid is set up and then filled. Add and delete
' refill the grid only when the dialog returns OK or the delete call returns True. Opening and
' saving both build a JS_FileEmbed from the selected row's RowID: Save(True) feeds Open, and
' Save(False) feeds OpenFolder.
Imports Cyvotor.Libs
Imports System.Data.SqlClient

Public Class JS_frmFileEmbedList
    Private _dtFile As New DataTable
    Private _EntryID As String
    Public Property EntryID() As String
        Get
            Return _EntryID
        End Get
        Set(ByVal value As String)
            _EntryID = value
        End Set
    End Property
    Private _EntryName As String
    Public Property EntryName() As String
        Get
            Return _EntryName
        End Get
        Set(ByVal value As String)
            _EntryName = value
        End Set
    End Property

#Region "Grid Init"
    Private Sub GridFile()
        Dim _cFile As New JS_GridCol("FEB", dgvFile)
        With dgvFile
            ' Without automatic columns, only the grid's predefined columns appear, so the table's
            ' extra fields stay hidden.
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With
    End Sub
#End Region

#Region "Data Init"
    Private Sub File()
        ' The list query passes MenuID and EntryID, so EntryID needs to be set before the form
        ' loads.
        _dtFile = JS_fReturnDataTable("AP_spFileEmbed_List", New String() {"@MenuID", "@EntryID"}, New Object() {MenuID, EntryID}, True)
        dgvFile.DataSource = _dtFile
        ' Status becomes 1 when any row is listed (three rows give 1) and 0 for an empty list.
        Status = IIf(dgvFile.RowCount > 0, 1, 0)
    End Sub
#End Region
#Region "Addnew Click"
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        Using _frm As New JS_frmFileEmbed2
        With _frm
            .MenuID = MenuAllow.MenuID
            .MenuAllow = MenuAllow
            ' The new attachment gets a fresh RowID here and is opened with Status 2, while this
            ' form's EntryID and EntryName are passed through.
            .RowID = JS_NewID()
            .EntryID = EntryID
            .EntryName = EntryName
            .Status = 2
            If .ShowDialog = DialogResult.OK Then
                File()
            End If
        End With
        End Using
    End Sub
#End Region
#Region "Delete Click"
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        If dgvFile.CurrentCell Is Nothing Then Exit Sub
        Dim _Sql As String = "AP_spFileEmbed_Del"
        Dim _param(0) As SqlParameter
        _param(0) = New SqlParameter
        _param(0).ParameterName = "@RowID"
        ' The RowID comes from the row of the current cell, not from whichever rows are selected.
        _param(0).Value = dgvFile.Item("RowID", dgvFile.CurrentCell.RowIndex).Value
        If JS_fExecuteNonQuery(_Sql, _param, True) Then
            File()
        End If
    End Sub
#End Region
#Region "Edit RowCilck"
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        If dgvFile.CurrentCell Is Nothing Then Exit Sub
        With New JS_FileEmbed
            .RowID = dgvFile.Item("RowID", dgvFile.CurrentRow.Index).Value
            .Open(.Save(True))
        End With
    End Sub
#End Region
#Region "dgvFile CellDoubleClick"
    Private Sub dgvFile_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFile.CellDoubleClick
        If dgvFile.CurrentCell Is Nothing Then Exit Sub
        ' Header clicks report index -1, so they are ignored here.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        With New JS_FileEmbed
            .RowID = dgvFile.Item("RowID", dgvFile.CurrentRow.Index).Value
            .Open(.Save(True))
        End With
    End Sub
#End Region

#Region "Form load "
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GridFile()
        File()
    End Sub
#End Region
#Region "Save download "
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If dgvFile.CurrentCell Is Nothing Then Exit Sub
        With New JS_FileEmbed
            .RowID = dgvFile.Item("RowID", dgvFile.CurrentRow.Index).Value
            ' Save(False) produces the result that OpenFolder receives, instead of opening the
            ' file itself as Edit does.
            .OpenFolder(.Save(False))
        End With
    End Sub
#End Region

#Region "StatusChange "
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Only while Status is 1 does the Save button mirror the Edit button's enabled state.
        If Me.Status = 1 Then
            Me.JS_ActionBar1.SaveEnable = Me.JS_ActionBar1.EditEnable
        End If
    End Sub
#End Region
End Class
