Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common

''' <summary>
''' Kế hoạch bán hàng (SP): the quantities and amounts planned for a customer and salesman in a period, one plan a
''' customer and period, kept through SI_clsSellingPlan and SI_clsSellingPlanDetail; SI_rptSellingPlanStatus
''' reports against it.
''' </summary>
Public Class SI_frmSellingPlan
    ''' <summary>
    ''' Supplies the current period, used both as the list's opening filter and as the period of a
    ''' new plan.
    ''' </summary>
    Private _AP As New JS_APSetup
    ''' <summary>
    ''' The header controls, the list grid and the action bar all share _List.BindSource, so its
    ''' Position decides which plan every part of the form shows.
    ''' </summary>
    Private _List As New SI_clsSellingPlan
    ''' <summary>
    ''' Holds only the lines of the MRowID it was last given; DetailLoad refills it and rebinds the
    ''' detail grid.
    ''' </summary>
    Private _Detail As New SI_clsSellingPlanDetail
    ''' <summary>
    ''' Set while PlanCalc runs, because PlanCalc writes other cells of the same row and each write
    ''' raises CellValueChanged again.
    ''' </summary>
    Private _IsCalculating As Boolean

#Region "Form"
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim _ColList As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .ReadOnly = True
            .CreatePanel()
            ' The list opens on the current period only; doubled single quotes keep the period ID
            ' inside the SQL literal.
            .SQLNoRow = "(S.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
        End With
        Dim _ColDetail As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .ReadOnly = False
            .IsViewUM = True
            .CreatePanel()
        End With
        ' TryCast skips the list load when the column is not a combo column, instead of throwing
        ' as a CType cast would.
        Dim _Item As JS_GridColComboEx = TryCast(dgvDetail.Columns("ItemID"), JS_GridColComboEx)
        If _Item IsNot Nothing Then DataLoad.JS_sItemList(_Item, 0)
        Dim _Color As JS_GridColComboEx = TryCast(dgvDetail.Columns("ColorID"), JS_GridColComboEx)
        If _Color IsNot Nothing Then ComboCF.JS_sCFColorList(_Color, "", True)

        ComboAP.JS_sAPBranchList(cmbBranchID, "", False, True)
        ComboAP.JS_sAPPeriodList(cmbPeriodID)
        DataLoad.JS_sObjectList(cmbObjectID, 2, 1)
        DataLoad.JS_sObjectList(cmbSalesmanID, 0, 3)

        dgvList.Find()
        ' Each binding is added once here; adding a second binding to the same control property
        ' throws.
        lblMRowID.DataBindings.Add("Text", _List.BindSource, "MRowID", True)
        cmbBranchID.DataBindings.Add("Text", _List.BindSource, "BranchID", True)
        cmbPeriodID.DataBindings.Add("Text", _List.BindSource, "PeriodID", True)
        cmbObjectID.DataBindings.Add("Text", _List.BindSource, "ObjectID", True)
        cmbSalesmanID.DataBindings.Add("Text", _List.BindSource, "SalesmanID", True)
        txtMemoVN.DataBindings.Add("Text", _List.BindSource, "MemoVN", True)
        txtMemoEG.DataBindings.Add("Text", _List.BindSource, "MemoEG", True)
    End Sub
    Private Sub LockEdit()
        ' Status 1 is browse with plans present, 0 an empty list.
        JS_ActionBar1.Status = If(_List.BindSource.Count > 0, 1, 0)
    End Sub
    Private Sub DetailLoad()
        ' Reads lblMRowID, so it must run after the current header is shown or a new ID is
        ' written.
        _Detail.MRowID = lblMRowID.Text
        _Detail.DataLoad()
        dgvDetail.DataSource = _Detail.DataList
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        _List.SessionID = RowID
        _List.DataLoad(dgvList.SQLWhere)
        JS_ActionBar1.BindingBar = _List.BindSource
        dgvList.DataSource = _List.BindSource
        LockEdit()
    End Sub
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        _List.MRowID = lblMRowID.Text
        ' Lines reload only while browsing; during add or edit (Status 2 or 3) the lines being
        ' typed are kept.
        If Status <= 1 Then DetailLoad()
    End Sub
    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        txtObjectName.Text = cmbObjectID.ColValue("ObjectName")
    End Sub
    Private Sub cmbSalesmanID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSalesmanID.SelectedIndexChanged
        txtSalesmanName.Text = cmbSalesmanID.ColValue("ObjectName")
    End Sub
#End Region

#Region "Action bar"
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _List.DataList.Rows.Add()
        ' The new row is found through the binding source's view rather than assumed to be at the
        ' last position, so the view's order and the table's order need not match.
        _List.BindSource.Position = Libs.JS_fViewIndex(_List.BindSource, _List.DataList.Rows(_List.DataList.Rows.Count - 1))
        ' Status becomes 2 before the new MRowID is written, so lblMRowID_TextChanged skips its
        ' load and DetailLoad is called directly below.
        JS_ActionBar1.Status = 2
        lblMRowID.Text = JS_NewID()
        cmbBranchID.Text = JS_BranchID
        cmbPeriodID.Text = _AP.PeriodID
        DetailLoad()
        cmbObjectID.Focus()
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' StatusChanged then locks customer and period, so an edit cannot move a plan to another
        ' customer or period.
        JS_ActionBar1.Status = 3
        txtMemoVN.Focus()
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' Position is read before removal. With 3 rows, deleting position 2 leaves count 2, equal
        ' to it, so selection moves to 1; deleting position 1 keeps index 1, now the next row.
        Dim _Position As Integer = _List.BindSource.Position
        _List.MRowID = lblMRowID.Text
        ' When the database delete fails, nothing is logged or removed from the list.
        If Not _List.DataDel() Then Exit Sub
        JS_sAuditLog(MenuID, "Delete", cmbObjectID.Text & "/" & cmbPeriodID.Text, 0D)
        _List.BindSource.RemoveAt(_Position)
        LockEdit()
        If _Position = _List.BindSource.Count Then
            _List.BindSource.Position = _Position - 1
        ElseIf _Position > 0 Then
            _List.BindSource.Position = _Position
        End If
    End Sub
    Private Function BefSave() As Boolean
        With _List
            ' One new session ID per save is shared by header and lines.
            .SessionID = JS_NewID()
            .MRowID = lblMRowID.Text : .BranchID = cmbBranchID.Text : .PeriodID = cmbPeriodID.Text
            .ObjectID = cmbObjectID.Text : .SalesmanID = cmbSalesmanID.Text
            .MemoVN = txtMemoVN.Text : .MemoEG = txtMemoEG.Text
            ' iApp is always 2 for plans; iSave passes 2 for add or 3 for edit.
            .iApp = 2 : .iSave = Status
        End With
        _Detail.SessionID = _List.SessionID
        _Detail.MRowID = _List.MRowID
        AP_Err.Clear()
        ' Or rather than OrElse, so all three controls are checked and every missing field is
        ' flagged at once; the _List fields set above are what DataExists checks.
        If JS_fErrorPro(cmbBranchID, Status, "") Or JS_fErrorPro(cmbPeriodID, Status, "") Or JS_fErrorPro(cmbObjectID, Status, "") Then Return False
        ' One plan a customer and period.
        If Status = 2 AndAlso _List.DataExists() Then
            JS_fMsgBox("Khách hàng này đã lập Kế hoạch bán hàng trong kỳ " & cmbPeriodID.Text, MsgBoxStyle.Information, JS_Enum.JS_MsgImage.Information, JS_Enum.JS_MsgButton.OKOnly)
            Return False
        End If
        ' Commits the cell being typed so its value is in DataList before lines are cleaned and
        ' saved.
        dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
        JS_sDelNone(_Detail.DataList, "ItemID")
        Return True
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        ' Lines are saved before the header; a failure in either stops here with the form still in
        ' entry mode.
        If Not _Detail.DataSave() Then Exit Sub
        If Not _List.DataSave() Then Exit Sub
        ' The header row is committed in the binding source only after both saves succeed.
        _List.BindSource.EndEdit()
        ' Status still holds 2 or 3 here, since LockEdit runs after the log.
        JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), cmbObjectID.Text & "/" & cmbPeriodID.Text, 0D)
        LockEdit()
        DetailLoad()
    End Sub
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo drops the entry by searching the list again, then reloads the lines of the current
        ' plan.
        dgvList.Find()
        DetailLoad()
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The plan list is usable only while CloseButton is true, so the current plan cannot be
        ' switched mid-entry.
        dgvList.Enabled = CloseButton
        ' Locking customer and period on edit keeps the one-plan check made at add time valid.
        If Status = 3 Then cmbObjectID.Enabled = False : cmbPeriodID.Enabled = False
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        With _List
            .MenuAllow = MenuAllow
            .MRowID = lblMRowID.Text
            .DataPrint()
        End With
    End Sub
#End Region

#Region "Lines"
    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Enter, dgvDetail.Click
        ' Only an empty grid in add or edit mode gets a first blank line.
        If Status <= 1 OrElse dgvDetail.RowCount >= 1 Then Exit Sub
        JS_sDataAddRow(_Detail.DataList)
    End Sub
    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        ' A new line is added only after a cell on the last row validates and that row has an
        ' ItemID, so a line appears once the last one is in use.
        If Status <= 1 OrElse e.RowIndex < dgvDetail.RowCount - 1 Then Exit Sub
        If JS_fIsNull(dgvDetail.Item("ItemID", e.RowIndex).Value, "").Equals("") Then Exit Sub
        JS_sDataAddRow(_Detail.DataList)
    End Sub
    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        ' Skips header cells, browse mode and changes with no current cell.
        If e.ColumnIndex < 0 OrElse e.RowIndex < 0 OrElse Status <= 1 OrElse dgvDetail.CurrentCell Is Nothing Then Exit Sub
        Dim _ColName As String = dgvDetail.Columns(e.ColumnIndex).Name
        If _ColName.Equals("ItemID") Then
            Dim _Col As JS_GridColComboEx = dgvDetail.Columns(e.ColumnIndex)
            ' A negative SelectedIndex means no item matched, so nothing is copied.
            If _Col.SelectedIndex < 0 Then Exit Sub
            With dgvDetail
                .Item("ItemName", e.RowIndex).Value = _Col.ColValue("ItemName")
                .Item("InvUMID", e.RowIndex).Value = _Col.ColValue("InvUMID")
                .Item("VolUMID", e.RowIndex).Value = _Col.ColValue("VolUMID")
                ' Writing Factor raises this event again for the Factor column, so the quantities
                ' are recalculated through that nested call.
                .Item("Factor", e.RowIndex).Value = _Col.ColValue("Factor")
            End With
            Exit Sub
        End If
        ' Nested calls caused by PlanCalc's own writes return here, so only the column the user
        ' changed drives the recalculation.
        If _IsCalculating Then Exit Sub
        _IsCalculating = True
        Try
            PlanCalc(_ColName, e.RowIndex)
        Finally
            _IsCalculating = False
        End Try
    End Sub
    ''' <summary>
    ''' Keeps a line's quantities (VolQty = InvQty × Factor), prices and amount (BaseAmt = InvQty × InvUnit =
    ''' VolQty × VolUnit) together after the named column changed.
    ''' </summary>
    Private Sub PlanCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Dim _Factor As Decimal = CDec(JS_fIsNull(.Item("Factor", _iRow).Value, 1))
            ' An empty or non-positive factor counts as 1, which also keeps the divisions below
            ' from dividing by zero.
            If _Factor <= 0 Then _Factor = 1
            Select Case _ColName
                Case "InvQty", "Factor"
                    ' With Factor 12 and InvQty 5, VolQty becomes 60.
                    .Item("VolQty", _iRow).Value = .Item("InvQty", _iRow).Value * _Factor
                Case "VolQty"
                    ' VolQty 30 with factor 12 gives InvQty 2.5.
                    .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value / _Factor
                Case "VolUnit"
                    .Item("InvUnit", _iRow).Value = .Item("VolUnit", _iRow).Value * _Factor
                Case "BaseAmt"
                    ' An entered amount sets the price, or 0 when InvQty is 0; BaseAmt itself is
                    ' left as typed.
                    .Item("InvUnit", _iRow).Value = If(.Item("InvQty", _iRow).Value = 0, 0, .Item("BaseAmt", _iRow).Value / .Item("InvQty", _iRow).Value)
                ' InvUnit falls through to the shared steps; any other column ends the
                ' recalculation.
                Case "InvUnit"
                Case Else
                    Exit Sub
            End Select
            ' With InvUnit 24000 and factor 12, VolUnit becomes 2000; for a VolUnit edit it is
            ' rewritten from the price just derived.
            .Item("VolUnit", _iRow).Value = .Item("InvUnit", _iRow).Value / _Factor
            ' Skipped when BaseAmt was the edited column, so the typed amount stays; otherwise
            ' InvQty 5 at 24000 gives 120000.
            If Not _ColName.Equals("BaseAmt") Then .Item("BaseAmt", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvUnit", _iRow).Value
        End With
    End Sub
#End Region
End Class
