' Shows the users on the approval list for one transaction and one branch, and lets them be edited
' in a grid. Data lives in the AP_clsApproval instance _List. DataLoad copies the chosen branch
' and TransID into it, reloads it and binds the grid. Changing branch, undoing and saving all
' reload the grid. Saving calls SaveDetail with the same branch and TransID, then writes an audit
' entry.
Imports Cyvotor.Libs

Public Class AP_frmApproval
#Region "Properties"
    Dim _List As New AP_clsApproval
    Public Property TransName As String
#End Region
#Region "Functions & Subs"
    ''' <summary>
    ''' Builds the "ATRA" columns and fills the UserID combo column with users matching
    ''' "(IsGroup=0)". This must run after the columns exist, since the column is looked up by name.
    ''' </summary>
    Private Sub Grid()
        dgvList.Dock = DockStyle.Fill
        Dim colUserID As New JS_GridCol("ATRA", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With

        JS_sAPUserList(CType(dgvList.Columns("UserID"), Libs.JS_GridColComboEx), "(IsGroup=0)", True)
    End Sub
    ''' <summary> Lock and unlock Edit button </summary>
    Private Sub LockEdit()
        ' Action bar status becomes 1 when rows are loaded and 0 when the list is empty. The Edit
        ' button then follows CanEdit.
        If _List.DataList.Rows.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If

        JS_ActionBar1.EditEnable = CanEdit
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The branch list is filled before DataLoad because DataLoad reads cmbBranchID.Text.
        JS_sAPBranchList(cmbBranchID, "", False, True)
        txtTransName.Text = TransName
        MenuID = "ATRA"
        Grid()
        DataLoad()
    End Sub
    Private Sub DataLoad()
        _List.BranchID = cmbBranchID.Text
        _List.TransID = TransID
        _List.DataLoad()
        ' Rebinding raises DataSourceChanged, so LockEdit also runs from that handler.
        dgvList.DataSource = _List.DataList
        LockEdit()
    End Sub
#End Region

#Region "JS_ActionBar1"
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Status = 3
        dgvList.Focus()
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        With _List
            .BranchID = cmbBranchID.Text
            .TransID = TransID
            If .SaveDetail() Then
                ' Status 2 is logged as "Add" and any other status as "Edit". The key joins branch
                ' and transaction, so branch "01" with TransID 5 gives "01-5".
                JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), cmbBranchID.Text & "-" & TransID, 0D)
                DataLoad()
            End If
        End With
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The branch combo can be used only while CloseButton is true.
        cmbBranchID.Enabled = CloseButton
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        DataLoad()
    End Sub
#End Region

#Region "dgvList"
    Private Sub dgvList_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvList.CellValueChanged
        If e.ColumnIndex >= 0 Then
            ' Statuses 0 and 1 are ignored, so the lookup runs only in edit statuses such as 3.
            If Status <= 1 Then Exit Sub
            With dgvList
                If .CurrentCell Is Nothing Then Exit Sub
                Dim columnName As String = .Columns(e.ColumnIndex).Name
                Select Case columnName
                    Case "UserID"
                        Dim colCombo As Libs.JS_GridColComboEx = .Columns(e.ColumnIndex)
                        ' Copies the UserName of the user chosen in the combo into the same row.
                        .Item("UserName", e.RowIndex).Value = colCombo.ColValue("UserName")
                End Select
            End With
        End If
    End Sub

    Private Sub dgvList_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvList.CellValidated
        If dgvList.ReadOnly Then Exit Sub
        With dgvList
            ' A blank row is appended only after a last-row cell is validated with a non-empty
            ' UserID, so one empty row stays available for the next entry.
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If JS_fIsNull(.Item("UserID", e.RowIndex).Value, "").Equals("") = True Then Exit Sub
            With _List
                JS_sDataAddRow(.DataList)
            End With
        End With
    End Sub

    Private Sub dgvList_Click(sender As Object, e As System.EventArgs) Handles dgvList.Click
        If dgvList.ReadOnly Then Exit Sub
        ' On an empty grid this appends the first row to type into. The Enter handler below does
        ' the same.
        If dgvList.RowCount >= 1 Then Exit Sub
        With _List
            JS_sDataAddRow(.DataList)
        End With
    End Sub

    Private Sub dgvList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.Enter
        If dgvList.ReadOnly Then Exit Sub
        If dgvList.RowCount >= 1 Then Exit Sub
        With _List
            JS_sDataAddRow(.DataList)
        End With
    End Sub

    Private Sub dgvList_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DataSourceChanged
        LockEdit()
    End Sub
#End Region

    Private Sub cmbBranchID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBranchID.SelectedIndexChanged
        DataLoad()
    End Sub
End Class
