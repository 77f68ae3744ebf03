' Sets up the liquidation form: the document list grid, the editable detail grid, the header field
' bindings, and the handlers that tie tab switching and record changes to loading detail rows.
' Me_Load fills the lookup combos, configures both grids, runs the first list search and then
' binds the header controls to bds. Changing the current record updates lblMRowID through its
' binding, and that change or a switch to the second tab triggers LoadDetail. The shared Status
' value decides whether the list tab may be shown and whether detail reloads happen at all.
Imports Cyvotor.Libs
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports Cyvotor.Libs.Funs
Imports Cyvotor.FR
Partial Public Class FA_frmLiquidation
    Inherits Libs.JS_Form

    Private Sub Grid()
        Dim cls As New JS_GridCol(MenuID, dgvList)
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
            ''Điều kiện hiển thị lưới khi vào ban đầu và chưa thực hiện tìm kiếm
            Select Case _AP.OpenListID
                Case "01"
                    .SQLNoRow = "(G.DocumentDate=" & JS_fCDate(Today) & ")"
                Case "02"
                    .SQLNoRow = "(G.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
                Case Else
                    .SQLNoRow = "(G.DocumentID='')"
            End Select
            .SQLException = ""    ''Dieu kien de bo qua cac dong khong duoc hien thi tren luoi
            ' When iPri is above 1, rows are limited to documents created by the current user,
            ' with single quotes doubled so the user ID cannot break the SQL literal.
            If iPri > 1 Then
                .SQLException = "(G.CreatorID='" & Replace(JS_UserID, "'", "''") & "')"
            End If
        End With
    End Sub
    'Tạo lưới vật tư
    Private Sub GridDetail()
        ' The detail grid keeps its own column layout under MenuID with "D" appended, separate
        ' from the list grid, and stays editable, unlike the list.
        Dim cls As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.Selected
            .CreatePanel()
        End With
        'Load nguồn thuế
        Dim cboVATID As JS_GridColComboEx = dgvDetail.Columns("VATID")
        ' Only VAT entries flagged IsOutput=1 are offered in the detail VAT column.
        ComboCF.JS_sCFVATList(cboVATID, "(IsOutput=1)", True)
        'Tạo tài khoản chi phí
        Dim cboCostAcctID As JS_GridColComboEx = dgvDetail.Columns("CostAcctID")
        ComboCF.JS_sCFAccountList(cboCostAcctID, "", True, True)
        'Tad khoa ket chuyen
        Dim cboSaleAcctID As JS_GridColComboEx = dgvDetail.Columns("SaleAcctID")
        ComboCF.JS_sCFAccountList(cboSaleAcctID, "", True, True)
    End Sub
    Private Sub Bind()
        ' Every binding enables formatting, so bound values are converted to and from each
        ' control's property type.
        lblStampID.DataBindings.Add("Text", bds, "StampID", True)
        txtDocumentID.DataBindings.Add("Text", bds, "DocumentID", True)
        cldDocumentDate.DataBindings.Add("Value", bds, "DocumentDate", True)
        cldDebtDate.DataBindings.Add("Value", bds, "DebtDate", True)
        txtMemoVN.DataBindings.Add("Text", bds, "MemoVN", True)
        txtMemoEG.DataBindings.Add("Text", bds, "MemoEG", True)
        cmbProfileID.DataBindings.Add("Text", bds, "ProfileID", True)
        cmbBranchID.DataBindings.Add("Text", bds, "BranchID", True)
        cmbObjectID.DataBindings.Add("Text", bds, "ObjectID", True)
        cmbInvObjectID.DataBindings.Add("Text", bds, "InvObjectID", True)
        cmbSalesmanID.DataBindings.Add("Text", bds, "SalesmanID", True)
        cmbPaymentID.DataBindings.Add("Text", bds, "PaymentID", True)
        cmbiData.DataBindings.Add("Text", bds, "iData", True)
        cmbiApp.DataBindings.Add("Text", bds, "iApp", True)
        txtiAppName.DataBindings.Add("Text", bds, "iAppName", True)
        cmbOrglID.DataBindings.Add("Text", bds, "OrglID", True)
        nudOrglRate.DataBindings.Add("Value", bds, "OrglRate", True)
        cmbDebtAcctID.DataBindings.Add("Text", bds, "DebtAcctID", True)
        cmbVATAcctID.DataBindings.Add("Text", bds, "VATAcctID", True)
        cmbJobID.DataBindings.Add("Text", bds, "JobID", True)
        cmbACode1ID.DataBindings.Add("Text", bds, "ACode1ID", True)
        cmbACode2ID.DataBindings.Add("Text", bds, "ACode2ID", True)
        cmbACode3ID.DataBindings.Add("Text", bds, "ACode3ID", True)
        cmbACode4ID.DataBindings.Add("Text", bds, "ACode4ID", True)
        cmbACode5ID.DataBindings.Add("Text", bds, "ACode5ID", True)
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
        ' This binding is what raises lblMRowID_TextChanged whenever the current record in bds
        ' moves, which is how detail rows follow the header.
        lblMRowID.DataBindings.Add("Text", bds, "MRowID", True)
    End Sub
    ''' <summary>
    ''' The action bar gets Status 1 when bds holds at least one record and 0 when it is empty.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
    Private Sub Me_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' On the first activation only, each tab page is selected in turn and then the first tab
        ' is restored, so every page has been shown once before the user works with it.
        If _ControlCreated = False Then
            SuperTabControl1.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 3
            SuperTabControl2.SelectedTabIndex = 2
            SuperTabControl2.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 0
            SuperTabControl3.SelectedTabIndex = 1
            SuperTabControl3.SelectedTabIndex = 0
            SuperTabControl1.SelectedTabIndex = 0
            _ControlCreated = True
        End If
        ' Runs on every activation so a drill-down request made while the form was already open is
        ' still handled.
        OpenMRowID()
    End Sub
    Private Sub OpenMRowID()
        ' Nothing happens unless Status is 1 or lower and the menu entry has a pending drill-down
        ' request; the flag is cleared at once so the same request is not searched again on the
        ' next activation.
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then Exit Sub
        If MenuRun.IsThrilldown = False Then Exit Sub
        MenuRun.IsThrilldown = False
        dgvList.FindClear()
        Dim strWhere As String = dgvList.SQLException
        ' The drill-down row filter is added to any creator restriction; for example, a
        ' restriction of (G.CreatorID='u1') and RowID R1 gives " WHERE (G.CreatorID='u1') AND
        ' (G.MRowID='R1')".
        If strWhere.Equals("") Then
            strWhere = " WHERE (G.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
        Else
            strWhere = " WHERE " & strWhere & " AND (G.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
        End If
        Find(strWhere, "")
        SuperTabControl1.SelectedTabIndex = 1
    End Sub
    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The transaction, entry and stamp helpers are created from TransID before anything else
        ' on the form is set up.
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)
        ComboAP.JS_sAPProfileList(cmbProfileID, TransID)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboAP.JS_sAPSystemList(cmbiData, "iData", "")
        ComboAP.JS_sAPSystemList(cmbiApp, "iApp", "")
        ComboCF.JS_sCFForgList(cmbOrglID, "")
        DataLoad.JS_sObjectList(cmbObjectID, 2, 1)
        DataLoad.JS_sObjectList(cmbInvObjectID, 2, 1)
        DataLoad.JS_sObjectList(cmbSalesmanID, 2, 3)
        ComboCF.JS_sCFPaymentList(cmbPaymentID, "", True)
        ComboCF.JS_sCFAccountList(cmbDebtAcctID, "(IsDebt=1)", True, True)
        ComboCF.JS_sCFAccountList(cmbVATAcctID, "(IsVAT=1)", True, True)
        ComboCF.JS_sCFJobList(cmbJobID, "", True, True)
        ComboCF.JS_sCFCostList(cmbCostID, "", True, True)
        ComboCF.JS_sCFACode1List(cmbACode1ID, "", True, True)
        ComboCF.JS_sCFACode2List(cmbACode2ID, "", True, True)
        ComboCF.JS_sCFACode3List(cmbACode3ID, "", True, True)
        ComboCF.JS_sCFACode4List(cmbACode4ID, "", True, True)
        ComboCF.JS_sCFACode5List(cmbACode5ID, "", True, True)
        ' Grid must run before dgvList.Find so that the default filter and creator restriction are
        ' already set, and Bind comes after the first search.
        Grid()
        GridDetail()
        dgvList.Find()
        Bind()
        ButtonStatus()
        ' Adds two print entries to the Print menu, reachable with Ctrl+G and Ctrl+H.
        JS_ActionBar1.SubMenuAdd("Print", "Phiếu hạch toán", "GJ", DevComponents.DotNetBar.eShortcut.CtrlG)
        JS_ActionBar1.SubMenuAdd("Print", "Hóa đơn GTGT", "Inv", DevComponents.DotNetBar.eShortcut.CtrlH)
        nudInvValue.Minimum = 0
        nudInvValue.DecimalPlaces = 0
        nudOrglRate.Minimum = 0
        ' The rate box shows as many decimals as _AP.DecRate allows, while the invoice value is a
        ' whole, non-negative number.
        nudOrglRate.DecimalPlaces = _AP.DecRate
        ' The iData combo is unlocked for editing only when dual-book mode is off.
        If _AP.IsDualBook = False Then cmbiData.LockedEdit = False
    End Sub
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.Control = True Then
            Select Case e.KeyCode
                ' Only Ctrl+1 to Ctrl+5 and Ctrl+9 do anything; Ctrl+6 to Ctrl+8 fall through
                ' unhandled.
                Case Keys.D1, Keys.D2, Keys.D3, Keys.D4, Keys.D5, Keys.D6, Keys.D7, Keys.D8, Keys.D9
                    Select Case e.KeyCode
                        Case Keys.D1
                            ' Ctrl+1 is ignored while Status is above 1, matching the rule that
                            ' the list tab cannot be shown in that state.
                            If Status > 1 Then Exit Sub
                            SuperTabControl1.SelectedTabIndex = 0
                        Case Keys.D2
                            SuperTabControl1.SelectedTabIndex = 1
                        Case Keys.D3
                            SuperTabControl2.SelectedTabIndex = 0
                        Case Keys.D4
                            SuperTabControl2.SelectedTabIndex = 1
                        Case Keys.D5
                            SuperTabControl2.SelectedTabIndex = 2
                        Case Keys.D9
                            ' Ctrl+9 runs the same handler as clicking btnFAB, but only while that
                            ' button is enabled.
                            If btnFAB.Enabled = False Then Exit Sub
                            btnFAB_Click(btnFAB, New EventArgs)
                    End Select
            End Select
        End If
    End Sub
    Private Sub SuperTabControl1_SelectedTabChanged(sender As Object, e As SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' While Status is above 1, selecting the list tab is undone by switching back to tab 1.
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then
            SuperTabControl1.SelectedTabIndex = 1
        End If
        If SuperTabControl1.SelectedTabIndex = 1 Then
            ' Detail rows are reloaded for the current MRowID each time tab 1 is shown, but never
            ' while Status is above 1.
            If Status > 1 Then Exit Sub
            LoadDetail(lblMRowID.Text)
        End If
    End Sub
    Private Sub lblMRowID_TextChanged(sender As Object, e As EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then
            Exit Sub
        End If
        ' LockEntry runs on every record change, even when the detail tab is hidden.
        LockEntry()
        ' While the list tab is showing, the detail load is skipped;
        ' SuperTabControl1_SelectedTabChanged loads it later, when the user switches to tab 1.
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub
End Class
