' Fills a production-material form's tabs from sales orders, a bill-of-materials check and stock
' procedures. F lines come from an order picked in a dialog or read by barcode; they are merged
' into _dtF and recalculated row by row with _IsCalculating raised. The P buttons start a fresh
' RowID session, save F under it, rebuild _dtP through a stored procedure, then post the P
' requirements as an AP_ItemList under that same RowID so the BA and RS procedures can return
' quantities that are handed out to matching P lines. The M buttons follow the same pattern for
' the third tab through CalcM and InvQtyAVM.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Data
Imports Cyvotor.ALL

Partial Public Class PM_frmProductionMaterial
    Inherits Libs.JS_Form

#Region "Menu"
    ''' <summary>
    ''' Routes menu clicks by the sender's Tag, and unknown tags do nothing. PNO opens the PM/PN
    ''' menu in drill-down mode for the item, color and size on dgvF's current row, so dgvF must
    ''' have a current cell.
    ''' </summary>
    Private Sub mnu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim _mnu As JS_MenuRun
        Select Case sender.Tag
            Case "IVB"
                btnIVB_Click(btnIVB, e)
            Case "PNC"
                BomCheck()
            Case "PNO" 'PM_frmProductionMaterialNorm
                _mnu = New JS_MenuRun
                With _mnu
                    .ModuleID = "PM"
                    .MenuID = "PN"
                    .ItemID = CStr(dgvF("FItemID", dgvF.CurrentCell.RowIndex).Value())
                    .ColorID = CStr(dgvF("FColorID", dgvF.CurrentCell.RowIndex).Value())
                    .ItemSize1 = CInt(dgvF("FItemSize", dgvF.CurrentCell.RowIndex).Value())
                    .IsThrilldown = True
                End With
                MenuAll.JS_TransOpen(_mnu)
        End Select
    End Sub
#End Region

#Region "Func"
    ''' <summary>
    ''' Points the checker at dgvF and its item, color and size columns. A Check result of one or
    ''' more makes the function return False. The P buttons stop and show the first tab on False,
    ''' while the PNC menu ignores the result.
    ''' </summary>
    Private Function BomCheck() As Boolean
        Dim f As New PM_BOMCheck
        With f
            .Grid = dgvF
            .FItemID = "FItemID"
            .FColorID = "FColorID"
            .FItemSize = "FItemSize"
            If .Check >= 1 Then Return False
            Return True
        End With
    End Function
#End Region

#Region "Load SO"
    ''' <summary>
    ''' Only an OK result loads anything. The dialog's RowID is passed to LoadSO as the session ID
    ''' and then shown in lblSOID.
    ''' </summary>
    Private Sub btnSO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSO.Click
        With New OM.OM_frmProcessingOrderSO
            .MenuAllow = MenuAllow
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            LoadSO(.RowID)
            lblSOID.Text = .RowID
        End With
    End Sub


    ''' <summary>
    ''' Merge adds to or updates _dtF rather than replacing it, so lines loaded earlier stay, and
    ''' columns not already in _dtF are ignored. Each row is then recalculated from InvQty with
    ''' _IsCalculating raised only around QtyCalcF, and locked after the flag is cleared.
    ''' </summary>
    Private Sub LoadSO(ByVal _SessionID As String)
        Dim dt As New DataTable
        dt = JS_fReturnDataTable("PM_spProductionMaterialF_SO", _
                                 New String() {"@SessionID"}, _
                                 New Object() {_SessionID}, True)
        _dtF.Merge(dt, True, MissingSchemaAction.Ignore)
        dgvF.DataSource = _dtF
        For i As Integer = 0 To dgvF.RowCount - 1
            Me._IsCalculating = True
            QtyCalcF("InvQty", i)
            Me._IsCalculating = False
            LockCellF(i)
        Next
        JS_sDelNone(_dtF, "FItemID")
    End Sub

    ''' <summary>
    ''' Queries only when _PM.IsDenyPPOverSO is on and otherwise returns False at once. If the
    ''' over-SO procedure returns any row for this master and session, the first tab is selected and
    ''' those rows are listed with the message before True is returned.
    ''' </summary>
    Private Function IsOverSO(ByVal _SessionID As String) As Boolean 'Xem xet Hoach dinh san xuat co bi Qua So hay khong?
        If Not _PM.IsDenyPPOverSO Then Return False
        Dim GetOverSO As Boolean = False
        Dim dt As New DataTable
        dt = JS_fReturnDataTable("PM_spProductionMaterialF_OverSO", _
                                 New String() {"@MRowID", "@SessionID"}, _
                                 New Object() {lblMRowID.Text, _SessionID}, True)
        If dt.Rows.Count > 0 Then
            GetOverSO = True
            tabDetail.SelectedTabIndex = 0
            Dim _msg As String = "Anh/Chị không được làm Hoạch định với số lượng vượt quá số lượng Đơn hàng (SO)." & vbCrLf & _
                                 "Xem danh sách bên dưới để biết mặt hàng bị vượt quá số lượng SO"
            JS_sErrorList(dt, _msg)
        End If
        Return GetOverSO
    End Function
