Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Data
Imports Cyvotor.ALL

Partial Public Class SI_frmMasterPlan
    Inherits JS_Form

    ''' <summary>Quantity column of the plan line that each kind of detail line (RecType 0, 1, 2) splits.</summary>
    Private ReadOnly _SubCols() As String = {"InvQtyPR", "InvQtyMR", "InvQtyOR"}

#Region "Grids"
    ''' <summary>
    ''' Sets up the PR, MR and OR grids the same way. Each grid gets its own column layout under
    ''' MenuID plus the suffix, as the plan grid does with "D". Rows can be deleted in the grid but
    ''' not added through its blank row, and the toolbar keys rows by RowID, which PlanSplit fills
    ''' for every line it creates.
    ''' </summary>
    Private Sub GridSub(ByVal _Grid As JS_GridX, ByVal _Bar As JS_GridBar, ByVal _ID As String)
        _Grid.Dock = DockStyle.Fill
        Dim objGridCol As New JS_GridCol(MenuID & _ID, _Grid)
        With _Grid
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = True
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .CreatePanel()
        End With
        _Bar.DataGrid = _Grid
        _Bar.PKID = "RowID"
    End Sub
    Private Sub GridPR()
        GridSub(dgvPR, JS_GridBarPR, "PR")
        ' TryCast returns Nothing when the layout has no combo column named ObjectID, so the list
        ' load is skipped rather than failing.
        Dim _Col As JS_GridColComboEx = TryCast(dgvPR.Columns("ObjectID"), JS_GridColComboEx)
        If _Col IsNot Nothing Then DataLoad.JS_sObjectList(_Col, 2, 2)
    End Sub
    Private Sub GridMR()
        GridSub(dgvMR, JS_GridBarMR, "MR")
    End Sub
    Private Sub GridOR()
        GridSub(dgvOR, JS_GridBarOR, "OR")
    End Sub
    Private Sub MenuAdd()
        Dim _Menu As New ContextMenuStrip
        ' Each item's Tag, not its caption, is what mnu_Click switches on, so a caption can be
        ' changed without touching the dispatch.
        For Each _Item As ToolStripMenuItem In New ToolStripMenuItem() { _
            New ToolStripMenuItem("Kiểm tra số dư tồn kho", My.Resources.Add) With {.Tag = "IVB"}, _
            New ToolStripMenuItem("Kiểm tra Định mức", My.Resources.Tag) With {.Tag = "PNC"}, _
            New ToolStripMenuItem("Mở xem Định mức", My.Resources.Tag) With {.Tag = "PNO"}}
            AddHandler _Item.Click, AddressOf mnu_Click
            _Menu.Items.Add(_Item)
        Next
        dgvPlan.Menu(_Menu)
        dgvPlan.IsUsedID = False
    End Sub
    Private Sub mnu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Tag is read late-bound from sender, which is always one of the three menu items added in
        ' MenuAdd.
        Select Case sender.Tag
            Case "IVB"
                ' The stock-balance item runs the same handler as the IVB button, so both open the
                ' dialog with the current branch.
                btnIVB_Click(btnIVB, e)
            Case "PNC"
                Dim _BOMCheck As New PM_BOMCheck
                With _BOMCheck
                    ' The check is given the column names that hold item, colour and size, and
                    ' reads the plan grid itself.
                    .Grid = dgvPlan : .FItemID = "ItemID" : .FColorID = "ColorID" : .FItemSize = "ItemSize"
                    .Check()
                End With
            Case "PNO"
                ' Without a current row there is no item to open, so nothing is run.
                If dgvPlan.CurrentCell Is Nothing Then Exit Sub
                Dim _MenuRun As New JS_MenuRun
                With _MenuRun
                    .ModuleID = "PM" : .MenuID = "PN"
                    .ItemID = CStr(dgvPlan.Item("ItemID", dgvPlan.CurrentCell.RowIndex).Value)
                    .ColorID = CStr(dgvPlan.Item("ColorID", dgvPlan.CurrentCell.RowIndex).Value)
                    ' CInt turns the size cell into the integer ItemSize1 expects.
                    .ItemSize1 = CInt(dgvPlan.Item("ItemSize", dgvPlan.CurrentCell.RowIndex).Value)
                    .IsThrilldown = True
                End With
                MenuAll.JS_TransOpen(_MenuRun)
        End Select
    End Sub
#End Region

#Region "Checks"
    Private Function CheckPlan() As Boolean
        CheckPlan = True
        With dgvPlan
            .ErrorClear()
            ' Every row is checked before returning, so all mismatched rows get error text in one
            ' pass, not just the first.
            For _iRow As Integer = 0 To .RowCount - 1
                ' Unless the line may differ, stock, purchase, production and processing make up the requirement.
                If CBool(JS_fIsNull(.Item("IsDiff", _iRow).Value, False)) Then Continue For
                ' For example, RQ 100 with BA 30, PR 20, MR 50 and OR 0 passes, but OR 5 makes 105
                ' and marks the row.
                If .Item("InvQtyBA", _iRow).Value + .Item("InvQtyPR", _iRow).Value + .Item("InvQtyMR", _iRow).Value + .Item("InvQtyOR", _iRow).Value <> .Item("InvQtyRQ", _iRow).Value Then
                    .Item("InvQtyRQ", _iRow).ErrorText = "Tổng kế hoạch (Tồn/Mua/SX/GC) phải bằng số lượng yêu cầu."
                    CheckPlan = False
                End If
            Next
        End With
        ' The plan tab is shown only on failure, so the user lands on the marked rows.
        If Not CheckPlan Then sptDetail.SelectedTabIndex = 0
    End Function
    ''' <summary>
    ''' Shared by CheckPR, CheckMR and CheckOR. _Tab is the detail tab shown when any row fails.
    ''' </summary>
    Private Function CheckSub(ByVal _Grid As JS_GridX, ByVal _Tab As Integer) As Boolean
        CheckSub = True
        With _Grid
            .ErrorClear()
            For _iRow As Integer = 0 To .RowCount - 1
                ' An empty InvQty counts as 0, so a blank or zero quantity fails just like a
                ' negative one.
                If JS_fIsNull(.Item("InvQty", _iRow).Value, 0) <= 0 Then
                    .Item("InvQty", _iRow).ErrorText = "Ô này bắt buộc nhập."
                    CheckSub = False
                End If
                ' DateDiff counts days from Date1 to Date2. A negative result means Date2 falls
                ' before Date1; equal dates pass.
                If DateDiff(DateInterval.Day, CDate(.Item("Date1", _iRow).Value), CDate(.Item("Date2", _iRow).Value)) < 0 Then
                    .Item("Date2", _iRow).ErrorText = "Từ ngày phải <= Đến ngày"
                    CheckSub = False
                End If
            Next
        End With
        If Not CheckSub Then sptDetail.SelectedTabIndex = _Tab
    End Function
    Private Function CheckPR() As Boolean
        Return CheckSub(dgvPR, 1)
    End Function
    Private Function CheckMR() As Boolean
        Return CheckSub(dgvMR, 2)
    End Function
    Private Function CheckOR() As Boolean
        Return CheckSub(dgvOR, 3)
    End Function
    Private Function SubQty(ByVal _SODRowID As Object, ByVal _RecType As Integer) As Decimal
        ' Rows marked Deleted are skipped, and a null InvQty adds 0. For example, two PR lines of
        ' 60 and 30 for one plan line give 90. Equals compares the boxed keys, so both keys must
        ' hold the same type to match.
        Return (From r In _Sub.DataList.AsEnumerable() Where r.RowState <> DataRowState.Deleted AndAlso r("SODRowID").Equals(_SODRowID) _
                AndAlso CInt(r("RecType")) = _RecType Select CDec(JS_fIsNull(r("InvQty"), 0))).Sum()
    End Function
    ''' <summary>
    ''' The purchase, production and processing lines of each plan line add up to the plan line's quantities.
    ''' </summary>
    Private Function BalancePR() As Boolean
        ' Rows deleted from the plan are ignored, so their leftover detail lines are not compared.
        For Each _Row As DataRow In _Detail.DataList.Rows
            If _Row.RowState = DataRowState.Deleted Then Continue For
            For _Type As Integer = 0 To 2
                ' _Type 0, 1 and 2 pick InvQtyPR, InvQtyMR and InvQtyOR from _SubCols. For
                ' example, plan PR 100 against PR lines summing to 90 stops the save.
                If SubQty(_Row("SODRowID"), _Type) <> CDec(JS_fIsNull(_Row(_SubCols(_Type)), 0)) Then
                    JS_sShowAlert("Kế hoạch chi tiết (Mua/SX/GC) chưa khớp với Kế hoạch tổng." & vbCrLf & _
                                  "Anh/Chị nhấn ""4. Chi tiết Kế hoạch"" để lập lại.", "Thông báo")
                    ' Tabs 1 to 3 hold the PR, MR and OR grids, the same tabs CheckPR, CheckMR and
                    ' CheckOR use.
                    sptDetail.SelectedTabIndex = _Type + 1
                    Return False
                End If
            Next
        Next
        Return True
    End Function
#End Region

#Region "Plan"
    Private Function PlanRow(ByVal _SODRowID As Object) As DataRow
        Dim _i As Integer = JS_fFindInTable(_Detail.DataList, "SODRowID", _SODRowID)
        ' A negative index is treated as no matching plan line, and callers then leave the row
        ' alone.
        If _i < 0 Then Return Nothing
        Return _Detail.DataList.Rows(_i)
    End Function
    ''' <summary>
    ''' Saves the plan lines under a new session and returns what the procedure works out for them (one row a plan
    ''' line, by SODRowID); Nothing when the lines cannot be saved.
    ''' </summary>
    Private Function PlanCalc(ByVal _SP As String) As DataTable
        ' A fresh session ID is set before saving, so the procedure below reads exactly the lines
        ' saved in this call.
        _Detail.SessionID = JS_NewID()
        _Detail.SOMRowID = lblSOMRowID.Text
        If Not _Detail.DataSave() Then Return Nothing
        ' The session, the order's row ID and the branch are passed. If the save fails, Nothing is
        ' returned and no procedure runs.
        Return JS_fReturnDataTable(_SP, New String() {"@SessionID", "@SOMRowID", "@BranchID"}, New Object() {_Detail.SessionID, lblSOMRowID.Text, cmbBranchID.Text}, True)
    End Function
    ''' <summary>
    ''' Reworks the semi-finished goods and materials to make or buy after the finished goods to make or process
    ''' changed: the adjusted (AJ), ordered (PO), produced (PM) and processed (OM) quantities of each line.
    ''' </summary>
    Private Function CalcRSV() As Boolean
        Dim _dt As DataTable = PlanCalc("SI_spMasterPlan_RSV")
        If _dt Is Nothing Then Return False
        For Each _r As DataRow In _dt.Rows
            ' Rows returned for lines no longer in the plan are skipped.
            Dim _i As Integer = JS_fFindInTable(_Detail.DataList, "SODRowID", _r("SODRowID"))
            If _i < 0 Then Continue For
            With _Detail.DataList.Rows(_i)
                .Item("InvQtyAJ") = _r("InvQtyAJ") : .Item("InvQtyPO") = _r("InvQtyPO")
                .Item("InvQtyPM") = _r("InvQtyPM") : .Item("InvQtyOM") = _r("InvQtyOM")
            End With
            ' Only the four Inv columns come from the procedure; VolCalcSRV is then given the row
            ' index.
            VolCalcSRV(_i)
        Next
        ' Once this is set, btnPlan skips CalcRSV until a quantity edit in the plan grid clears
        ' the flag again.
        _IsPlanAdjusted = True
        Return True
    End Function
    ''' <summary>
    ''' Splits each plan line into its purchase, production and processing lines. A line whose detail already adds
    ''' up to the plan keeps its split; otherwise it gets one line for the whole quantity, keeping the supplier,
    ''' machine and dates of its first line.
    ''' </summary>
    Private Sub PlanSplit()
        Dim _TransIDs() As String = {"PR", "MR", "OR"}
        ' Committing first removes rows already marked deleted and marks the rest unchanged, so
        ' the sums and line lists below see only live rows.
        _Sub.DataList.AcceptChanges()
        For Each _Row As DataRow In _Detail.DataList.Rows
            If _Row.RowState = DataRowState.Deleted Then Continue For
            For _Type As Integer = 0 To 2
                Dim _Qty As Decimal = CDec(JS_fIsNull(_Row(_SubCols(_Type)), 0))
                ' A type whose lines already add up to the plan quantity keeps its lines
                ' untouched.
                If SubQty(_Row("SODRowID"), _Type) = _Qty Then Continue For
                Dim _Lines = (From r In _Sub.DataList.AsEnumerable() Where r("SODRowID").Equals(_Row("SODRowID")) AndAlso CInt(r("RecType")) = _Type).ToList()
                Dim _New As DataRow = _Sub.DataList.NewRow()
                ' The new line starts as a copy of the first old line, so its supplier, machine,
                ' costs and dates carry over. Its RowID is replaced further down.
                If _Lines.Count > 0 Then _New.ItemArray = _Lines(0).ItemArray
                For Each _Line As DataRow In _Lines
                    _Line.Delete()
                Next
                ' With a plan quantity of zero or less, the old lines are removed and no line
                ' replaces them. For example, MR 0 clears all production lines of that plan line.
                If _Qty <= 0 Then Continue For
                For Each _Col As String In New String() {"SODRowID", "ItemID", "ItemName", "ColorID", "ItemSize", "InvUMID", "VolUMID"}
                    ' Columns are copied only when both tables have them, so a layout missing one
                    ' is not an error.
                    If _Sub.DataList.Columns.Contains(_Col) AndAlso _Detail.DataList.Columns.Contains(_Col) Then _New(_Col) = _Row(_Col)
                Next
                If _Sub.DataList.Columns.Contains("RowID") Then _New("RowID") = JS_NewID()
                _New("RecType") = _Type : _New("TransID") = _TransIDs(_Type) : _New("BranchID") = cmbBranchID.Text
                ' The Vol quantity comes from the matching plan column, for example InvQtyMR
                ' becomes VolQtyMR.
                _New("InvQty") = _Qty : _New("VolQty") = _Row(_SubCols(_Type).Replace("Inv", "Vol"))
                ' A copied or blank line without dates gets today, and Date2 then falls back to
                ' Date1, so the line passes the date check in CheckSub.
                If IsDBNull(_New("Date1")) Then _New("Date1") = Today
                If IsDBNull(_New("Date2")) Then _New("Date2") = _New("Date1")
                _Sub.DataList.Rows.Add(_New)
            Next
        Next
        _Sub.DataList.AcceptChanges()
        ' The three grids are rebuilt from the changed table so they show the new split.
        SubSplit()
    End Sub
