' Drives a retail sales form: header controls are bound to the bds binding source, a master list
' is queried through a stored procedure, and the detail lines, stamp and VIP fields of the current
' master row are reloaded as that row changes. Me_Load must run first: it builds _Trans, _Entry
' and _Stamp, fills the lookup combos, builds both grids and then binds. Find replaces
' bds.DataSource. The bound lblMRowID and lblVIPRowID labels raise TextChanged, which feeds
' LockEntry, LoadDetail and LoadVIP. A Status above 1 freezes list navigation and is the only
' state in which detail-grid edits recalculate or add rows.
Imports Cyvotor.Libs
Imports DevComponents.DotNetBar


Partial Public Class RM_frmSellingItem
    Inherits JS_Form

    ''' <summary>
    ''' Formatting is enabled on every binding so values are converted for display. Each data member
    ''' must be a column of the table that Find puts into bds, or the binding fails when the data
    ''' source is set.
    ''' </summary>
    Private Sub Bind()
        lblStampID.DataBindings.Add("Text", bds, "StampID", True)
        lblMRowID.DataBindings.Add("Text", bds, "MRowID", True)
        txtDocumentID.DataBindings.Add("Text", bds, "DocumentID", True)
        cldDocumentDate.DataBindings.Add("Value", bds, "DocumentDate", True)
        txtMemoVN.DataBindings.Add("Text", bds, "MemoVN", True)
        txtMemoEG.DataBindings.Add("Text", bds, "MemoEG", True)

        ' Combos are bound by Text, so a stored code shows only if Me_Load has already put it in
        ' that combo's list.
        cmbProfileID.DataBindings.Add("Text", bds, "ProfileID", True)
        cmbBranchID.DataBindings.Add("Text", bds, "BranchID", True)
        cmbCusObjectID.DataBindings.Add("Text", bds, "ObjectID", True)
        cmbSalesmanID.DataBindings.Add("Text", bds, "SalesmanID", True)
        cmbDebtAcctID.DataBindings.Add("Text", bds, "DebtAcctID", True)
        cmbVATAcctID.DataBindings.Add("Text", bds, "VATAcctID", True)

        txtInvForm.DataBindings.Add("Text", bds, "InvForm", True)
        txtInvCode.DataBindings.Add("Text", bds, "InvCode", True)
        txtInvSeri.DataBindings.Add("Text", bds, "InvSeri", True)
        nudInvValue.DataBindings.Add("Value", bds, "InvValue", True)
        cldInvDate.DataBindings.Add("Value", bds, "InvDate", True)
        txtInvName.DataBindings.Add("Text", bds, "InvName", True)
        txtInvAddress.DataBindings.Add("Text", bds, "InvAddress", True)
        txtTaxCode.DataBindings.Add("Text", bds, "TaxCode", True)
        txtInvBuyer.DataBindings.Add("Text", bds, "InvBuyer", True)
        txtInvRemarks.DataBindings.Add("Text", bds, "InvRemarks", True)
        txtInvMode.DataBindings.Add("Text", bds, "InvMode", True)


        chkIsHadSV.DataBindings.Add("Checked", bds, "IsHadSV", True)
        chkIsLocked.DataBindings.Add("Checked", bds, "IsLocked", True)
        chkIsNoneVAT.DataBindings.Add("Checked", bds, "IsNoneVAT", True)

        ' Because this label is bound, each move to another record raises its TextChanged, which
        ' refreshes the unbound VIP fields through LoadVIP.
        lblVIPRowID.DataBindings.Add("Text", bds, "VIPRowID", True)
        nudBasePayAmt.DataBindings.Add("Value", bds, "BasePayAmt", True)

        cmbRetailID.DataBindings.Add("Text", bds, "RetailID", True)
        cmbShiftID.DataBindings.Add("Text", bds, "ShiftID", True)

    End Sub

    ''' <summary>
    ''' Called after each Find: the action bar gets status 1 when the result has rows and 0 when it
    ''' is empty.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub

    ''' <summary>
    ''' On first activation only, each strip is switched to another tab and back, so every tab page
    ''' has been displayed once. OpenMRowID then runs on every activation.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Not _ControlCreated Then
            sptList.SelectedTabIndex = 1
            sptBarcode.SelectedTabIndex = 1
            sptBarcode.SelectedTabIndex = 0
            sptDetail.SelectedTabIndex = 1
            sptDetail.SelectedTabIndex = 0
            sptList.SelectedTabIndex = 0
            _ControlCreated = True
        End If
        OpenMRowID()
    End Sub

    ''' <summary>
    ''' Handles a drill-down request once: the flag is cleared before querying, so later activations
    ''' do not repeat it. The grid's current filter is kept and ANDed with the requested MRowID,
    ''' whose quotes are doubled, e.g. A'1 becomes G.MRowID='A''1'. Nothing happens while Status is
    ''' above 1, so a record being edited is not replaced.
    ''' </summary>
    Private Sub OpenMRowID()
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then Exit Sub
        If Not MenuRun.IsThrilldown Then Exit Sub
        MenuRun.IsThrilldown = False
        dgvList.FindClear()
        Dim _Where As String = dgvList.SQLException
        If _Where.Equals("") Then
            _Where = " WHERE (G.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
        Else
            _Where = " WHERE " & _Where & " AND (G.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
        End If
        Find(_Where)
        sptList.SelectedTabIndex = 1
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' All digit, multi-zero and dot buttons share one handler.
        AddHandler btnNumbad0.Click, AddressOf btnNumbad_Click
        AddHandler btnNumbad00.Click, AddressOf btnNumbad_Click
        AddHandler btnNumbad000.Click, AddressOf btnNumbad_Click
        AddHandler btnNumbad1.Click, AddressOf btnNumbad_Click
        AddHandler btnNumbad2.Click, AddressOf btnNumbad_Click
        AddHandler btnNumbad3.Click, AddressOf btnNumbad_Click
        AddHandler btnNumbad4.Click, AddressOf btnNumbad_Click
        AddHandler btnNumbad5.Click, AddressOf btnNumbad_Click
        AddHandler btnNumbad6.Click, AddressOf btnNumbad_Click
        AddHandler btnNumbad7.Click, AddressOf btnNumbad_Click
        AddHandler btnNumbad8.Click, AddressOf btnNumbad_Click
        AddHandler btnNumbad9.Click, AddressOf btnNumbad_Click
        AddHandler btnDot.Click, AddressOf btnNumbad_Click

        ' These are created before any bound label changes, because LockEntry and LoadDetail use
        ' _Entry and _Stamp.
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)

        ComboAP.JS_sAPProfileList(cmbProfileID, TransID)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        DataLoad.JS_sObjectList(cmbCusObjectID, 2, 1)
        DataLoad.JS_sObjectList(cmbSalesmanID, 0, 3)
        ComboAP.JS_sAPSystemList(cmbVIPTypeID, "VIPTypeID", "")
        RM_sRetailList(cmbRetailID)
        ComboHR.JS_sHCShiftList(cmbShiftID, "", True)

        ComboCF.JS_sCFAccountList(cmbDebtAcctID, "(IsDebt=1)", True, True)
        ComboCF.JS_sCFAccountList(cmbVATAcctID, "(IsVAT=1)", True, True)

        ' Both grids are built before dgvList.Find and before the bindings are attached.
        Grid()
        GridDetail()

        dgvList.Find()
        Bind()

        ' Each print entry is keyed by "GJ" or "Inv" with its own Ctrl shortcut.
        JS_ActionBar1.SubMenuAdd("Print", "Phiếu hạch toán", "GJ", eShortcut.CtrlG)
        JS_ActionBar1.SubMenuAdd("Print", "Hóa đơn GTGT", "Inv", eShortcut.CtrlH)

        ' The invoice value accepts only non-negative whole numbers, shown without separators.
        nudInvValue.Minimum = 0
        nudInvValue.DecimalPlaces = 0
        nudInvValue.ThousandsSeparator = False

    End Sub

    ''' <summary>
    ''' Ctrl+1..4 switch list/detail tabs. Ctrl+1 is ignored while Status is above 1, so the list
    ''' cannot be reopened mid-edit. F2, F3 and F4 move focus only to fields that are enabled.
    ''' </summary>
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.NumPad1, Keys.D1
                    If Status > 1 Then Exit Sub
                    sptList.SelectedTabIndex = 0
                Case Keys.NumPad2, Keys.D2
                    sptList.SelectedTabIndex = 1
                Case Keys.NumPad3, Keys.D3
                    sptDetail.SelectedTabIndex = 0
                Case Keys.NumPad4, Keys.D4
                    sptDetail.SelectedTabIndex = 1
                Case Keys.M
                    txtVIPMobile.Focus()
            End Select
        Else
            If e.KeyCode = Keys.F2 Then
                If txtItemSeri.Enabled Then txtItemSeri.Focus()
            ElseIf e.KeyCode = Keys.F3 Then
                If nudBasePayAmt.Enabled Then nudBasePayAmt.Focus()
            ElseIf e.KeyCode = Keys.F4 Then
                If txtVIPMobile.Enabled Then txtVIPMobile.Focus()
            End If
        End If
    End Sub

    Private Sub sptList_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles sptList.SelectedTabChanged
        ' Selecting the list tab while Status is above 1 is bounced back to tab 1. That assignment
        ' re-enters this handler, where the Status check stops a second reload.
        If Status > 1 AndAlso sptList.SelectedTabIndex = 0 Then sptList.SelectedTabIndex = 1
        If sptList.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub
            LoadDetail(lblMRowID.Text)
        End If
    End Sub

    ''' <summary>
    ''' LockEntry runs on every row change. Detail is queried only when the detail tab is showing,
    ''' so browsing the list does not load lines for each row; switching tabs loads them later.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub
        LockEntry()
        If sptList.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub lblVIPRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblVIPRowID.TextChanged
        LoadVIP(lblVIPRowID.Text)
    End Sub



    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere)
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        sptList.SelectedTabIndex = 1
    End Sub

    Private Sub Find(ByVal _Where As String)
        Dim _Ss As New JS_Session
        With _Ss
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With
        Dim aPara() As String = {"@SessionID", "@Where", "@OutputName"}
        Dim aValue() As Object = {RowID, _Where, JS_OutputName}
        _dt = Data.JS_fReturnDataTable("RM_spSellingItem_Find", aPara, aValue, True)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds

        ' Setting the data source also resets the current row, which updates the bound labels and
        ' their handlers.
        dgvList.DataSource = bds
        LockEdit()
        If sptList.SelectedTabIndex <> 0 Then
            LoadDetail(lblMRowID.Text)
        End If
    End Sub

    ''' <summary>
    ''' The grid source is cleared before being reassigned, so the new table is rebound even if the
    ''' grid held the previous one. The stamp uses lblMRowID.Text, which the callers also pass in.
    ''' Read-only rows and totals are applied after the data arrives.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtD = Data.JS_fReturnDataTable("RM_spSellingItemDetail_Load", _
                                        New String() {"@MRowID"}, _
                                        New Object() {_MRowID}, True)
        dgvDetail.DataSource = Nothing
        dgvDetail.DataSource = _dtD
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet()
        LockCell()
        Summary()
    End Sub

    ''' <summary>
    ''' Null columns fall back to empty text, and Birthday falls back to today. If no VIP row is
    ''' found, the fields are cleared and the VIP type goes back to the first list entry.
    ''' </summary>
    Private Sub LoadVIP(ByVal _VIPRowID As String)
        Dim _dtV As New DataTable
        _dtV = Data.JS_fReturnDataTable("RM_spVIPList_Get", New String() {"@VIPRowID"}, New Object() {_VIPRowID}, True)
        If _dtV.Rows.Count > 0 Then
            txtVIPName.Text = Cyvotor.Libs.Funs.JS_fIsNull(_dtV.Rows(0).Item("VIPName"), "")
            cldBirthday.Value = Cyvotor.Libs.Funs.JS_fIsNull(_dtV.Rows(0).Item("Birthday"), Today)
            txtVIPAddress.Text = Cyvotor.Libs.Funs.JS_fIsNull(_dtV.Rows(0).Item("VIPAddress"), "")
            txtVIPMobile.Text = Cyvotor.Libs.Funs.JS_fIsNull(_dtV.Rows(0).Item("VIPMobile"), "")
            cmbVIPTypeID.Text = Cyvotor.Libs.Funs.JS_fIsNull(_dtV.Rows(0).Item("VIPTypeID"), "")
            txtVIPEmail.Text = Cyvotor.Libs.Funs.JS_fIsNull(_dtV.Rows(0).Item("VIPEmail"), "")
        Else
            txtVIPName.Text = ""
            cldBirthday.Value = Today
            txtVIPAddress.Text = ""
            txtVIPMobile.Text = ""
            txtVIPEmail.Text = ""
            cmbVIPTypeID.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' A row with iLock above 0 becomes read-only. Every other row is set writable explicitly, so
    ''' each row's state follows its own iLock value.
    ''' </summary>
    Private Sub LockCell()
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                If .Item("iLock", i).Value > 0 Then
                    .Rows(i).ReadOnly = True
                Else
                    .Rows(i).ReadOnly = False
                End If
            Next
        End With
    End Sub