#End Region

#Region "Load SOID"
    Private Sub btnSOID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSOID.Click
        ' The wait bar covers the dialog and the load. It is cleared whether or not the read was
        ' confirmed.
        JS_ActionBar1.Wait(True)
        Dim _f As New ALL.JS_frmBarcodeRead
        With _f
            .TransID = "SO"
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                SOInfo(.EntryID)
                LoadSOID(.EntryID)
                lblSOID.Text = .EntryID
            End If
        End With
        JS_ActionBar1.Wait(False)
    End Sub

    ''' <summary>
    ''' Runs the same merge-and-recalculate pass as LoadSO but is keyed by order document ID through
    ''' its own procedure. Here LockCellF runs while _IsCalculating is still True.
    ''' </summary>
    Private Sub LoadSOID(ByVal _SOID As String)
        Dim dt As New DataTable
        dt = JS_fReturnDataTable("PM_spProductionMaterialF_SOID", _
                                 New String() {"@SOID"}, _
                                 New Object() {_SOID}, True)
        _dtF.Merge(dt, True, MissingSchemaAction.Ignore)
        dgvF.DataSource = _dtF
        For i As Integer = 0 To dgvF.RowCount - 1
            Me._IsCalculating = True
            QtyCalcF("InvQty", i)
            LockCellF(i)
            Me._IsCalculating = False
        Next
        JS_sDelNone(_dtF, "FItemID")
    End Sub

    ''' <summary>
    ''' Copies customer, executor and memo from the order header into the form. When no order has
    ''' that document ID, the fields keep their current values. Only ExecutorID falls back to an
    ''' empty string when null.
    ''' </summary>
    Private Sub SOInfo(ByVal _SOID As String)
        Dim sSQL As String
        sSQL = "SELECT * FROM SI_tblSellingOrder WHERE (DocumentID=@SOID)"
        Dim dt As New DataTable
        dt = JS_fReturnDataTable(sSQL, _
                                 New String() {"@SOID"}, _
                                 New Object() {_SOID}, False)
        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                cmbObjectID.Text = .Item("CusObjectID")
                cmbExecutorID.Text = JS_fIsNull(.Item("ExecutorID"), "")
                txtMemoVN.Text = .Item("MemoVN")
            End With
        End If
    End Sub
#End Region

   
#Region "Producti_Material F"   
    ''' <summary>
    ''' A new RowID starts a fresh session before anything is saved, since SaveF, the item lists and
    ''' the stock procedures all use it. The steps stop at the first failure: BefDetail, then the
    ''' BOM check (which shows the first tab), then CalcP. The second tab opens only when all three
    ''' succeed.
    ''' </summary>
    Private Sub btnPMF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPMF.Click
        RowID = JS_NewID()
        If Not BefDetail() Then Exit Sub
        If Not BomCheck() Then
            tabDetail.SelectedTabIndex = 0
            Exit Sub
        End If
        If CalcP() = False Then Exit Sub
        Me._IsFChange = False
        Me._IsPChange = True
        tabDetail.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' Reuses the RowID from the last CalcP, so _dtP must already have been built. InvQtyAVP must
    ''' run before InvQtyRSP because the RS pass posts each line's InvQtyBA.
    ''' </summary>
    Private Sub btnPAV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPAV.Click
        InvQtyAVP()
        InvQtyRSP()
        Me._IsFChange = False
        Me._IsPChange = True
        tabDetail.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' Does what btnPMF does, followed by both stock passes, all under one new RowID.
    ''' </summary>
    Private Sub btnAllF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllF.Click
        RowID = JS_NewID()
        If Not BefDetail() Then Exit Sub
        If Not BomCheck() Then
            tabDetail.SelectedTabIndex = 0
            Exit Sub
        End If
        If CalcP() = False Then Exit Sub
        InvQtyAVP()
        InvQtyRSP()
        Me._IsFChange = False
        Me._IsPChange = True
        tabDetail.SelectedTabIndex = 1
    End Sub
#End Region

