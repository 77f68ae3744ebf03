' Shows the rows of `_List` that belong to `MRowID` in a grid and lets the user edit and save
' them. Loading copies `MRowID` into `_List`, reloads it, and binds the same `DataList` table to
' both the grid and the grid bar. Saving writes an audit entry and reloads. While the grid is
' editable, `JS_sDataAddRow` is applied to the table whenever the grid is empty or the last row
' gets Contents.
Imports Cyvotor.Libs

Public Class HR_frmEmployeeContractSub
#Region "Variables"
    ''' <summary>
    ''' Only holder of the data table; each load and save first copies `MRowID` into it.
    ''' </summary>
    Private _List As New HR_clsEmployeeContractSub
    Public Property MRowID As String
#End Region

#Region "Function"

    Private Sub Grid()
        dgvList.Dock = DockStyle.Fill
        Dim Cls As New JS_GridCol("HRECS", Me.dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With
    End Sub

    ''' <summary>
    ''' The action bar status is 1 when the table has rows and 0 when it is empty; editing follows
    ''' `CanEdit`.
    ''' </summary>
    Private Sub LockEdit()
        If _List.DataList.Rows.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
        JS_ActionBar1.EditEnable = CanEdit
    End Sub

#End Region

#Region "Events"
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MenuID = "HRECS"
        Grid()
        DataLoad()
    End Sub

    ''' <summary>
    ''' Must run after `Grid()` so the column setup is in place before binding.
    ''' </summary>
    Private Sub DataLoad()
        _List.MRowID = MRowID
        _List.DataLoad()

        dgvList.DataSource = _List.DataList
        JS_GridBar1.Data = _List.DataList
        LockEdit()
    End Sub

    ''' <summary>
    ''' Status 3 is not 2, so a save after this logs "Edit".
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Status = 3
        dgvList.Focus()
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        With _List
            .MRowID = MRowID
            If .SaveDetail Then
                ' Status is read before `DataLoad`, which reruns `LockEdit`.
                JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), MRowID, 0)
                DataLoad()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Discards unsaved edits by reloading from `_List`.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        DataLoad()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        JS_GridBar1.Enabled = Not CloseButton
    End Sub

    ''' <summary>
    ''' Example: with 3 rows, a validated cell in row 2 whose Contents is "x" passes every check;
    ''' row 1 or a blank Contents exits.
    ''' </summary>
    Private Sub dgvList_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvList.CellValidated
        With dgvList
            If .ReadOnly Then Exit Sub
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If JS_fIsNull(.Item("Contents", e.RowIndex).Value, "").Equals("") Then Exit Sub

            With _List
                Dim dt As DataTable = .DataList
                JS_sDataAddRow(dt)
                .DataList = dt
            End With
        End With
    End Sub

    ''' <summary>
    ''' Only an editable, empty grid gets its first row; after that, `RowCount` stops repeats.
    ''' </summary>
    Private Sub dgvList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.Click
        If dgvList.ReadOnly Then Exit Sub
        If dgvList.RowCount >= 1 Then Exit Sub

        With _List
            Dim dt As DataTable = .DataList
            JS_sDataAddRow(dt)
            .DataList = dt
        End With
    End Sub

    Private Sub dgvList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.Enter
        If dgvList.ReadOnly Then Exit Sub
        If dgvList.RowCount >= 1 Then Exit Sub

        With _List
            Dim dt As DataTable = .DataList
            JS_sDataAddRow(dt)
            .DataList = dt
        End With
    End Sub

    ''' <summary>
    ''' Keeps the action bar status in step with every rebind.
    ''' </summary>
    Private Sub dgvList_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DataSourceChanged
        LockEdit()
    End Sub
#End Region


End Class