#Region "Other"
    ''' <summary>
    ''' _Entry is reloaded for the current MRowID with the form's status and menu rights. Edit and
    ''' delete are allowed only if the rights permit and the entry is neither closed nor locked. A
    ''' checked IsHadSV then disables both regardless.
    ''' </summary>
    Private Sub LockEntry()
        With _Entry
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            JS_ActionBar1.DelEnable = CanDel AndAlso Not .IsClosed AndAlso Not .IsLocked
            JS_ActionBar1.EditEnable = CanEdit AndAlso Not .IsClosed AndAlso Not .IsLocked
        End With
        If chkIsHadSV.Checked Then
            JS_ActionBar1.DelEnable = False
            JS_ActionBar1.EditEnable = False
        End If
    End Sub

    ''' <summary>
    ''' Outside edit mode, checking IsHadSV disables edit and delete. Unchecking restores them from
    ''' _Entry's CanDel/CanEdit.
    ''' </summary>
    Private Sub chkIsHadSV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsHadSV.CheckedChanged
        If Status > 1 Then Exit Sub
        If chkIsHadSV.Checked Then
            JS_ActionBar1.DelEnable = False
            JS_ActionBar1.EditEnable = False
        Else
            JS_ActionBar1.DelEnable = _Entry.CanDel
            JS_ActionBar1.EditEnable = _Entry.CanEdit
        End If
    End Sub

#End Region

#Region "Detail"
    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        ' The error path also clears _IsCalculating; otherwise one failed calculation would block
        ' all later recalculation.
        On Error GoTo ErrDate
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub
        With dgvDetail
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _ColName As String = .Columns(e.ColumnIndex).Name
            Select Case _ColName
                ' Choosing an item copies its unit, VAT, flags and stock account from the column's
                ' selected row. Cost, sales and discount accounts come from the profile combo's
                ' AcctID2-4, and the store comes from _RM. The price is then recalculated.
                Case "ItemID"
                    Dim _Col As JS_GridColComboEx = CType(.Columns(e.ColumnIndex), JS_GridColComboEx)
                    If _Col.SelectedIndex < 0 Then Exit Sub
                    .Item("ItemName", e.RowIndex).Value = _Col.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = _Col.ColValue("InvUMID")
                    .Item("VATID", e.RowIndex).Value = _Col.ColValue("OutVATID")
                    .Item("iItem", e.RowIndex).Value = _Col.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = _Col.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = _Col.ColValue("IsSize")
                    .Item("IsSeri", e.RowIndex).Value = _Col.ColValue("IsSeri")
                    .Item("InvAcctID", e.RowIndex).Value = _Col.ColValue("InvAcctID")
                    .Item("CostAcctID", e.RowIndex).Value = Cyvotor.Libs.Funs.JS_fIsNull(cmbProfileID.ColValue("AcctID2"), "")
                    .Item("SaleAcctID", e.RowIndex).Value = Cyvotor.Libs.Funs.JS_fIsNull(cmbProfileID.ColValue("AcctID3"), "")
                    .Item("DiscAcctID", e.RowIndex).Value = Cyvotor.Libs.Funs.JS_fIsNull(cmbProfileID.ColValue("AcctID4"), "")
                    .Item("StoreID", e.RowIndex).Value = _RM.StoreID
                    SellPrice(e.RowIndex)
                Case "ColorID", "ItemSize"
                    SellPrice(e.RowIndex)
                Case "InvQty", "InvUnit", "BaseAmtBefDisc", _
                    "DiscPercent", "BaseAmtDisc", _
                    "VATID", "BaseAmtVAT"
                    ' The calc routines write other cells of the same row, which raises this event
                    ' again. The flag makes those nested events return at once. For example,
                    ' editing InvQty runs AmtCalc once, and the amounts it writes are not
                    ' recalculated again.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Select Case _ColName
                        Case "InvQty", "InvUnit", "BaseAmtBefDisc"
                            AmtCalc(_ColName, e.RowIndex)
                        Case "DiscPercent", "BaseAmtDisc"
                            DiscCalc(_ColName, e.RowIndex)
                        Case "VATID", "BaseAmtVAT"
                            VATCalc(_ColName, e.RowIndex)
                    End Select
                    _IsCalculating = False
            End Select
        End With
        Exit Sub

ErrDate:
        _IsCalculating = False
        Subs.JS_sShowAlert(Err.Description, "Thông báo")
    End Sub

    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If Status <= 1 Then Exit Sub
        With dgvDetail
            ' Only the last row counts: once it has a non-empty ItemID, a new blank row is
            ' appended after it.
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If .Item("ItemID", e.RowIndex).Value Is DBNull.Value OrElse .Item("ItemID", e.RowIndex).Value = "" Then Exit Sub
            DataAddRow()
        End With
    End Sub

    ''' <summary>
    ''' When the grid is empty in edit mode, clicking it adds the first line, but only after
    ''' BefDetail succeeds.
    ''' </summary>
    Private Sub dgvDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Click
        If Status <= 1 Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRow()
    End Sub


    ''' <summary>
    ''' Entering the grid by keyboard gives the same first-line behaviour as clicking.
    ''' </summary>
    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Enter
        If Status <= 1 Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRow()
    End Sub

#End Region


End Class