#Region "Get InvQty Available"
    ''' <summary>
    ''' Posts every P line that has an item with its required quantity, and zeroes its InvQtyBA
    ''' first so lines that receive no stock end at zero. The BA procedure then returns one
    ''' available quantity per item, color and size, which is spread over the matching lines.
    ''' </summary>
    Private Sub InvQtyAVP()
        JS_ActionBar1.Wait(True)
        ' With no P lines it jumps straight to clearing the wait bar.
        If dgvP.RowCount <= 0 Then GoTo Finish
        'AP Alloc for BA
        Dim v As New AP_ItemList
        With dgvP
            For i As Integer = 0 To .RowCount - 1
                If CStr(JS_fIsNull(.Item("FItemID", i).Value, "")).Equals("") Then Continue For
                v.InvAcctID = "" 
                v.StoreID = ""
                v.LocationID = ""
                v.ItemID = CStr(.Item("FItemID", i).Value)
                v.ColorID = CStr(.Item("FColorID", i).Value)
                v.ItemSize = CInt(.Item("FItemSize", i).Value)
                v.InvQty = CDec(.Item("InvQtyRQ", i).Value)
                v.VolQty = 0
                v.RowAdd()
                .Item("InvQtyBA", i).Value = 0
            Next
        End With
        With v
            .SessionID = RowID
            .iData = 1
            ' The list is saved under RowID, the same session ID the BA procedure is then given.
            .Save()
        End With
        'AV BA
        Dim _dt As New DataTable
        _dt = JS_fReturnDataTable("PM_spProductionMaterialP_BA", _
                                  New String() {"@SessionID", "@BranchID", "@PBMRowID"}, _
                                  New Object() {RowID, cmbBranchID.Text, lblMRowID.Text}, True)
        Dim ItemID, ColorID, _RowID As String
        Dim ItemSize As Integer
        Dim InvQtyAV, InvQty, C1 As Decimal
        Dim iRow As Integer
        For Each r As DataRow In _dt.Rows
            ItemID = CStr(r.Item("ItemID"))
            ColorID = CStr(r.Item("ColorID"))
            ItemSize = CInt(r.Item("ItemSize"))
            InvQtyAV = CDec(r.Item("InvQtyAV"))
            C1 = InvQtyAV
            ' Selects the _dtP lines with the same item, color and size, in table order. The query
            ' re-runs on each Count and index. It still gives the same results because the loop
            ' only writes InvQtyBA, which is neither filtered nor selected.
            Dim sSQL = From t In _dtP _
                    Let RowID = CStr(t.Item("RowID")), _
                        FItemID = CStr(t.Item("FItemID")), _
                        FColorID = CStr(t.Item("FColorID")), _
                        FItemSize = CInt(t.Item("FItemSize")), _
                        InvQtyRQ = CDec(t.Item("InvQtyRQ")) _
                    Where FItemID = ItemID And FColorID = ColorID And FItemSize = ItemSize _
                    Select RowID, InvQtyRQ
            If sSQL.Count > 0 Then
                Dim i As Integer
                For i = 0 To sSQL.Count - 1
                    ' Each line takes the smaller of what remains and its required quantity, and
                    ' the remainder drops by the full requirement. With 10 available and lines
                    ' needing 6 and 7, the first gets 6 (C1 = 4), the second gets 4 (C1 = -3), and
                    ' any later matching line keeps 0.
                    If C1 > 0 Then
                        _RowID = sSQL(i).RowID
                        InvQty = sSQL(i).InvQtyRQ

                        ' The query returns values, not DataRows, so the row is found again by
                        ' RowID. A line not found is skipped and C1 is not reduced.
                        iRow = JS_fFindInTable(_dtP, "RowID", _RowID)
                        If iRow >= 0 Then
                            _dtP.Rows(iRow).Item("InvQtyBA") = IIf(C1 >= InvQty, InvQty, C1)
                            C1 -= InvQty
                        End If
                    End If
                Next
            End If
        Next
        ' Once all allocation is done, the lines are recalculated from InvQtyRQ and relocked, then
        ' the totals are refreshed.
        For i As Integer = 0 To dgvP.RowCount - 1
            Me._IsCalculating = True
            QtyCalcP("InvQtyRQ", i)
            LockCellP(i)
            Me._IsCalculating = False
        Next
        dgvP.Summary()
Finish:
        JS_ActionBar1.Wait(False)
    End Sub

    ''' <summary>
    ''' Follows the same pattern for the RS column, but each line is posted with the InvQtyBA just
    ''' allocated rather than its requirement, so it must run after InvQtyAVP. The RS procedure
    ''' receives only the session ID.
    ''' </summary>
    Private Sub InvQtyRSP()
        JS_ActionBar1.Wait(True)
        If dgvP.RowCount <= 0 Then GoTo Finish
        'AP Alloc for RS
        Dim v As New AP_ItemList
        With dgvP
            For i As Integer = 0 To .RowCount - 1
                If CStr(JS_fIsNull(.Item("FItemID", i).Value, "")).Equals("") Then Continue For
                v.InvAcctID = ""
                v.StoreID = ""
                v.LocationID = ""
                v.ItemID = CStr(.Item("FItemID", i).Value)
                v.ColorID = CStr(.Item("FColorID", i).Value)
                v.ItemSize = CInt(.Item("FItemSize", i).Value)
                v.InvQty = CDec(.Item("InvQtyBA", i).Value)
                v.VolQty = 0
                v.RowAdd()
                .Item("InvQtyRS", i).Value = 0
            Next
        End With
        'Requied WH Voucher
        With v
            .SessionID = RowID
            .iData = 1
            .Save()
        End With
        'Get InvQty Available
        Dim _dt As New DataTable
        _dt = JS_fReturnDataTable("PM_spProductionMaterialP_RS", _
                                  New String() {"@SessionID"}, _
                                  New Object() {RowID}, True)
        Dim ItemID, ColorID, _RowID As String
        Dim ItemSize As Integer
        Dim InvQtyAV, InvQty, C1 As Decimal
        Dim iRow As Integer
        For Each r As DataRow In _dt.Rows
            ItemID = CStr(r.Item("ItemID"))
            ColorID = CStr(r.Item("ColorID"))
            ItemSize = CInt(r.Item("ItemSize"))
            ' The returned InvQtyRS is the amount to share out, and each line's share is still
            ' capped by its InvQtyRQ, not by its InvQtyBA.
            InvQtyAV = CDec(r.Item("InvQtyRS"))
            C1 = InvQtyAV
            Dim sSQL = From t In _dtP _
                    Let RowID = CStr(t.Item("RowID")), _
                        FItemID = CStr(t.Item("FItemID")), _
                        FColorID = CStr(t.Item("FColorID")), _
                        FItemSize = CInt(t.Item("FItemSize")), _
                        InvQtyRQ = CDec(t.Item("InvQtyRQ")) _
                    Where FItemID = ItemID And FColorID = ColorID And FItemSize = ItemSize _
                    Select RowID, InvQtyRQ
            If sSQL.Count > 0 Then
                Dim i As Integer
                For i = 0 To sSQL.Count - 1
                    If C1 > 0 Then
                        _RowID = sSQL(i).RowID
                        InvQty = sSQL(i).InvQtyRQ

                        iRow = JS_fFindInTable(_dtP, "RowID", _RowID)
                        If iRow >= 0 Then
                            _dtP.Rows(iRow).Item("InvQtyRS") = IIf(C1 >= InvQty, InvQty, C1)
                            C1 -= InvQty
                        End If
                    End If
                Next
            End If
        Next
        ' Recalculates from InvQtyRS, but unlike the BA pass it does not relock the lines.
        For i As Integer = 0 To dgvP.RowCount - 1
            Me._IsCalculating = True
            QtyCalcP("InvQtyRS", i)
            Me._IsCalculating = False
        Next
        ' The current cell's editor, opened when the calculation bound the lines, takes the calculated value, so leaving
        ' the cell does not write the value read before the calculation back.
        dgvP.RefreshEdit()
        dgvP.Summary()