#End Region

#Region "Buttons"
    Private Sub btnSOID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSOID.Click
        ' An order is read into a new plan only.
        If Status <> JS_Enum.JS_System.DataNew Then Exit Sub
        ' The branch must pass its check first, because the procedure below reads the order by
        ' branch.
        If JS_fErrorPro(cmbBranchID, Status, "") Then Exit Sub
        Dim _frm As New JS_frmBarcodeRead
        _frm.TransID = "SO"
        ' The dialog's EntryID is taken as the order's document number and passed as a query
        ' parameter.
        If _frm.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim _dt As DataTable = JS_fReturnDataTable("SELECT S.MRowID, S.DocumentID, S.CusObjectID, O.ObjectName FROM SI_tblSellingOrder S " & _
                                                   "LEFT JOIN CF_tblObjectList O ON (O.ObjectID=S.CusObjectID) WHERE (S.DocumentID=@SOID)", _
                                                   New String() {"@SOID"}, New Object() {_frm.EntryID}, False)
        ' When no order matches, the form is left unchanged.
        If _dt.Rows.Count <= 0 Then JS_sShowAlert("Không tìm thấy Đơn hàng: " & _frm.EntryID, "Thông báo") : Exit Sub
        With _dt.Rows(0)
            ' Status is DataNew here, so lblSOMRowID_TextChanged returns early instead of
            ' reloading the plan from the database.
            lblSOMRowID.Text = .Item("MRowID")
            txtSOID.Text = .Item("DocumentID")
            txtObjectID.Text = .Item("CusObjectID")
            txtObjectName.Text = JS_fIsNull(.Item("ObjectName"), "")
        End With
        cldDocumentDate.Value = Today
        ' The plan lines are built by the procedure from the order, and the old detail lines are
        ' cleared, since they belong to no line of the new plan.
        _Detail.DataList = JS_fReturnDataTable("SI_spMasterPlanDetail_SO", New String() {"@SOMRowID", "@BranchID"}, New Object() {lblSOMRowID.Text, cmbBranchID.Text}, True)
        dgvPlan.DataSource = _Detail.DataList
        JS_GridBarPlan.Data = _Detail.DataList
        _Sub.DataList.Rows.Clear()
        SubSplit()
        ' These flags make BefSave refuse the save until btnPlan has split the plan. That click
        ' runs CalcRSV first, because the plan is not yet adjusted.
        _IsPlanChanged = True
        _IsPlanAdjusted = False
        sptDetail.SelectedTabIndex = 0
    End Sub
    Private Sub btnIAV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIAV.Click
        ' The ready stock of each line becomes its quantity taken from stock (BA); the rest of the line follows.
        If Status <= JS_Enum.JS_System.DataView OrElse dgvPlan.RowCount <= 0 Then Exit Sub
        Dim _dt As DataTable = PlanCalc("SI_spMasterPlan_IAV")
        If _dt Is Nothing Then Exit Sub
        For Each _r As DataRow In _dt.Rows
            ' Each returned row is matched to grid rows by SODRowID, and rows with no match keep
            ' their stock quantity.
            For _iRow As Integer = 0 To dgvPlan.RowCount - 1
                If Not dgvPlan.Item("SODRowID", _iRow).Value.Equals(_r("SODRowID")) Then Continue For
                ' With the flag set, the CellValueChanged raised by the next line returns at once,
                ' and PlanQtyCalc is then called directly. For example, RQ 100 with BA set to 30
                ' and MR and OR at 0 gives PR 70 on a row that rebalances into PR.
                _IsCalculating = True
                dgvPlan.Item("InvQtyBA", _iRow).Value = _r("InvQtyBA")
                PlanQtyCalc("InvQtyBA", _iRow)
                _IsCalculating = False
            Next
        Next
        ' The plan now differs from its detail lines, so a new split is needed before saving.
        _IsPlanChanged = True
        _IsPlanAdjusted = False
        sptDetail.SelectedTabIndex = 0
    End Sub
    Private Sub btnRSV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRSV.Click
        ' Runs only while adding or editing and only when the plan has rows.
        If Status <= JS_Enum.JS_System.DataView OrElse dgvPlan.RowCount <= 0 Then Exit Sub
        If CalcRSV() Then sptDetail.SelectedTabIndex = 0
    End Sub
    Private Sub btnPlanSum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlanSum.Click
        ' The required quantities of the plan are opened for editing while the plan is being edited.
        sptDetail.SelectedTabIndex = 0
        For Each _Col As String In New String() {"InvQtyRQ", "VolQtyRQ"}
            ' ReadOnly is true in view mode and false while adding or editing. Columns missing
            ' from the layout are skipped.
            If dgvPlan.Columns.Contains(_Col) Then dgvPlan.Columns(_Col).ReadOnly = (Status <= JS_Enum.JS_System.DataView)
        Next
    End Sub
    Private Sub btnIVB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        Dim _frm As New SI_frmMasterPlanIVB
        With _frm
            .BranchID = cmbBranchID.Text
            .MenuAllow = MenuAllow
            .ShowDialog(Me)
        End With
    End Sub
