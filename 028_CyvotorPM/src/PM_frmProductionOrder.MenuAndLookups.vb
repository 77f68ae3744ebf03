' Handles the production order form's calculation buttons, its grid context menu, and loading
' detail rows from a plan, a selection dialog or a barcode. Each path fills a DataTable from a
' stored procedure or query, then replaces or merges it into _dtF, _dtJ or _dtM. It then runs the
' matching QtyCalc routine row by row, raising _IsCalculating only around each call, and sometimes
' defaults StoreID from the profile combo. It ends by switching sptDetail to the tab that shows
' the result. The calculation buttons run BefDetail and then SaveF under a freshly generated
' RowID, and that RowID is then passed as @SessionID, so the procedure reads the rows just saved.
Imports DevComponents.DotNetBar
Imports Cyvotor.Libs
Imports Cyvotor.Dock
Imports System.Data.OleDb
Imports DevComponents.DotNetBar.Metro
Imports System.Windows.Forms
Partial Public Class PM_frmProductionOrder
    Inherits Cyvotor.Libs.JS_Form

#Region " --- Declare --- "

#End Region

#Region " --- Action --- "
    ''' <summary>
    ''' RowID is regenerated before SaveF so the saved detail and PM_spProductionOrderJ_Calc share
    ''' one session id. If BefDetail or SaveF fails, control jumps to EndMe, which still ends the
    ''' wait state and clears _IsFChange.
    ''' </summary>
    Private Sub btnCalcJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcJ.Click
        JS_ActionBar1.Wait(True)
        RowID = JS_NewID()
        If Not BefDetail() Then GoTo EndMe
        If Not SaveF() Then GoTo EndMe
        ' The procedure's result replaces _dtJ outright rather than merging, so earlier rows on
        ' this tab are discarded.
        _dtJ = JS_fReturnDataTable("PM_spProductionOrderJ_Calc", New String() {"@SessionID"}, New Object() {RowID}, True)
        dgvJ.DataSource = _dtJ

        JS_GridBarJ.Data = _dtJ
        Dim iRow As Integer
        For iRow = 0 To dgvJ.RowCount - 1
            ' _IsCalculating is True only while QtyCalcJ runs for this row and is reset straight
            ' after it.
            _IsCalculating = True
            Call QtyCalcJ("InvQty", iRow)
            _IsCalculating = False
        Next
        ' Tab 3 is the same tab RequiredCellJ selects when it finds errors.
        sptDetail.SelectedTabIndex = 3
EndMe:
        JS_ActionBar1.Wait(False)
        _IsFChange = False
    End Sub

    ''' <summary>
    ''' Keeps Amount, InvQty and InvUnit consistent for one row of dgvJ, depending on which column
    ''' changed. A quantity or unit change recomputes Amount, rounded to a whole number with
    ''' Decimal.Round's default to-even rule, so 3 × 1.5 = 4.5 becomes 4. An Amount change
    ''' recomputes InvUnit unrounded, so Amount 10 with InvQty 4 gives 2.5.
    ''' </summary>
    Private Sub QtyCalcJ(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvJ
            Select Case _ColName
                Case "InvQty", "InvUnit"
                    .Item("Amount", _iRow).Value() = Decimal.Round(.Item("InvQty", _iRow).Value * .Item("InvUnit", _iRow).Value, 0)
                Case "Amount"
                    ' A zero or negative quantity sets InvUnit to 0 instead of dividing by it.
                    If .Item("InvQty", _iRow).Value <= 0 Then
                        .Item("InvUnit", _iRow).Value = 0
                    Else
                        .Item("InvUnit", _iRow).Value = .Item("Amount", _iRow).Value / .Item("InvQty", _iRow).Value
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Validates every row of dgvJ without stopping at the first failure, so each bad cell gets its
    ''' own ErrorText. ErrorClear runs first so marks from an earlier pass do not linger. It returns
    ''' False if any row fails.
    ''' </summary>
    Private Function RequiredCellJ() As Boolean
        Dim iRow As Integer
        RequiredCellJ = True
        With dgvJ
            .ErrorClear()
            For iRow = 0 To .RowCount - 1
                If JS_fIsNull(.Item("StageID", iRow).Value(), "").Equals("") Then
                    .Item("StageID", iRow).ErrorText = "Ô này bắt buộc nhập."
                    RequiredCellJ = False
                End If
                ' Only non-admins must enter a positive InvQty; admins may save zero or negative
                ' quantities.
                If Not Common.JS_IsAdmin Then
                    If .Item("InvQty", iRow).Value() <= 0 Then
                        .Item("InvQty", iRow).ErrorText = "Ô này bắt buộc nhập."
                        RequiredCellJ = False
                    End If
                End If
                ' DateDiff by day counts calendar-day boundaries, so Date1 and Date2 on the same
                ' day give 0 and pass; only Date1 later than Date2 fails.
                If DateDiff(DateInterval.Day, CDate(.Item("Date1", iRow).Value), CDate(.Item("Date2", iRow).Value)) < 0 Then
                    .Item("Date1", iRow).ErrorText = "Từ ngày phải <= đến ngày."
                    RequiredCellJ = False
                End If
                ' Date1 before the document date fails. The error is also shown on cldDocumentDate
                ' through AP_Err. If both date checks fail, this message replaces the previous one
                ' on the Date1 cell.
                If DateDiff(DateInterval.Day, cldDocumentDate.Value, CDate(.Item("Date1", iRow).Value)) < 0 Then
                    .Item("Date1", iRow).ErrorText = "Lịch cung ứng NVL phải sau Ngày lập LSX"
                    Common.AP_Err.SetError(cldDocumentDate, .Item("Date1", iRow).ErrorText)
                    RequiredCellJ = False
                End If
            Next
        End With
        ' Brings the tab with the marked cells into view when validation fails.
        If Not RequiredCellJ Then sptDetail.SelectedTabIndex = 3
    End Function

    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        txtObjectName.Text = cmbObjectID.ColValue(1)
    End Sub

    Private Sub nudiApp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiApp.ValueChanged
        ' The display name comes from the "iApp" system list, keyed by the numeric value converted
        ' to a string.
        txtiAppName.Text = JS_fSystemListGet("iApp", nudiApp.Value().ToString())
    End Sub

    Private Sub cmbiStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbiStatus.SelectedIndexChanged
        txtiStatusName.Text = cmbiStatus.ColValue(1)
    End Sub

    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
    End Sub