Finish:
        JS_ActionBar1.Wait(False)
    End Sub
#End Region

#Region "CalcP"
    ''' <summary>
    ''' Saves the F lines under RowID first and returns False if that fails, leaving _dtP untouched.
    ''' On success, _dtP is replaced rather than merged with the procedure's result for this session
    ''' and master, so earlier P allocations are gone until the stock passes run again.
    ''' </summary>
    Private Function CalcP() As Boolean
        If SaveF(RowID) = False Then Return False
        _dtP = JS_fReturnDataTable("PM_spProductionMaterialP_Calc", _
                                    New String() {"@SessionID", "@MRowID"}, _
                                    New Object() {RowID, lblMRowID.Text}, True)
        dgvP.DataSource = _dtP
        Return True
    End Function
#End Region

#Region "Producation_Material M"
    ''' <summary>
    ''' Unlike the F buttons, BefDetail runs before a new RowID is made, so a failed check keeps the
    ''' old session. CalcM's result is not checked, and the third tab is shown regardless.
    ''' </summary>
    Private Sub btnPMM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPMM.Click
        If Not BefDetail() Then Exit Sub
        RowID = Cyvotor.Libs.Funs.JS_NewID()
        CalcM()
        Me._IsPChange = False
        tabDetail.SelectedTabIndex = 2
    End Sub

    ''' <summary>
    ''' Reuses the current RowID, so CalcM must already have run under it.
    ''' </summary>
    Private Sub btnMAV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMAV.Click
        InvQtyAVM()
        Me._IsPChange = False
        tabDetail.SelectedTabIndex = 2
    End Sub

    ''' <summary>
    ''' Runs BefDetail, starts a new session, then runs CalcM and the stock pass, ending on the
    ''' third tab.
    ''' </summary>
    Private Sub btnAllM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllM.Click
        If Not BefDetail() Then Exit Sub
        RowID = JS_NewID()
        CalcM()
        InvQtyAVM()
        Me._IsPChange = False
        tabDetail.SelectedTabIndex = 2
    End Sub
#End Region

   
End Class
