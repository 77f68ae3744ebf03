' Wires the form's event handlers. Grid edits trigger quantity and cost recalculation, profile and
' object choices copy defaults into header fields, and buttons load finished-product and material
' rows from stored procedures into _dtF and _dtM. Most handlers return early while Status is 1 or
' lower, so defaults are copied only in higher statuses. The shared _IsCalculating flag is raised
' around programmatic grid writes, so dgvM's CellValueChanged handler does not run QtyCalcM or
' CostCalcM again in the middle of a calculation. Loading follows a fixed order: fill _dtF,
' rebuild the F and S grids, recalculate and lock each row, then stamp profile defaults; btnCalcM
' then builds the M rows after BefDetail and SaveF succeed.
Imports DevComponents.DotNetBar
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.Libs

Partial Public Class OM_frmProcessingFinished
    Inherits Libs.JS_Form

#Region "DataGridView ======================================================================================="
    ''' <summary>
    ''' Qty columns and cost columns each go to their own calculation. A negative ColumnIndex is
    ''' ignored, and nothing runs when the grid has no current cell.
    ''' </summary>
    Private Sub dgvM_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvM.CellValueChanged
        If (e.ColumnIndex < 0) Then Exit Sub
        If (Status <= 1) Then Exit Sub
        With dgvM
            If (.CurrentCell Is Nothing) Then Exit Sub
            Dim _ColumnName = .Columns(e.ColumnIndex).Name
            Select Case _ColumnName
                Case "Factor", "InvQty", "VolQty" 'Qty
                    ' If QtyCalcM changes another of these columns, the nested event exits here
                    ' instead of calculating again. The Finally resets the flag even if the
                    ' calculation throws; without it, every later edit would be ignored.
                    If (_IsCalculating = True) Then Exit Sub
                    _IsCalculating = True
                    Try
                        QtyCalcM(_ColumnName, e.RowIndex)
                    Finally
                        _IsCalculating = False
                    End Try
                Case "InvCost", "VolCost", "CostAmt" 'Cost
                    If (_IsCalculating = True) Then Exit Sub
                    _IsCalculating = True
                    Try
                        CostCalcM(_ColumnName, e.RowIndex)
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub

#End Region

#Region "ComboBox =========================================================================================="

#Region "Master Control ====================================================="
    ''' <summary>
    ''' The name from column 1 is shown in every status. The invoice fields and the debt account are
    ''' copied only when Status is above 1.
    ''' </summary>
    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        txtObjectName.Text = cmbObjectID.ColValue(1)
        If (Status <= 1) Then Exit Sub
        txtInvName.Text = cmbObjectID.ColValue("ObjectName")
        txtInvAddress.Text = cmbObjectID.ColValue("Address")
        txtTaxCode.Text = cmbObjectID.ColValue("TaxCode")
        txtInvForm.Text = cmbObjectID.ColValue("InvForm")
        txtInvCode.Text = cmbObjectID.ColValue("InvCode")
        txtInvSeri.Text = cmbObjectID.ColValue("InvSeri")
        cmbDebtAcctID.Text = CStr(cmbObjectID.ColValue("DebtPayAcctID"))
        ' Once a PM has been loaded (lblPMID is not empty), changing the object discards the rows
        ' in _dtF, because btnPM passes the object ID to its picker.
        If (Not lblPMID.Text.Equals("")) Then _dtF.Rows.Clear()

        ' A non-VAT object forces IsNoneVAT on and IsPost off. A VAT object leaves both checkboxes
        ' as they were.
        If (CBool(cmbObjectID.ColValue("IsNoneVAT")) = True) Then
            chkIsNoneVAT.Checked = True
            chkIsPost.Checked = False
        End If
    End Sub
#End Region

