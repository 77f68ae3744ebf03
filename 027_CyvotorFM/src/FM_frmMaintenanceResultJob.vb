' Shows the job rows of one maintenance result and lets the user edit them, for the record named
' by MRowID, PRowID and DetailID, which the caller sets before the form loads. On load the grid is
' set up, then DataLoad passes those keys to the shared _List object and binds its DataList to the
' grid and grid bar. Save runs JobCheck, saves through _List, writes an audit entry and reloads.
' Undo only reloads.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.DataLoad
Imports System.Windows.Forms
Public Class FM_frmMaintenanceResultJob
    Dim _List As New FM_clsMaintenanceResultJob
    Public Property MRowID As String
    Public Property PRowID As String
    Public Property DetailID As String
    Public Property DetailName As String

#Region " Grid "
    Private Sub Grid()
        dgvList.Dock = DockStyle.Fill
        Dim Col As New JS_GridCol("FMRJ", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With

        JS_sItemList(dgvList.Columns("PartID"), 7)
        FM_List.FM_sSpotList(dgvList.Columns("SpotID"), "", True)
        JS_GridBar1.DataGrid = dgvList
    End Sub

    Private Sub LockEdit()
        ' The action bar status is 1 when rows exist and 0 when the table is empty. Edit
        ' permission follows CanEdit whatever the row count.
        If _List.DataList.Rows.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
        JS_ActionBar1.EditEnable = CanEdit
    End Sub
#End Region

#Region " DataLoad "
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtDetailID.Text = DetailID
        txtDetailName.Text = DetailName
        Grid()
        DataLoad()
    End Sub
    ''' <summary>
    ''' The keys are copied again on every load because the same _List serves load, save and undo.
    ''' </summary>
    Private Sub DataLoad()
        _List.MRowID = MRowID
        _List.PRowID = PRowID
        _List.DetailID = DetailID
        _List.DataLoad()
        dgvList.DataSource = _List.DataList
        JS_GridBar1.Data = _List.DataList
        LockEdit()
    End Sub
#End Region

#Region " ActionBar "
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Status = 3
        dgvList.Focus()
    End Sub
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not JobCheck() Then Exit Sub
        With _List
            .MRowID = MRowID
            .PRowID = PRowID
            .DetailID = txtDetailID.Text
            If .DataSave Then
                ' The audit action is "Add" when Status is 2 and "Edit" otherwise. EditClick sets
                ' Status to 3, so an edit session logs "Edit".
                JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), txtDetailID.Text, 0)
                DataLoad()
            End If
        End With
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        JS_GridBar1.Enabled = Not CloseButton
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        DataLoad()
    End Sub

#End Region

#Region " CheckBox changed "


    Private Sub btnData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnData.Click
        ' Unlike DataLoad, this does not reassign the keys. DataGet uses whatever _List kept from
        ' the last load or save.
        _List.DataGet()
        dgvList.DataSource = _List.DataList
    End Sub

    Private Sub chk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk.CheckedChanged
        Dim I As Integer
        ' Copies chk.Checked into IsResulted on every grid row. If the grid has no rows, nothing
        ' changes.
        For I = 0 To dgvList.RowCount - 1
            dgvList.Item("IsResulted", I).Value = chk.Checked
        Next
    End Sub
#End Region


    Private Sub dgvList_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvList.CellValueChanged
        ' A negative column index comes from row-header cells, which have no column name to match.
        If e.ColumnIndex < 0 Then Exit Sub
        ' While the grid is read-only, as Grid leaves it, value changes trigger no lookups.
        If dgvList.ReadOnly Then Exit Sub
        With dgvList
            If .CurrentCell Is Nothing Then Exit Sub
            Dim ColName = .Columns(e.ColumnIndex).Name
            Select Case ColName
                Case "PartID"
                    Dim _Col As JS_GridColComboEx = .Columns(e.ColumnIndex)
                    ' A negative SelectedIndex means the combo has no matching entry, so PartName
                    ' and InvUMID keep their current values.
                    If _Col.SelectedIndex < 0 Then Exit Select
                    .Item("PartName", e.RowIndex).Value = _Col.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = _Col.ColValue("InvUMID")
            End Select

        End With
    End Sub


    ''' <summary>
    ''' Checks every row so all errors are marked before returning. Rows with IsResulted set are
    ''' skipped. For example, a row with PartID set and InvQty 0 fails, while a row with an empty
    ''' PartID and InvQty 0 passes.
    ''' </summary>
    Private Function JobCheck() As Boolean
        JobCheck = True
        With dgvList
            .ErrorClear()
            Dim i As Integer
            For i = 0 To .RowCount - 1
                If .Item("IsResulted", i).Value Then Continue For

                If Not JS_fIsNull(.Item("PartID", i).Value, "").Equals("") AndAlso JS_fIsNull(.Item("InvQty", i).Value, 0) <= 0 Then
                    .Item("InvQty", i).ErrorText = "Ô này bắt buộc nhập."
                    ' Makes InvQty visible so the error marker can be seen if the column was
                    ' hidden.
                    dgvList.Columns("InvQty").Visible = True
                    JobCheck = False
                End If
            Next
        End With
    End Function
End Class