#End Region

#Region "Detail lines"
    Private Sub dgvSub_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
        Handles dgvPR.CellValueChanged, dgvMR.CellValueChanged, dgvOR.CellValueChanged
        Dim _Grid As JS_GridX = sender
        ' The handler serves all three detail grids and acts only on a real cell in add or edit
        ' mode.
        If e.ColumnIndex < 0 OrElse e.RowIndex < 0 OrElse Status <= JS_Enum.JS_System.DataView OrElse _Grid.CurrentCell Is Nothing Then Exit Sub
        ' Setting the paired cell below raises this event again, and the flag stops that nested
        ' call from converting back.
        If _IsCalculating Then Exit Sub
        Dim _Plan As DataRow = PlanRow(_Grid.Item("SODRowID", e.RowIndex).Value)
        If _Plan Is Nothing Then Exit Sub
        ' The factor comes from the plan line, not the detail row. A null factor gives 1, and zero
        ' or less is also treated as 1.
        Dim _Factor As Decimal = CDec(JS_fIsNull(_Plan("Factor"), 1))
        If _Factor <= 0 Then _Factor = 1
        _IsCalculating = True
        Try
            With _Grid
                Select Case .Columns(e.ColumnIndex).Name
                    Case "InvQty"
                        ' With factor 12, InvQty 5 gives VolQty 60 before rounding to the Vol
                        ' unit.
                        .Item("VolQty", e.RowIndex).Value = JS_fQtyRound(_Plan("VolUMID"), CDec(.Item("InvQty", e.RowIndex).Value * _Factor))
                    Case "VolQty"
                        .Item("InvQty", e.RowIndex).Value = JS_fQtyRound(_Plan("InvUMID"), CDec(.Item("VolQty", e.RowIndex).Value / _Factor))
                    Case "InvCost"
                        ' Costs go the opposite way to quantities and are not rounded. With factor
                        ' 12, InvCost 120 gives VolCost 10.
                        .Item("VolCost", e.RowIndex).Value = .Item("InvCost", e.RowIndex).Value / _Factor
                    Case "VolCost"
                        .Item("InvCost", e.RowIndex).Value = .Item("VolCost", e.RowIndex).Value * _Factor
                    Case "Date1"
                        ' When one date passes the other, the other date is moved to match, so the
                        ' pair stays ordered as CheckSub requires.
                        If DateDiff(DateInterval.Day, CDate(.Item("Date1", e.RowIndex).Value), CDate(.Item("Date2", e.RowIndex).Value)) < 0 Then .Item("Date2", e.RowIndex).Value = .Item("Date1", e.RowIndex).Value
                    Case "Date2"
                        If DateDiff(DateInterval.Day, CDate(.Item("Date1", e.RowIndex).Value), CDate(.Item("Date2", e.RowIndex).Value)) < 0 Then .Item("Date1", e.RowIndex).Value = .Item("Date2", e.RowIndex).Value
                End Select
            End With
        Finally
            _IsCalculating = False
        End Try
    End Sub
    Private Sub dgvMR_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvMR.CellMouseClick
        ' A production line gets its machine and dates from the machine schedule.
        If Status <= JS_Enum.JS_System.DataView OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        ' Only clicks on the MachineID column open the schedule.
        If Not dgvMR.Columns(e.ColumnIndex).Name.Equals("MachineID") Then Exit Sub
        Dim _Plan As DataRow = PlanRow(dgvMR.Item("SODRowID", e.RowIndex).Value)
        If _Plan Is Nothing Then Exit Sub
        Dim _frm As New SI_frmMasterPlanMachine
        With dgvMR
            _frm.BranchID = cmbBranchID.Text : _frm.SOMRowID = lblSOMRowID.Text
            ' Empty cells are sent to the dialog as empty text, zero or today.
            _frm.ItemID = _Plan("ItemID") : _frm.ItemName = JS_fIsNull(_Plan("ItemName"), "") : _frm.InvUMID = JS_fIsNull(_Plan("InvUMID"), "")
            _frm.MachineID = JS_fIsNull(.Item("MachineID", e.RowIndex).Value, "")
            _frm.InvQty = JS_fIsNull(.Item("InvQty", e.RowIndex).Value, 0)
            _frm.WorkHour = JS_fIsNull(.Item("WorkHour", e.RowIndex).Value, 0)
            _frm.Date1 = JS_fIsNull(.Item("Date1", e.RowIndex).Value, Today)
            _frm.Date2 = JS_fIsNull(.Item("Date2", e.RowIndex).Value, Today)
            If _frm.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' Each write raises CellValueChanged, so the Date1 and Date2 writes go through the
            ' date-ordering rule there.
            .Item("MachineID", e.RowIndex).Value = _frm.txtMachineID.Text
            .Item("WorkHour", e.RowIndex).Value = _frm.nudWorkHour.Value
            .Item("Date1", e.RowIndex).Value = _frm.cldDate1.Value
            .Item("Date2", e.RowIndex).Value = _frm.cldDate2.Value
        End With
    End Sub
    Private Sub dgvOR_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvOR.CellEnter
        ' The processor list is built when a processor cell is entered.
        If Status <= JS_Enum.JS_System.DataView OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        ' The list is loaded again each time a processor cell is entered in add or edit mode, with
        ' the same arguments GridPR uses.
        If Not dgvOR.Columns(e.ColumnIndex).Name.Equals("ObjectID") Then Exit Sub
        Dim _Col As JS_GridColComboEx = TryCast(dgvOR.Columns("ObjectID"), JS_GridColComboEx)
        If _Col IsNot Nothing Then DataLoad.JS_sObjectList(_Col, 2, 2)
    End Sub
#End Region
End Class