#Region "Details Control ===================================================="
    ''' <summary>
    ''' Each spinner shows the display name looked up from its own system-list category (iData,
    ''' iApp, iIEStatus) for the current value.
    ''' </summary>
    Private Sub nudiData_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudiData.ValueChanged
        txtiDataName.Text = Funs.JS_fSystemListGet("iData", nudiData.Value.ToString())
    End Sub
    Private Sub nudiApp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudiApp.ValueChanged
        txtiAppName.Text = Funs.JS_fSystemListGet("iApp", nudiApp.Value.ToString())
    End Sub
    Private Sub nudiStatus_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudiStatus.ValueChanged
        txtiStatusName.Text = Funs.JS_fSystemListGet("iIEStatus", nudiStatus.Value.ToString())
    End Sub

    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
        If (Status <= 1) Then Exit Sub
        ' Assigning nudiData.Value raises nudiData_ValueChanged when the value differs, which
        ' refreshes txtiDataName.
        nudiData.Value = CDec(cmbProfileID.ColValue("iData"))
        cmbVATAcctID.Text = CStr(cmbProfileID.ColValue("VATAcctID"))

        cmbJobID.Text = CStr(cmbProfileID.ColValue("JobID"))
        cmbCostID.Text = CStr(cmbProfileID.ColValue("CostID"))
        cmbACode1ID.Text = CStr(cmbProfileID.ColValue("ACode1ID"))
        cmbACode2ID.Text = CStr(cmbProfileID.ColValue("ACode2ID"))
        cmbACode3ID.Text = CStr(cmbProfileID.ColValue("ACode3ID"))
        cmbACode4ID.Text = CStr(cmbProfileID.ColValue("ACode4ID"))
        cmbACode5ID.Text = CStr(cmbProfileID.ColValue("ACode5ID"))
        cmbObjectID.Text = CStr(cmbProfileID.ColValue("ObjectID"))
        ' The profile's own IsNoneVAT and IsCheck1 are applied first. The object check below then
        ' overrides them, so a non-VAT object wins over a profile that posts.
        chkIsNoneVAT.Checked = CBool(cmbProfileID.ColValue("IsNoneVAT"))
        chkIsPost.Checked = CBool(cmbProfileID.ColValue("IsCheck1"))

        ' This reads whichever row cmbObjectID holds after its Text was set from the profile
        ' above.
        If (CBool(cmbObjectID.ColValue("IsNoneVAT")) = True) Then
            chkIsNoneVAT.Checked = True
            chkIsPost.Checked = False
        End If
    End Sub

#End Region


#End Region

#Region "DateTimePicker ===================================================================================="
    Private Sub cldDocumentDate_DateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cldDocumentDate.DateChanged
        ' The invoice date follows the document date only when Status is above 1; otherwise it is
        ' left unchanged.
        If (Status <= 1) Then Exit Sub
        cldInvDate.Value = cldDocumentDate.Value
    End Sub

#End Region

#Region "Button ============================================================================================"
    ''' <summary>
    ''' BefDetail must pass before the PM picker opens. On OK, the chosen RowID is loaded and kept
    ''' in lblPMID, which cmbObjectID_SelectedIndexChanged checks.
    ''' </summary>
    Private Sub btnPM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPM.Click
        If (BefDetail() = False) Then Exit Sub
        Dim _Form As New OM_frmProcessingFinishedOM()
        With _Form
            .MenuAllow = MenuAllow
            .ObjectID = cmbObjectID.Text
            If (.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
                LoadPM(.RowID)
                lblPMID.Text = .RowID
            End If
        End With
    End Sub

#End Region

#Region "Button Function ==================================================================================="
    ''' <summary>
    ''' Unlike IRSID, which replaces _dtF, this merges the PM rows into the existing _dtF. Pending
    ''' changes are kept (preserveChanges True), and columns that _dtF lacks are ignored, so loading
    ''' two PMs accumulates rows unless their keys match.
    ''' </summary>
    Private Sub LoadPM(ByVal _SessionID As String)
        Dim _dt As New DataTable
        _dt = Data.JS_fReturnDataTable("PM_spProductionFinishedF_PM", New String() {"@SessionID"}, New Object() {_SessionID}, True)
        _dtF.Merge(_dt, True, MissingSchemaAction.Ignore)
        LoadDetailF()
        LoadDetailS()
        With dgvF
            ' For each row: recalculate from InvQty, lock cells, then set StoreID, OffAcctID and
            ' ExpAcctID from JS_fIsNull, given the profile's StoreID1, AcctID1 or AcctID3 and the
            ' cell's current value. The flag stays raised for the whole row.
            For i = 0 To .RowCount - 1
                _IsCalculating = True
                QtyCalcF("InvQty", i)
                LockCellF(i)
                '-----------------------------------------------------------------------------------------------
                .Item("StoreID", i).Value = Funs.JS_fIsNull(cmbProfileID.ColValue("StoreID1"), .Item("StoreID", i).Value)
                .Item("OffAcctID", i).Value = Funs.JS_fIsNull(cmbProfileID.ColValue("AcctID1"), .Item("OffAcctID", i).Value)
                .Item("ExpAcctID", i).Value = Funs.JS_fIsNull(cmbProfileID.ColValue("AcctID3"), .Item("ExpAcctID", i).Value)
                _IsCalculating = False
            Next
        End With
        With Me.dgvS
            For i = 0 To .RowCount - 1
                Me._IsCalculating = True
                Me.QtyCalcS("InvQty", i)
                Me.LockCellS(i)
                '-----------------------------------------------------------------------------------------------
                .Item("StoreID", i).Value = Funs.JS_fIsNull(Me.cmbProfileID.ColValue("StoreID1"), .Item("StoreID", i).Value)
                .Item("OffAcctID", i).Value = Funs.JS_fIsNull(Me.cmbProfileID.ColValue("AcctID1"), .Item("OffAcctID", i).Value)
                .Item("ExpAcctID", i).Value = Funs.JS_fIsNull(Me.cmbProfileID.ColValue("AcctID3"), .Item("ExpAcctID", i).Value)
                Me._IsCalculating = False
            Next
        End With
        Subs.JS_sDelNone(_dtF, "FItemID")
        sptDetail.SelectedTabIndex = 0
    End Sub
    Private Sub btnCalcM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcM.Click
        _dtM.AcceptChanges()
        RowID = Funs.JS_NewID()
        If (BefDetail() = False) Then Exit Sub
        ' The calculation runs only after both BefDetail and SaveF return True.
        If (SaveF() = False) Then Exit Sub
        '-----------------------------------------------------------------------------------------------------
        _dtM = Data.JS_fReturnDataTable("PM_spProductionFinishedM_Calc", New String() {"@MRowID", "@SessionID"}, New Object() {lblMRowID.Text, RowID}, True)
        '-----------------------------------------------------------------------------------------------------
        With dgvM
            ' The result replaces _dtM and is rebound. M rows take their defaults from StoreID2
            ' and AcctID2 rather than the F/S fields, and get no ExpAcctID.
            CType(dgvM, Libs.JS_Grid).DataSource = _dtM
            For i = 0 To .RowCount - 1
                _IsCalculating = True
                QtyCalcM("InvQty", i)
                LockCellM(i)
                '-----------------------------------------------------------------------------------------------
                .Item("StoreID", i).Value = Funs.JS_fIsNull(cmbProfileID.ColValue("StoreID2"), .Item("StoreID", i).Value)
                .Item("OffAcctID", i).Value = Funs.JS_fIsNull(cmbProfileID.ColValue("AcctID2"), .Item("OffAcctID", i).Value)
                _IsCalculating = False
            Next
        End With
        ' _IsFChange is reset only after a successful Calc, and the view moves to tab 1.
        _IsFChange = False
        sptDetail.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' The procedure returns one row per item that exceeds its limit. Any returned row switches to
    ''' tab 0 and lists the items with a message that the stocked-in quantity may not exceed the LGC
    ''' quantity.
    ''' </summary>
    Private Function IsOverPM() As Boolean ' Tra ve gia tri True: Qty Nhap kho > Qty Xuat tru LGC
        ' Not on a Long is bitwise. A setting of 0 gives -1, which counts as True, so the function
        ' returns False; the check runs only when the value converts to -1, as Boolean True does.
        If (Not CLng(_OM.IsDenyOFOverOM)) Then Return False
        Dim _Is As Boolean = False
        Dim _Par() As String = {"@MRowID", "@SessionID"}
        Dim _Val() As Object = {lblMRowID.Text, RowID}
        Dim _dt As New DataTable
        _dt = Data.JS_fReturnDataTable("PM_spProductionFinishedF_OverPM", _Par, _Val, True)
        If (_dt.Rows.Count > 0) Then
            sptDetail.SelectedTabIndex = 0
            _Is = True
            Dim _Msg As String = "Số lượng sản phẩm nhập kho không được vượt quá số lượng sản phẩm của LGC." & vbCrLf _
                               & "Anh/Chị vui lòng xem danh sách bên dưới để biết mặt hàng bị vượt quá số lượng LGC"
            Subs.JS_sErrorList(_dt, _Msg)
        End If
        Return _Is
    End Function

    ''' <summary>
    ''' Same pattern as IsOverPM, but with no setting gate. It reports on tab 1 that consumed
    ''' material may not exceed the quantity issued.
    ''' </summary>
    Private Function IsOverME() As Boolean   ' Tra ve gia tri True: Qty Tieu hao > Qty Xuat tru LGC
        Dim _Is As Boolean = False
        Dim _Par() As String = {"@MRowID", "@SessionID"}
        Dim _Val() As Object = {lblMRowID.Text, RowID}
        Dim _dt As New DataTable
        _dt = Data.JS_fReturnDataTable("PM_spProductionFinishedM_OverME", _Par, _Val, True)
        If (_dt.Rows.Count > 0) Then
            sptDetail.SelectedTabIndex = 1
            _Is = True
            Dim _Msg As String = "Số lượng NVL tiêu hao không được vượt quá số lượng NVL đã xuất cho LGC." & vbCrLf _
                               & "Anh/Chị vui lòng xem danh sách bên dưới để biết NVL bị vượt quá số lượng đã xuất"
            Subs.JS_sErrorList(_dt, _Msg)
        End If
        Return _Is
    End Function
    ''' <summary>
    ''' Reads a request ID with TransID "IR". The busy message is cleared after the dialog closes,
    ''' whether or not OK was pressed.
    ''' </summary>
    Private Sub btnIRS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIRS.Click
        If (BefDetail() = False) Then Exit Sub
        Dim _Form As New ALL.JS_frmBarcodeRead
        JS_ActionBar1.Msg("Đang thực hiện...")
        With _Form
            .TransID = "IR"
            If (.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then IRSID(.EntryID)
        End With
        JS_ActionBar1.Msg("")
    End Sub
    Private Sub IRSID(ByVal _IRSID As String)
        '----------------------------------------------------------------------------------------------------------------- 
        _dtF = Data.JS_fReturnDataTable("PM_spProductionFinishedF_IRID", New String() {"@IRID", "@TransID", "@ObjectID"}, New Object() {_IRSID, TransID, cmbObjectID.Text}, True)
        '-----------------------------------------------------------------------------------------------------------------
        If (_dtF.Rows.Count <= 0) Then
            Subs.JS_sShowAlert("Anh/Chị nhập số YCNK sai, hoặc YCNK này Chưa Duyệt hoặc Đã Đóng.", "Thông báo")
        Else
            If (_dtF.Rows.Count > 0) Then
                ' The IRSMRowID of the first returned row is kept in lblIRSMRowID.
                lblIRSMRowID.Text = _dtF.Rows(0)("IRSMRowID")
            Else
                lblIRSMRowID.Text = ""
            End If
            ' The F and S grids are rebuilt, recalculated, locked and given profile defaults in
            ' the same way as in LoadPM.
            LoadDetailF()
            LoadDetailS()
            With dgvF
                For i = 0 To .RowCount - 1
                    _IsCalculating = True
                    QtyCalcF("InvQty", i)
                    LockCellF(i)
                    '-----------------------------------------------------------------------------------------------
                    .Item("StoreID", i).Value = Funs.JS_fIsNull(cmbProfileID.ColValue("StoreID1"), .Item("StoreID", i).Value)
                    .Item("OffAcctID", i).Value = Funs.JS_fIsNull(cmbProfileID.ColValue("AcctID1"), .Item("OffAcctID", i).Value)
                    .Item("ExpAcctID", i).Value = Funs.JS_fIsNull(cmbProfileID.ColValue("AcctID3"), .Item("ExpAcctID", i).Value)
                    _IsCalculating = False
                Next
            End With
            With Me.dgvS
                For i = 0 To .RowCount - 1
                    Me._IsCalculating = True
                    Me.QtyCalcS("InvQty", i)
                    Me.LockCellS(i)
                    '-----------------------------------------------------------------------------------------------
                    .Item("StoreID", i).Value = Funs.JS_fIsNull(Me.cmbProfileID.ColValue("StoreID1"), .Item("StoreID", i).Value)
                    .Item("OffAcctID", i).Value = Funs.JS_fIsNull(Me.cmbProfileID.ColValue("AcctID1"), .Item("OffAcctID", i).Value)
                    .Item("ExpAcctID", i).Value = Funs.JS_fIsNull(Me.cmbProfileID.ColValue("AcctID3"), .Item("ExpAcctID", i).Value)
                    Me._IsCalculating = False
                Next
            End With
            sptDetail.SelectedTabIndex = 0
        End If
    End Sub
    Private Sub btnPMID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPMID.Click
        ' Exits when JS_fErrorPro reports an error for cmbProfileID in the current Status.
        If (Funs.JS_fErrorPro(cmbProfileID, Status, "") = True) Then Exit Sub
        Dim _Form As New ALL.JS_frmBarcodeRead
        JS_ActionBar1.Msg("Đang thực hiện...")
        With _Form
            .TransID = "OM"
            If (.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
                ' PMInfo and LoadPMID receive the same entry ID, in that order. lblPMID is set
                ' last, so it still holds the previous value while both run.
                PMInfo(.EntryID)
                LoadPMID(.EntryID)
                lblPMID.Text = .EntryID
            End If
        End With
        JS_ActionBar1.Msg("")
    End Sub

#End Region

End Class