#End Region

#Region " --- MenuAdd --- "
    ''' <summary>
    ''' Builds the five-item context menu for dgvF. Each item's Name is copied into its Tag, and
    ''' mnu_Click dispatches on that Tag. The "PNE" item is only visible when _PM.IsAllowPMChangeM
    ''' is set, and mnu_Click checks that flag again.
    ''' </summary>
    Private Sub MenuAdd()
        Dim cnu As ContextMenuStrip = New ContextMenuStrip()
        Dim itm As ToolStripMenuItem
        Dim i As Integer

        For i = 1 To 5
            itm = New ToolStripMenuItem()

            Select Case i
                Case 1
                    itm.Image = My.Resources.Add
                    itm.Text = "Kiểm tra số dư tồn kho"
                    itm.Name = "IVB"
                Case 2
                    itm.Image = My.Resources.Tag
                    itm.Text = "Kiểm tra Định mức"
                    itm.Name = "PNC"
                Case 3
                    itm.Image = My.Resources.Edit
                    itm.Text = "Mở xem Định mức"
                    itm.Name = "PNO"
                Case 4
                    itm.Image = My.Resources.Edit
                    itm.Text = "Thay đổi Nguyên vật liệu"
                    itm.Name = "PNE"
                    itm.Visible = _PM.IsAllowPMChangeM
                Case 5
                    itm.Image = My.Resources.Edit
                    itm.Text = "Phế liệu có thể thu hồi"
                    itm.Name = "PMS"
            End Select
            itm.Tag = itm.Name
            AddHandler itm.Click, AddressOf mnu_Click
            cnu.Items.Add(itm)
        Next
        dgvF.Menu(cnu)
        dgvF.IsUsedID = False
    End Sub
    ''' <summary>
    ''' Forwards the late-bound Tag of the clicked item to the string overload, so an action can
    ''' also be triggered by its tag without a menu click.
    ''' </summary>
    Private Sub mnu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        mnu_Click(sender.Tag)
    End Sub

    Private Sub mnu_Click(ByVal _Tag As String)
        Select Case _Tag
            Case "IVB"
                ' Reuses the existing button handler rather than duplicating its logic.
                btnIVB_Click(btnIVB, New System.EventArgs())
            Case "PNC"
                ' The check receives the grid plus the names of its item, color and size columns,
                ' not their values.
                Dim Ck As New ALL.PM_BOMCheck
                With Ck
                    .Grid = dgvF
                    .FItemID = "FItemID"
                    .FColorID = "FColorID"
                    .FItemSize = "FItemSize"
                    .Check()
                End With
            Case "PNO"
                ' Opens the PN menu of module PM filtered to the item, color and size of the
                ' current dgvF row.
                Dim Run As New Libs.JS_MenuRun
                With Run
                    .ModuleID = "PM"
                    .MenuID = "PN"
                    .ItemID = dgvF("FItemID", dgvF.CurrentCell.RowIndex).Value()
                    .ColorID = dgvF("FColorID", dgvF.CurrentCell.RowIndex).Value()
                    .ItemSize1 = dgvF("FItemSize", dgvF.CurrentCell.RowIndex).Value()
                    .IsThrilldown = True
                End With
                ALL.MenuAll.JS_TransOpen(Run)
            Case "PNE"
                ' Does nothing when CloseButton is set or the permission flag is off, matching the
                ' menu item's visibility rule.
                If Me.CloseButton OrElse Not _PM.IsAllowPMChangeM Then Exit Sub

                JS_sDelNone(_dtF, "FItemID")
                If dgvF.RowCount <= 0 Then Exit Sub
                ' Committing _dtM before the dialog means the RejectChanges on cancel reverts only
                ' the edits made inside the dialog, which works on the same DataTable object.
                _dtM.AcceptChanges()
                Dim fProductionOrderBOM As New OM.OM_frmProcessingOrderBOM
                With fProductionOrderBOM
                    ' Material editing uses the profile's StoreID2, while the scrap dialog and the
                    ' F and S defaults use StoreID1.
                    .StoreID = JS_fIsNull(cmbProfileID.ColValue("StoreID2"), "")
                    .DataF = _dtF
                    .DataM = _dtM
                    .MenuAllow = MenuAllow
                    If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                        _dtM.AcceptChanges()
                        _IsFChange = False
                        JS_sDelNone(_dtM, "MItemID")
                        sptDetail.SelectedTabIndex = 1
                    Else
                        _dtM.RejectChanges()
                    End If
                End With
            Case "PMS"
                If Me.CloseButton Then Exit Sub

                JS_sDelNone(_dtF, "FItemID")
                ' Same commit-then-dialog pattern as PNE, applied to _dtF so a cancel rolls back
                ' only the dialog's edits.
                _dtF.AcceptChanges()
                Dim fProductionOrderScrap As New OM.OM_frmProcessingOrderScrap
                With fProductionOrderScrap
                    .StoreID = JS_fIsNull(cmbProfileID.ColValue("StoreID1"), "")
                    .DataF = _dtF
                    .MenuAllow = MenuAllow
                    If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                        _dtF.AcceptChanges()
                        ' After an accepted scrap edit, both the F and S grids are reloaded from
                        ' _dtF before returning to tab 2.
                        LoadDetailF()
                        LoadDetailS()
                        _IsFChange = False
                        JS_sDelNone(_dtF, "FItemID")
                        sptDetail.SelectedTabIndex = 2
                    Else
                        _dtF.RejectChanges()
                    End If
                End With
        End Select
    End Sub
#End Region

#Region " --- LoadPP --- "
    ''' <summary>
    ''' Requires BefDetail to pass before the plan selection dialog opens. If the dialog returns no
    ''' selected row, the PP label keeps its old text but LoadPP still runs with the dialog's RowID.
    ''' </summary>
    Private Sub btnPP_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles btnPP.Click
        JS_ActionBar1.Wait(True)
        If Not BefDetail() Then GoTo EndMe
        Dim fProductionOrderPP As New OM.OM_frmProcessingOrderPP
        With fProductionOrderPP
            .MenuAllow = MenuAllow
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Dim drSelected As DataRow = .RowSelected
                If Not drSelected Is Nothing Then
                    lblPPID.Text = drSelected("DocumentID")
                End If
                LoadPP(.RowID)
            End If
        End With
EndMe:
        JS_ActionBar1.Wait(False)
    End Sub


    ''' <summary>
    ''' Merges the plan rows for the given session into the existing _dtF instead of replacing it.
    ''' Merge is called with preserveChanges True, and columns the form's table lacks are ignored.
    ''' The F and S grids are then reloaded and recalculated.
    ''' </summary>
    Private Sub LoadPP(ByVal _SessionID As String)

        Dim dt As New DataTable
        dt = JS_fReturnDataTable("PM_spProductionOrderF_PP", New String() {"@SessionID"}, New Object() {_SessionID}, True)

        _dtF.Merge(dt, True, MissingSchemaAction.Ignore)
        LoadDetailF()
        LoadDetailS()

        Dim iRow As Integer
        For iRow = 0 To dgvF.RowCount - 1
            _IsCalculating = True
            Call QtyCalcF("InvQty", iRow)
            ' StoreID takes the profile's StoreID1 when that value is not null; otherwise the row
            ' keeps the StoreID it already had.
            dgvF.Item("StoreID", iRow).Value() = JS_fIsNull(cmbProfileID.ColValue("StoreID1"), dgvF.Item("StoreID", iRow).Value())
            _IsCalculating = False
        Next
        Dim iSRow As Integer
        For iSRow = 0 To dgvS.RowCount - 1
            _IsCalculating = True
            Call QtyCalcS("InvQty", iSRow)
            dgvS.Item("StoreID", iSRow).Value() = JS_fIsNull(cmbProfileID.ColValue("StoreID1"), dgvS.Item("StoreID", iSRow).Value())
            _IsCalculating = False
        Next

        JS_sDelNone(_dtF, "FItemID")                                                        'Không cho phép xuống dòng trước mà không chọn đủ thông tin Hàng
        LockCell()
        sptDetail.SelectedTabIndex = 0
    End Sub
