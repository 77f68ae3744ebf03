' Edits the material norms of products in one grid. Loading runs a stored procedure with the
' grid's search filter. Editing fills in material details and recomputes the quantities. Saving
' checks every row and then sends the rows back through a save procedure. Status ties these steps
' together: Find sets it to 1 or 0, Edit sets it to 3, and both the recalculation and EnabledTop
' depend on whether it is above 1. Load, Undo and a successful Save all reload through
' dgvDetail.Find.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataGridView

Public Class PM_frmProductionNormEdit
    ''' <summary>
    ''' Holds the rows from the last load and is replaced on each Find. Save writes back from this
    ''' table, so edits must reach it through the binding before saving.
    ''' </summary>
    Private _dtList As New DataTable
    ''' <summary>
    ''' Shared by the action bar and the grid, so both follow the same current row.
    ''' </summary>
    Private bds As New BindingSource

    ''' <summary>
    ''' Sets the grid up for in-place editing with search and summary bars. It then fills the
    ''' material and color combo columns, whose item lists CellValueChanged reads from.
    ''' </summary>
    Private Sub GridMaterial()
        Dim l_Col01 As JS_GridCol = New JS_GridCol(Me.MenuID, Me.dgvDetail)
        With Me.dgvDetail
            .AutoGenerateColumns = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .IsUseSearchBar = True
            .IsUseSummaryBar = True
            .ReadOnly = False : .IsViewUM = True
            .CreatePanel()
            .SQLNoRow = "(N.FItemID='')"
        End With
        '------------------------
        Dim l_MItemID As JS_GridColComboEx = CType(Me.dgvDetail.Columns("MItemID"), JS_GridColComboEx)
        DataLoad.JS_sItemList(l_MItemID, 5)

        Dim l_MColorID As JS_GridColComboEx = CType(Me.dgvDetail.Columns("MColorID"), JS_GridColComboEx)
        ComboCF.JS_sCFColorList(l_MColorID, "", True)
    End Sub

    ''' <summary>
    ''' The columns must exist before the first load, so setup runs before dgvDetail.Find.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GridMaterial()
        dgvDetail.Find()
    End Sub

#Region "NAP GRID"
    Private Sub dgvDetail_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.FindClick
        Find(dgvDetail.SQLWhere)
    End Sub
    ''' <summary>
    ''' _Where is passed as the single parameter of the load procedure. The table is rebound each
    ''' time, which discards any unsaved edits.
    ''' </summary>
    Private Sub Find(ByVal _Where As String)
        Dim l_sParams As String() = New String() {"@Where"}
        Dim l_oParams As Object() = New Object() {_Where}
        _dtList = Data.JS_fReturnDataTable("PM_spProductionNormEdit_Load", l_sParams, l_oParams, True)
        bds.DataSource = _dtList
        Me.JS_ActionBar1.BindingBar = bds
        '------------------
        Me.dgvDetail.DataSource = bds
        ' 1 means rows are shown and 0 means none; elsewhere both count as not editing.
        Status = CByte(IIf(dgvDetail.RowCount > 0, 1, 0))
    End Sub

#End Region

#Region "Nhan nut"
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' Any value above 1 turns on recalculation in CellValueChanged and turns EnabledTop off.
        Status = 3
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' Validation marks every bad cell before returning, so the user sees all errors at once. A
        ' failed save skips the reload, so the edits stay on screen.
        If Not RequiredCellM() Then Exit Sub
        If Save() Then dgvDetail.Find()
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        dgvDetail.EnabledTop = IIf(Status <= 1, True, False)
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        dgvDetail.Find()
    End Sub

#End Region

    ''' <summary>
    ''' Checks every row and keeps going after a failure, setting that cell's ErrorText and the
    ''' result to False. Factor must be above zero, a color is required when IsColor is 1, and a
    ''' nonzero size is required when IsSize is 1. A material also may not equal the row's own
    ''' FItemID.
    ''' </summary>
    Private Function RequiredCellM() As Boolean
        RequiredCellM = True
        With Me.dgvDetail
            .ErrorClear()
            For r As Integer = 0 To .RowCount - 1
                If JS_fIsNull(.Item("MItemID", r).Value, "").Equals("") Then .Item("MItemID", r).ErrorText = "Ô này bắt buộc nhập." : RequiredCellM = False
                If .Item("Factor", r).Value <= 0 Then .Item("Factor", r).ErrorText = "Ô này bắt buộc nhập." : RequiredCellM = False
                If JS_fC01(.Item("IsColor", r).Value) = 1 Then
                    If JS_fIsNull(.Item("MColorID", r).Value, "").Equals("") Then .Item("MColorID", r).ErrorText = "Ô này bắt buộc nhập." : RequiredCellM = False
                End If
                If JS_fC01(.Item("IsSize", r).Value) = 1 Then
                    If .Item("MItemSize", r).Value = 0 Then .Item("MItemSize", r).ErrorText = "Ô này bắt buộc nhập." : RequiredCellM = False
                End If
                If .Item("MItemID", r).Value.Equals(.Item("FItemID", r).Value) Then .Item("MItemID", r).ErrorText = "Một sản phẩm không thể là NVL của chính nó được." : RequiredCellM = False
            Next
        End With
    End Function
    ''' <summary>
    ''' Guards against re-entry, because QtyCalcM writes quantity cells and that raises
    ''' CellValueChanged again for those columns.
    ''' </summary>
    Private _IsCalculating As Boolean
    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        If e.ColumnIndex < 0 Then Exit Sub
        ' Changes are ignored while not editing, so values set during loading do not trigger
        ' recalculation.
        If Status <= 1 Then Exit Sub
        With dgvDetail
            If .CurrentCell Is Nothing Then Exit Sub
            Dim l_ColName As String = .Columns(e.ColumnIndex).Name
            Select Case l_ColName
                Case "MItemID"
                    Dim l_cbo As JS_GridColComboEx = CType(.Columns(e.ColumnIndex), JS_GridColComboEx)
                    If l_cbo.SelectedIndex < 0 Then Exit Sub
                    .Item("MItemName", e.RowIndex).Value = l_cbo.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = l_cbo.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = l_cbo.ColValue("VolUMID")
                    .Item("IsColor", e.RowIndex).Value = l_cbo.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = l_cbo.ColValue("IsSize")
                    ' Writing Factor raises CellValueChanged for the Factor column, which then
                    ' runs QtyCalcM for this row.
                    .Item("Factor", e.RowIndex).Value = l_cbo.ColValue("Factor")
                Case "Factor", "InvQty", "VolQty"
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        Select Case l_ColName
                            Case "Factor", "InvQty", "VolQty"
                                QtyCalcM(l_ColName, e.RowIndex)
                        End Select
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub
    Private Sub QtyCalcM(ByVal _ColName As String, ByVal _iRow As Integer)
        With Me.dgvDetail
            Const _LossDefault As Decimal = 1
            ' Editing InvQty, or any edit while InvQty is 0, resets Factor from JS_fUMFactor using
            ' the product, both unit IDs and a loss of 1. This overwrites a Factor the user typed.
            If _ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0 Then
                .Item("Factor", _iRow).Value = JS_fUMFactor(.Item("FItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, _LossDefault)
            End If
            Select Case _ColName
                Case "InvQty", "Factor"
                    ' For example, InvQty 10 and Factor 2.5 give VolQty 25.
                    .Item("VolQty", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value
                Case "VolQty"
                    ' When both unit IDs are the same, the two quantities are equal whatever
                    ' Factor is.
                    If String.Compare(CStr(.Item("InvUMID", _iRow).Value), CStr(.Item("VolUMID", _iRow).Value)) = 0 Then
                        .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                    Else
                        If .Item("Factor", _iRow).Value = 0 Then
                            .Item("InvQty", _iRow).Value = 0
                        Else
                            ' This reverses the product above, so VolQty 25 with Factor 2.5 gives
                            ' InvQty 10. A zero Factor gives 0 instead of dividing.
                            .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value
                        End If
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Sends every non-deleted row to the save procedure and returns True only if nothing threw. On
    ''' an error it shows the message and returns False.
    ''' </summary>
    Private Function Save() As Boolean
        Save = False
        Dim cmd As New SqlCommand, cmdDetail As New SqlCommand
        Dim cnn As SqlConnection = New SqlConnection(Common.AP_Code.CNN())
        Dim ad As New SqlDataAdapter
        Try
            ' Pushes a pending cell edit into the bound table so that it is included in the save.
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)

            For iRow As Integer = 0 To _dtList.Rows.Count - 1
                If _dtList.Rows(iRow).RowState = DataRowState.Deleted Then Continue For
                ' Unchanged rows are marked Added so that GetChanges includes them, which means
                ' every row is resent, not just the edited ones. Deleted rows are skipped and
                ' never sent.
                If _dtList.Rows(iRow).RowState = DataRowState.Unchanged Then _dtList.Rows(iRow).SetAdded()
                _dtList.Rows(iRow).EndEdit()
            Next
            If cnn.State <> ConnectionState.Open Then cnn.Open()
            ad.InsertCommand = cmd
            With ad.InsertCommand
                .Connection = cnn
                ' Zero means the command waits with no time limit.
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "PM_spProductionNormEdit_Save"

                ' The fourth argument maps each parameter to the DataTable column of the same
                ' name, so each row supplies its own values.
                .Parameters.Add("@RowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@MItemID", SqlDbType.VarChar, 30, "MItemID")
                .Parameters.Add("@MColorID", SqlDbType.VarChar, 30, "MColorID")
                .Parameters.Add("@MItemSize", SqlDbType.Int, 20, "MItemSize")
                .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                .Parameters.Add("@LossPer", SqlDbType.Decimal, 20, "LossPer")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@Notes", SqlDbType.NVarChar, 250, "Notes")
            End With
            ' Inserts and updates share one command, so added and modified rows both call the same
            ' procedure.
            ad.UpdateCommand = ad.InsertCommand
            Dim tbl As DataTable = _dtList.GetChanges(DataRowState.Added Or DataRowState.Modified)
            ' GetChanges returns Nothing when no row qualifies, for example after an empty load.
            If tbl IsNot Nothing Then ad.Update(tbl)
            Save = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Closing here releases the connection on both success and failure.
            If cnn.State = ConnectionState.Open Then cnn.Close()
        End Try

    End Function
End Class
