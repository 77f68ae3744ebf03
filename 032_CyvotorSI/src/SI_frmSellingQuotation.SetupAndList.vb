' Runs the list-and-detail browsing side of the selling quotation form. Me_Load fills the lookup
' combos, configures both grids, binds header controls to bds and adds the copy submenu and status
' button. Find runs a branch session save and then the find procedure, and points bds, the action
' bar and dgvList at the result. The binding on lblMRowID drives reloads: a record change
' refreshes entry state through LockEntry, and LoadDetail refills dgvDetail when the detail tab is
' shown. While Status is above 1, the tab, record-change and drill-down handlers skip their
' reloads and keep the list tab from being reached.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.DataLoad
Imports Cyvotor.Libs.ComboAP
Imports Cyvotor.Libs.ComboCF
Imports Cyvotor.ALL

Partial Public Class SI_frmSellingQuotation
    Inherits JS_Form

    '+-----------------------------------------------------------------------------
    '| LoadForm
    '+-----------------------------------------------------------------------------
    Private Sub Grid()
        Dim _Col As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseAdvMenu = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            ' The period, iStatus below 2 and not-closed condition is built from the current
            ' _AP.PeriodID each time Grid runs, so a later period change is not reflected until
            ' Grid runs again.
            .SQLNoRow = "(S.PeriodID='" & _AP.PeriodID & "') AND (S.iStatus<2) AND (S.IsClosed=0)"
            .SQLException = ""
            ' Users with iPri above 1 get a creator filter on their own JS_UserID. OpenMRowID
            ' reads SQLException back and prepends it, so this restriction also holds for
            ' drill-down searches.
            If iPri > 1 Then
                .SQLException = "(S.CreatorID='" & JS_UserID & "')"
            End If
        End With
    End Sub

    Private Sub GridDetail()
        Dim _Col As New JS_GridCol(MenuID & "D", dgvDetail)
        Dim _ItemID, _ColorID, _VatID As JS_GridColComboEx
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode() = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With

        ' These lookups need columns with exactly these names in the layout loaded for MenuID &
        ' "D". The VAT list is limited to IsOutput=1 rows.
        _ItemID = CType(dgvDetail.Columns("ItemID"), JS_GridColComboEx)
        JS_sItemList(_ItemID, 2)
        _ColorID = CType(dgvDetail.Columns("ColorID"), JS_GridColComboEx)
        JS_sCFColorList(_ColorID, , True)
        _VatID = CType(dgvDetail.Columns("VATID"), JS_GridColComboEx)
        JS_sCFVATList(_VatID, "(IsOutput=1)", True)

        ' IIf evaluates both branches and returns Object, which is narrowed to Byte here. For
        ' example, with IsPriceMatrixSO and IsLockedPrice both True and a user who is neither
        ' admin nor CanAP, the result is 1 and the four price columns are made read-only. An admin
        ' gets 0, and the columns keep the grid's editable default.
        Dim _Status As Byte = IIf(_SI.IsPriceMatrixSO AndAlso _SI.IsLockedPrice AndAlso Not JS_IsAdmin AndAlso Not CanAP, 1, 0)
        If _Status = 1 Then
            'Lock ProductPrice
            With dgvDetail
                .Columns("InvUnit").ReadOnly = True
                .Columns("InvUnit").HeaderCell.Tag = "T"
                .Columns("VolUnit").ReadOnly = True
                .Columns("VolUnit").HeaderCell.Tag = "T"
                .Columns("OrglAmtBefDisc").ReadOnly = True
                .Columns("OrglAmtBefDisc").HeaderCell.Tag = "T"
                .Columns("BaseAmtBefDisc").ReadOnly = True
                .Columns("BaseAmtBefDisc").HeaderCell.Tag = "T"
            End With
        End If

        ' _Status is reused for the discount lock, which is decided independently of the price
        ' lock under the same admin/CanAP exemption.
        _Status = IIf(_SI.IsDiscMatrixSO AndAlso _SI.IsLockedDisc AndAlso Not JS_IsAdmin AndAlso Not CanAP, 1, 0)
        If _Status = 1 Then
            'Lock Discount
            With dgvDetail
                .Columns("DiscPercent").ReadOnly = True
                .Columns("DiscPercent").HeaderCell.Tag = "T"
                .Columns("OrglAmtDisc").ReadOnly = True
                .Columns("OrglAmtDisc").HeaderCell.Tag = "T"
                .Columns("BaseAmtDisc").ReadOnly = True
                .Columns("BaseAmtDisc").HeaderCell.Tag = "T"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Each Add registers a new binding, so Bind must run only once per form; binding the same
    ''' property twice raises ArgumentException. The lblMRowID binding is what raises
    ''' lblMRowID_TextChanged when bds moves to another record.
    ''' </summary>
    Private Sub Bind()
        'EntryPartnerDate
        lblMRowID.DataBindings.Add("Text", bds, "MRowID", True)
        lblStampID.DataBindings.Add("Text", bds, "StampID", True)
        txtDocumentID.DataBindings.Add("Text", bds, "DocumentID", True)
        cldDocumentDate.DataBindings.Add("Value", bds, "DocumentDate", True)
        txtMemoVN.DataBindings.Add("Text", bds, "MemoVN", True)
        txtMemoEG.DataBindings.Add("Text", bds, "MemoEG", True)
        cmbProfileID.DataBindings.Add("Text", bds, "ProfileID", True)
        cmbBranchID.DataBindings.Add("Text", bds, "BranchID", True)
        cmbObjectID.DataBindings.Add("Text", bds, "ObjectID", True)
        cmbSalesmanID.DataBindings.Add("Text", bds, "SalesmanID", True)
        cmbPaymentID.DataBindings.Add("Text", bds, "PaymentID", True)
        nudiSQType.DataBindings.Add("Text", bds, "iSQType", True)
        nudiApp.DataBindings.Add("Text", bds, "iApp", True)
        nudiStatus.DataBindings.Add("Text", bds, "iStatus", True)
        cmbOrglID.DataBindings.Add("Text", bds, "OrglID", True)
        nudOrglRate.DataBindings.Add("Value", bds, "OrglRate", True)
        cmbDevNationID.DataBindings.Add("Text", bds, "DevNationID", True)
        cldDevPRDate.DataBindings.Add("Value", bds, "DevPRDate", True)
        txtDevAddress.DataBindings.Add("Text", bds, "DevAddress", True)
        txtDevName.DataBindings.Add("Text", bds, "DevName", True)
        txtDevPayment.DataBindings.Add("Text", bds, "DevPayment", True)
        txtDevPRNumber.DataBindings.Add("Text", bds, "DevPRNumber", True)
        txtDevReceiver.DataBindings.Add("Text", bds, "DevReceiver", True)
        txtDevShipper.DataBindings.Add("Text", bds, "DevShipper", True)

    End Sub

    Private Sub LockEdit()
        ' Called after every Find so the action bar status follows whether the new result is
        ' empty.
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub

    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' This only runs on the first activation. It walks SuperTabControl2 through tabs 2, 1 and
        ' 0 and ends on list tab 0 of SuperTabControl1. Selecting tab 1 on the way raises
        ' SelectedTabChanged, which loads detail for the current record unless Status is above 1.
        If Not _ControlCreated Then
            SuperTabControl1.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 2
            SuperTabControl2.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 0
            SuperTabControl3.SelectedTabIndex = 0
            SuperTabControl1.SelectedTabIndex = 0
            _ControlCreated = True
        End If

        OpenMRowID()
    End Sub

    Private Sub OpenMRowID()
        ' IsThrilldown is cleared before the search, so a drill-down request is served only once
        ' even though Activated fires repeatedly. For example, RowID X with a creator filter gives
        ' " WHERE (S.CreatorID='u') AND (S.MRowID='X')", and with no filter gives " WHERE
        ' (S.MRowID='X')".
        If Status > 1 Then Return
        If MenuRun Is Nothing Then Return
        If Not MenuRun.IsThrilldown Then Return

        MenuRun.IsThrilldown = False
        dgvList.FindClear()

        Dim _Where As String = dgvList.SQLException

        If _Where.Equals("") Then
            _Where = " WHERE (S.MRowID='" & MenuRun.RowID & "')"
        Else
            _Where = " WHERE " & _Where & " AND (S.MRowID='" & MenuRun.RowID & "')"
        End If

        Find(_Where, "")
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' TransID must be set before _Trans, _Entry, _Stamp and the profile list use it. Both
        ' grids are configured before the first query and Bind, and ButtonStatus needs _Entry to
        ' exist.
        TransID = "SQ"
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)
        JS_sAPProfileList(cmbProfileID, TransID)
        JS_sAPBranchList(cmbBranchID)
        JS_sCFForgList(cmbOrglID)

        JS_sObjectList(cmbObjectID, 2, 1)
        JS_sObjectList(cmbSalesmanID, 0, 3)
        JS_sCFPaymentList(cmbPaymentID, , True)
        JS_sCFNationList(cmbDevNationID, , True)

        Grid()
        GridDetail()

        ' This is the grid's own Find, not the form's Find method below.
        dgvList.Find()
        Bind()


        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)
        ButtonStatus()
        MenuAdd()

        nudiSQType.Minimum = 0
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.D1, Keys.NumPad1
                    ' Ctrl+1 is ignored while Status is above 1, matching SelectedTabChanged,
                    ' which refuses the list tab in that state.
                    If Status > 1 Then Exit Select
                    SuperTabControl1.SelectedTabIndex = 0
                Case Keys.D2, Keys.NumPad2
                    SuperTabControl1.SelectedTabIndex = 1
                Case Keys.D3, Keys.NumPad3
                    SuperTabControl2.SelectedTabIndex = 0
                Case Keys.D4, Keys.NumPad4
                    SuperTabControl2.SelectedTabIndex = 1
                Case Keys.D5, Keys.NumPad5
                    SuperTabControl2.SelectedTabIndex = 2

                Case Keys.D7, Keys.NumPad7
                    If Not btnExcel.Enabled Then Exit Select

            End Select
        End If
    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' Forcing index 1 raises this event again; the second pass stops at the Status check, so
        ' no detail reload occurs.
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Return
            LoadDetail(lblMRowID.Text)
        End If
    End Sub

    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        ' LockEntry runs on every record change, even on the list tab. Loading detail is deferred
        ' while tab 0 is shown, because switching to tab 1 loads it through SelectedTabChanged.
        If Status > 1 Then Return
        LockEntry()
        If SuperTabControl1.SelectedTabIndex = 0 Then Return
        LoadDetail(lblMRowID.Text)
    End Sub

#Region "ButtonStatus"
    Private Sub ButtonStatus()
        ' The status button is added as an item on SuperTabControl1. Its ItemClick and
        ' ExpandChange both go to ButtonStatus_Click, which dispatches on the sender's Tag.
        btnStatus = New JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        SuperTabControl1.Tabs.Add(btnStatus)
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub

    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ButtonStatus(sender.Tag)
    End Sub

    ''' <summary>
    ''' For _Entry.Update, the first argument picks the flag: 1 is approval, 2 is closed and 3 is
    ''' locked, as shown by the column each branch updates. The list cell changes only when Update
    ''' returns True. LockEntry runs after every branch, including unmatched tags and the dialogs,
    ''' to refresh iStatus, iApp and the edit/delete buttons.
    ''' </summary>
    Private Sub ButtonStatus(ByVal _btnID As String)
        Select Case _btnID
            Case "AP"
                MultiApproval(2)
            Case "RL"
                MultiApproval(1)
            Case "CL"
                If _Entry.Update(2, 1) Then
                    dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = True
                End If
            Case "OP"
                If _Entry.Update(2, 0) Then
                    dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = False
                End If
            Case "LK"
                If _Entry.Update(3, 1) Then
                    dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = True
                End If
            Case "UL"
                If _Entry.Update(3, 0) Then
                    dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = False
                End If
            Case "AT"
                Dim _Form As New JS_frmFileEmbedList
                With _Form
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text
                    .EntryName = CObj(txtDocumentID.Text)
                    .ShowDialog(Me)
                End With

            Case "MSG"
                SuperTabControl1.SelectedTabIndex = 1
                Dim _F As New UT_frmMessage
                With _F
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .MenuName = Me.Text
                    .EntryID = lblMRowID.Text
                    .DocID = CObj(txtDocumentID.Text)
                    .Subject = CObj(txtMemoVN.Text)
                    .ShowDialog(Me)
                End With
        End Select
        LockEntry()
    End Sub

    Private Sub MultiApproval(ByVal _iApp As Byte)
        ' When _Trans.iAppS is above 0, the approval dialog decides the result and _iApp is
        ' ignored. nudiApp takes whatever iAppStatus the dialog leaves, and the amount passed is
        ' the detail summary of BaseAmtAftVAT. Otherwise AP writes 2 and RL writes 1 directly.
        If _Trans.iAppS > 0 Then
            Dim _Form As New AP_frmApprovedLog
            With _Form
                .TransID = TransID
                .MRowID = lblMRowID.Text
                .BranchID = cmbBranchID.Text
                .DocumentID = CObj(txtDocumentID.Text)
                .iAppStatus = nudiApp.Value
                .Amount = dgvDetail.SummaryGet("BaseAmtAftVAT")
                .ShowDialog()
                nudiApp.Value = .iAppStatus
            End With
            _Form.Dispose()
        Else
            If _Entry.Update(1, _iApp) Then nudiApp.Value = _iApp
        End If
    End Sub

    Private Sub LockEntry()
        With _Entry
            ' ActionStatus and MenuAllow are assigned before EntryLoad. The loaded iStatus, iApp,
            ' CanDel and CanEdit are then copied onto the form.
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            nudiStatus.Value = .iStatus
            nudiApp.Value = .iApp
            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit
        End With
    End Sub

#End Region

    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        Dim _Form As New JS_frmAdvFind
        With _Form
            .SearchID = MenuID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The grid's quick-search condition goes in as @Where1 and the advanced dialog's
                ' condition as @Where2, so both are sent together.
                Find(dgvList.SQLWhere, _Form.SQLWhere)
            End If
        End With
        _Form.Dispose()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        ' Only right-clicks on a real data cell in the DocumentID or ObjectID column open the
        ' related-menu popup.
        If dgvList.CurrentCell Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
        If e.Button <> Windows.Forms.MouseButtons.Right Then Return
        Dim _sColName As String = dgvList.Columns(e.ColumnIndex).Name
        Select Case _sColName
            Case "DocumentID", "ObjectID"
                Dim _Point As System.Drawing.Point = System.Windows.Forms.Control.MousePosition
                ' The clicked cell's value becomes EntryID, the document date fills both date
                ' bounds, and the mouse screen position places the menu. DocumentID targets module
                ' SI, menu SQ; ObjectID targets DM, OBJ.
                Dim _Ref As New JS_MenuRun
                With _Ref
                    .RowID = lblMRowID.Text
                    .EntryID = CObj(dgvList.Item(_sColName, e.RowIndex).Value)
                    .Date1 = cldDocumentDate.Value
                    .Date2 = cldDocumentDate.Value
                    .CanPrt = CanPrt
                    .Position = _Point
                End With
                Select Case _sColName
                    Case "DocumentID"
                        With _Ref
                            .ModuleID = "SI"
                            .MenuID = "SQ"
                        End With
                    Case "ObjectID"
                        With _Ref
                            .ModuleID = "DM"
                            .MenuID = "OBJ"
                        End With

                End Select
                MenuAll.JS_MenuFR(_Ref)
        End Select
    End Sub

    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        Dim _Para() As String, _Value() As Object
        With New JS_Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            ' If the branch session cannot be saved, no query runs, and bds and both grids keep
            ' their previous data.
            If Not .Save12 Then Exit Sub
        End With

        ' The parameter names and values are matched by index, so both arrays must keep the same
        ' length and order.
        ReDim _Para(3)
        _Para(0) = "@SessionID"
        _Para(1) = "@Where1"
        _Para(2) = "@Where2"
        _Para(3) = "@OutputName"

        ReDim _Value(3)
        _Value(0) = RowID
        _Value(1) = _Where1
        _Value(2) = _Where2
        _Value(3) = JS_OutputName

        _dt = JS_fReturnDataTable("SI_spSellingQuotation_Find", _Para, _Value)
        ' Replacing bds.DataSource moves the binding to the new first record, which updates
        ' lblMRowID and raises its TextChanged handler.
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
        ' When the detail tab is open, detail is reloaded directly for the new current record.
        If SuperTabControl1.SelectedTabIndex = 0 Then Return
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub LoadDetail(ByVal _MRowID As String)
        ' This fills _dtD for the given MRowID and TransID. The stamp uses lblMRowID.Text, which
        ' is what every caller passes. LockCell runs afterwards because the per-cell read-only
        ' flags are lost when DataSource is replaced.
        _dtD = JS_fReturnDataTable("SI_spSellingQuotationDetail_Load", New String() {"@MRowID", "TransID"}, New Object() {_MRowID, TransID})
        With dgvDetail
            .DataSource = _dtD
        End With
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet
        LockCell()
    End Sub

    Private Sub LockCell()
        With dgvDetail
            ' Zero rows means no loop passes, so DelEnable keeps the value LockEntry gave it.
            For I As Integer = 0 To .RowCount - 1
                LockCell(I)
            Next
        End With
    End Sub

    Private Sub LockCell(ByVal _Row As Integer)
        With dgvDetail
            ' With iLock 0, ItemID, ColorID and ItemSize follow the row's own ReadOnly. A locked
            ' row forces them read-only and turns off delete for the whole entry until LockEntry
            ' runs again.
            If .Item("iLock", _Row).Value = 0 Then
                .Item("ItemID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Item("ColorID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Item("ItemSize", _Row).ReadOnly = .Rows(_Row).ReadOnly
            Else
                JS_ActionBar1.DelEnable = False
                .Item("ItemID", _Row).ReadOnly = True
                .Item("ColorID", _Row).ReadOnly = True
                .Item("ItemSize", _Row).ReadOnly = True
            End If
            ' The double negation reduces to IsFixedFactor Or IsSameUM. For example, a row with
            ' IsFixedFactor False whose units differ gets an editable Factor, while either
            ' condition being True makes Factor read-only.
            .Item("Factor", _Row).ReadOnly = Not (Not CBool(.Item("IsFixedFactor", _Row).Value) AndAlso Not IsSameUM(_Row))
        End With
    End Sub


End Class
