' Sets up the selling order form. Grid builds the read-only master list and the SQL conditions
' that filter it. GridDetail builds the editable detail grid, fills its lookup columns and locks
' price or discount columns for restricted users. Bind ties the header controls to bds, and
' LockEdit sets the action bar status from how many rows bds holds. The activation handler runs
' its tab sequence only once, guarded by _ControlCreated.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Funs

Partial Public Class SI_frmSellingOrderCZ
    Inherits Libs.JS_Form

    ''' <summary>
    ''' Display flags are set before CreatePanel is called. The two SQL conditions are assigned
    ''' afterwards.
    ''' </summary>
    Private Sub Grid()
        Dim colMaster = New Libs.JS_GridCol("SO", dgvList)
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

            'SQL
            If _SI.IsColorSO Then
                .SQLNoRow = "(S.iSODue<9)"
            Else
                Select Case _AP.OpenListID
                    Case "01"
                        .SQLNoRow = "(S.DocumentDate=" & JS_fCDate(Today) & ")"
                    Case "02"
                        ' Single quotes are doubled so that a period ID containing an apostrophe
                        ' stays inside the SQL literal. For example, O'1 becomes 'O''1'.
                        .SQLNoRow = "(S.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "') AND (S.iSODue<9)"
                    Case Else
                        .SQLNoRow = "(S.DocumentID='')"
                End Select
            End If
            ' SQLException always starts with the IsCZ=1 condition. When iPri is above 1, the
            ' creator condition is appended. For user ab with iPri 2, the result is "(S.IsCZ=1)
            ' AND (S.CreatorID='ab')". An iPri of 1 or less keeps only the IsCZ condition.
            .SQLException = "(S.IsCZ=1)"
            If iPri > 1 Then : .SQLException &= " AND (S.CreatorID='" & Replace(JS_UserID, "'", "''") & "')" : End If

        End With
    End Sub

    ''' <summary>
    ''' Configures the editable detail grid and attaches it to JS_GridBar1 with RowID as the key. It
    ''' then loads the lookup lists into the combo columns. Finally it may lock the price and
    ''' discount columns.
    ''' </summary>
    Private Sub GridDetail()
        dgvDetail.Dock = DockStyle.Fill
        Dim colDetail = New JS_GridCol(MenuID & "D", dgvDetail)
        Dim Map As JS_GridColComboEx

        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = 1
            .CreatePanel()
        End With
        JS_GridBar1.DataGrid = dgvDetail
        JS_GridBar1.PKID = "RowID"

        ' CType throws InvalidCastException if the named column is not a JS_GridColComboEx, so
        ' these columns must be combo columns.
        Map = CType(dgvDetail.Columns("ItemID"), Global.Cyvotor.Libs.JS_GridColComboEx)
        DataLoad.JS_sItemList(Map, 11)

        'CF List
        Map = CType(dgvDetail.Columns("StoreID"), Global.Cyvotor.Libs.JS_GridColComboEx)
        ' The store list is limited to iStore values 0, 5, 6, 7 and 9. The VAT list below is
        ' limited to rows with IsOutput=1.
        ComboCF.JS_sCFStoreList(Map, "(iStore IN (0,5,6,7,9))", False, True, True)

        Map = CType(dgvDetail.Columns("VATID"), Global.Cyvotor.Libs.JS_GridColComboEx)
        ComboCF.JS_sCFVATList(Map, "(IsOutput=1)", True)

        ' The four price columns are locked only when all four conditions hold. Admins, or users
        ' with CanAP, keep them editable. Each locked column also gets the header tag "T".
        If _SI.IsPriceMatrixSO AndAlso _SI.IsLockedPrice AndAlso Not JS_IsAdmin AndAlso Not CanAP Then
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

        ' Uses the same rule as the price lock, but for the discount matrix. It locks the percent
        ' column and both discount amount columns, each tagged "T".
        If _SI.IsDiscMatrixSO AndAlso _SI.IsLockedDisc AndAlso Not JS_IsAdmin AndAlso Not CanAP Then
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
    ''' Binds the header controls to the current row of bds with formatting enabled. Adding a second
    ''' binding to the same control property throws ArgumentException, so this must run only once.
    ''' </summary>
    Private Sub Bind()
        lblSQID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "SQID", True))
        lblSOID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "SOID", True))
        lblMRowID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "MRowID", True))
        lblStampID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "StampID", True))
        txtDocumentID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", bds, "DocumentDate", True))
        txtMemoVN.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "MemoEG", True))
        cmbProfileID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "ProfileID", True))
        cmbBranchID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "BranchID", True))
        cmbCusObjectID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "CusObjectID", True))
        cmbInvObjectID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "InvObjectID", True))
        cmbSalesmanID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "SalesmanID", True))
        cmbExecutorID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "ExecutorID", True))
        cmbPaymentID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "PaymentID", True))
        cmbContractID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "ContractID", True))
        ' These three numeric controls bind through Text. OrglRate and BorrowAmt bind through
        ' Value.
        nudiSOType.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "iSOType", True))
        nudiApp.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "iApp", True))
        nudiStatus.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "iStatus", True))
        cmbOrglID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "OrglID", True))
        nudOrglRate.DataBindings.Add(New System.Windows.Forms.Binding("Value", bds, "OrglRate", True))
        chkIsParentSO.DataBindings.Add(New System.Windows.Forms.Binding("Checked", bds, "IsParentSO", True))
        cmbDevNationID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "DevNationID", True))
        cldDevPODate.DataBindings.Add(New System.Windows.Forms.Binding("Value", bds, "DevPODate", True))
        txtDevAddress.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "DevAddress", True))
        txtDevName.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "DevName", True))
        txtDevPayment.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "DevPayment", True))
        txtDevPONumber.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "DevPONumber", True))
        txtDevReceiver.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "DevReceiver", True))
        txtDevShipper.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "DevShipper", True))
        chkIsBorrow.DataBindings.Add(New System.Windows.Forms.Binding("Checked", bds, "IsBorrow", True))
        cmbBorrowID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "BorrowID", True))
        nudBorrowAmt.DataBindings.Add(New System.Windows.Forms.Binding("Value", bds, "BorrowAmt", True))
        cldBorrowDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", bds, "BorrowDate", True))
        cldBorrowDue.DataBindings.Add(New System.Windows.Forms.Binding("Value", bds, "BorrowDue", True))
        txtBorrowNotes.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "BorrowNotes", True))
        txtRemarks.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "Remarks", True))
    End Sub

    ''' <summary>
    ''' Sets the status to 1 when bds holds at least one row and to 0 when it is empty.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then JS_ActionBar1.Status = 1 Else JS_ActionBar1.Status = 0
    End Sub

    ''' <summary>
    ''' Activated fires on every activation, but the _ControlCreated flag limits the tab sequence to
    ''' the first one.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Not _ControlCreated Then
            ' SuperTabControl1 stays on tab 1 while the second control steps through tabs 2, 1 and
            ' 0. After that, all three controls are left on their first tab.
            SuperTabControl1.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 2
            SuperTabControl2.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 0
            SuperTabControl3.SelectedTabIndex = 0
            SuperTabControl1.SelectedTabIndex = 0
            _ControlCreated = True
        End If
    End Sub
End Class