#End Region

#Region " --- Cal LSX M --- "
    ''' <summary>
    ''' Returns False at once when _PM.IsDenyPMOverPP is off. Otherwise the procedure is queried
    ''' with lblMRowID and whatever RowID currently holds. Any returned row means the order exceeds
    ''' the plan: the rows are shown as an error list, tab 0 is selected and True is returned.
    ''' </summary>
    Private Function IsOverPP() As Boolean
        If Not CBool(_PM.IsDenyPMOverPP) Then Return False
        IsOverPP = False
        Dim dt As New DataTable
        dt = JS_fReturnDataTable("PM_spProductionOrderF_OverPP", New String() {"@MRowID", "@SessionID"}, New Object() {lblMRowID.Text, RowID}, True)
        If dt.Rows.Count > 0 Then
            IsOverPP = True
            sptDetail.SelectedTabIndex = 0
            Dim ErrList As String = "Anh/Chị không được lập Lệnh sản xuất số lượng vượt quá số lượng Kế hoạch SX." & vbNewLine & _
            "Xem danh sách bên dưới để biết mặt hàng bị vượt quá số lượng KHSX"
            JS_sErrorList(dt, ErrList)
        End If
    End Function

    ''' <summary>
    ''' Mirrors btnCalcJ_Click for the materials tab. The only differences are that each row is also
    ''' passed to LockCellM and gets StoreID defaulted from the profile's StoreID2.
    ''' </summary>
    Private Sub btnCalcM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcM.Click
        JS_ActionBar1.Wait(True)
        RowID = JS_NewID()
        If Not BefDetail() Then GoTo EndMe
        If Not SaveF() Then GoTo EndMe

        _dtM = JS_fReturnDataTable("PM_spProductionOrderM_Calc", New String() {"@SessionID"}, New Object() {RowID}, True)
        dgvM.DataSource = _dtM
        JS_GridBarM.Data = _dtM
        Dim iRow As Integer
        For iRow = 0 To dgvM.RowCount - 1
            _IsCalculating = True
            Call QtyCalcM("InvQty", iRow)
            LockCellM(iRow)
            ' As with StoreID1 elsewhere, a null StoreID2 leaves the row's current StoreID
            ' unchanged.
            dgvM.Item("StoreID", iRow).Value() = JS_fIsNull(cmbProfileID.ColValue("StoreID2"), dgvM.Item("StoreID", iRow).Value())
            _IsCalculating = False
        Next
        sptDetail.SelectedTabIndex = 1
EndMe:
        JS_ActionBar1.Wait(False)
        _IsFChange = False
    End Sub
#End Region

#Region " --- LoadPPID --- "
    ''' <summary>
    ''' Reads a plan document id through the barcode dialog with TransID "PP". PPInfo fills the
    ''' header before LoadPPID replaces the detail, and the scanned id is shown in lblSOID.
    ''' </summary>
    Private Sub btnPPID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPPID.Click
        JS_ActionBar1.Wait(True)
        Dim fBarcodeRead As New ALL.JS_frmBarcodeRead
        With fBarcodeRead
            .TransID = "PP"
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                PPInfo(.EntryID)
                LoadPPID(.EntryID)
                lblSOID.Text = .EntryID
            End If
        End With
        JS_ActionBar1.Wait(False)
    End Sub

    Private Sub LoadPPID(ByVal _PPID As String)
        JS_sWait(True, "Vui lòng đợi . . .")
        ' Unlike LoadPP and LoadMQ, the result replaces _dtF entirely, and StoreID is not
        ' defaulted from the profile afterwards.
        _dtF = JS_fReturnDataTable("PM_spProductionOrderF_PPID", New String() {"@PPID"}, New Object() {_PPID}, True)
        LoadDetailF()
        LoadDetailS()

        Dim iRow As Integer
        For iRow = 0 To dgvF.RowCount - 1
            _IsCalculating = True
            Call QtyCalcF("InvQty", iRow)
            _IsCalculating = False
        Next
        Dim iSRow As Integer
        For iSRow = 0 To dgvS.RowCount - 1
            _IsCalculating = True
            Call QtyCalcS("InvQty", iSRow)
            _IsCalculating = False
        Next

        JS_sDelNone(_dtF, "FItemID")
        LockCell()
        sptDetail.SelectedTabIndex = 0
        JS_sWait(False, "")
    End Sub

    Private Sub PPInfo(ByVal _PPID As String)
        ' The plan document id is passed as the @PPID parameter rather than concatenated into the
        ' SQL text.
        Dim SQL As String = "SELECT * FROM PM_tblProductionPlan WHERE (DocumentID=@PPID)"
        Dim dt As New DataTable
        dt = JS_fReturnDataTable(SQL, New String() {"@PPID"}, New Object() {_PPID}, False)
        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                ' A null ExecutorID becomes an empty combo text.
                cmbExecutorID.Text = JS_fIsNull(.Item("ExecutorID"), "")
                txtMemoVN.Text = .Item("MemoVN")
            End With
        End If
    End Sub
#End Region

#Region " --- LoadMQ --- "
    ''' <summary>
    ''' Same pattern as btnPPID_Click, but rows come from the selection dialog. MQInfo receives the
    ''' dialog's EntryID, while LoadMQ receives its RowID.
    ''' </summary>
    Private Sub btnMQID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMQID.Click
        JS_ActionBar1.Wait(True)
        Dim fProductionOrderMQ As New OM.OM_frmProcessingOrderOQ
        With fProductionOrderMQ
            .MenuAllow = MenuAllow
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                MQInfo(.EntryID)
                LoadMQ(.RowID)
                lblSOID.Text = .EntryID
            End If
        End With
        JS_ActionBar1.Wait(False)
    End Sub

    Private Sub LoadMQ(ByVal _SessionID As String)
        JS_sWait(True, "Vui lòng đợi . . .")
        ' Pending row states in _dtF are committed before the merge, which LoadPP does not do.
        _dtF.AcceptChanges()
        Dim dt As New DataTable
        dt = JS_fReturnDataTable("PM_spProductionOrderF_MQ", New String() {"@SessionID"}, New Object() {_SessionID}, True)

        ' Merged with preserveChanges True and MissingSchemaAction.Ignore, as in LoadPP, after
        ' which F and S get the same recalculation and StoreID1 default.
        _dtF.Merge(dt, True, MissingSchemaAction.Ignore)
        LoadDetailF()
        LoadDetailS()

        Dim iRow As Integer
        For iRow = 0 To dgvF.RowCount - 1
            _IsCalculating = True
            Call QtyCalcF("InvQty", iRow)
            dgvF.Item("StoreID", iRow).Value() = JS_fIsNull(cmbProfileID.ColValue("StoreID1"), dgvF.Item("StoreID", iRow).Value())
            _IsCalculating = False
        Next
        Dim iSRow As Integer
        For iSRow = 0 To dgvS.RowCount - 1
            _IsCalculating = True
            Call QtyCalcS("InvQty", iSRow)
            dgvS.Item("StoreID", iSRow).Value() = JS_fIsNull(cmbProfileID.ColValue("StoreID1"), dgvS.Item("StoreID", iSRow).Value())
            _IsCalculating = False
        Next

        LockCell()
        sptDetail.SelectedTabIndex = 0
        JS_sWait(False, "")
    End Sub
#End Region

End Class
