' Sets up the purchase order form: it configures the list and detail grids, binds the header
' controls to the shared binding source bds, and loads one requested document when the form is
' activated. Grid builds SQL condition strings from _PI, _AP and the privilege level iPri.
' OpenMRowID later reuses the grid's SQLException condition, so a drill-down load keeps the
' creator restriction. Me_Activated cycles the tabs only once, guarded by _ControlCreated, but
' calls OpenMRowID on every activation.
Imports Cyvotor.Libs

Partial Public Class PI_frmPurchasingOrder
    Inherits Libs.JS_Form

#Region "Initial"

    ''' <summary>
    ''' Configures the read-only list grid and its SQL conditions. Text values are embedded by
    ''' doubling single quotes, so a period ID O'1 becomes 'O''1'.
    ''' </summary>
    Private Sub Grid()
        Dim JGrid As New Libs.JS_GridCol(MenuID, dgvList)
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

            ''Load dữ liệu không ra
            If _PI.IsColorPO Then
                .SQLNoRow = "(P.iPODue<9)"
            Else
                Select Case _AP.OpenListID
                    Case "01"
                        .SQLNoRow = "(P.DocumentDate=" & JS_fCDate(Today) & ")"
                    Case "02"
                        .SQLNoRow = "(P.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "') AND (P.iPODue<9)"
                    Case Else
                        .SQLNoRow = "(P.DocumentID='')"
                End Select
            End If

            ' Reset first so that privilege 1 or lower gets no creator restriction. Above 1, only
            ' rows whose CreatorID is the current user match, and OpenMRowID inherits this
            ' condition.
            .SQLException = ""
            If iPri > 1 Then
                .SQLException = "(P.CreatorID='" & Replace(JS_UserID, "'", "''") & "')"
            End If
        End With
    End Sub
    ''' <summary>
    ''' Configures the editable detail grid with a summary bar, then links JS_GridBar1 to it, keyed
    ''' on RowID. The combo columns are looked up by name and filled only after CreatePanel.
    ''' </summary>
    Private Sub GridDetail()
        dgvDetail.Dock = DockStyle.Fill
        Dim JG As New Libs.JS_GridCol(MenuID & "D", dgvDetail)
        Dim cmb As Libs.JS_GridColComboEx, cmbCo As Libs.JS_GridColComboEx, cmbSt As Libs.JS_GridColComboEx, cmbVAT As Libs.JS_GridColComboEx
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True

            .ReadOnly = False
            .IsViewUM = True

            .EnterMode = Libs.JS_Grid.EnterModeValue.None

            .CreatePanel()

        End With
        JS_GridBar1.DataGrid = dgvDetail
        JS_GridBar1.PKID = "RowID"
        cmb = dgvDetail.Columns("ItemID") : DataLoad.JS_sItemList(cmb, 1)
        cmbCo = dgvDetail.Columns("ColorID") : Libs.ComboCF.JS_sCFColorList(cmbCo, "", True)
        ' Stores are limited to iStore 0 and VAT codes to IsOutput=0.
        cmbSt = dgvDetail.Columns("StoreID") : Libs.ComboCF.JS_sCFStoreList(cmbSt, "(iStore IN (0))", False, True, True)
        cmbVAT = dgvDetail.Columns("VATID") : Libs.ComboCF.JS_sCFVATList(cmbVAT, "(IsOutput=0)", True)

    End Sub

    ''' <summary>
    ''' Binds header controls to bds with formatting enabled. WinForms rejects a second binding to
    ''' the same control property, so this must run only once.
    ''' </summary>
    Private Sub Bind()
        lblPRID.DataBindings.Add(New Binding("Text", bds, "PRID", True))
        lblPOID.DataBindings.Add(New Binding("Text", bds, "POID", True))
        lblSOID.DataBindings.Add(New Binding("Text", bds, "SOID", True))
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        lblStampID.DataBindings.Add(New Binding("Text", bds, "StampID", True))

        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", bds, "MemoEG", True))

        cmbProfileID.DataBindings.Add(New Binding("Text", bds, "ProfileID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbVenObjectID.DataBindings.Add(New Binding("Text", bds, "VenObjectID", True))
        cmbInvObjectID.DataBindings.Add(New Binding("Text", bds, "InvObjectID", True))
        cmbBuymanID.DataBindings.Add(New Binding("Text", bds, "BuymanID", True))
        cmbExecutorID.DataBindings.Add(New Binding("Text", bds, "ExecutorID", True))
        cmbPaymentID.DataBindings.Add(New Binding("Text", bds, "PaymentID", True))
        cmbContractID.DataBindings.Add(New Binding("Text", bds, "ContractID", True))

        nudiPOType.DataBindings.Add(New Binding("Text", bds, "iPOType", True))
        nudiApp.DataBindings.Add(New Binding("Text", bds, "iApp", True))
        nudiStatus.DataBindings.Add(New Binding("Text", bds, "iStatus", True))

        cmbOrglID.DataBindings.Add(New Binding("Text", bds, "OrglID", True))
        nudOrglRate.DataBindings.Add(New Binding("Value", bds, "OrglRate", True))
        chkIsParentPO.DataBindings.Add(New Binding("Checked", bds, "IsParentPO", True))

        cmbDevNationID.DataBindings.Add(New Binding("Text", bds, "DevNationID", True))
        txtDevSONumber.DataBindings.Add(New Binding("Text", bds, "DevSONumber", True))
        cldDevSODate.DataBindings.Add(New Binding("Value", bds, "DevSODate", True))
        txtDevAddress.DataBindings.Add(New Binding("Text", bds, "DevAddress", True))
        txtDevName.DataBindings.Add(New Binding("Text", bds, "DevName", True))
        txtDevPayment.DataBindings.Add(New Binding("Text", bds, "DevPayment", True))
        txtDevReceiver.DataBindings.Add(New Binding("Text", bds, "DevReceiver", True))
        txtDevShipper.DataBindings.Add(New Binding("Text", bds, "DevShipper", True))

        txtRemarks.DataBindings.Add(New Binding("Text", bds, "Remarks", True))

    End Sub
    ''' <summary>
    ''' Sets the action bar status to 1 when bds holds at least one row and to 0 when it is empty.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
#End Region

#Region "Toàn phần"
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Selects the tabs in turn only on the first activation, then returns both tab controls to
        ' index 0.
        If _ControlCreated = False Then
            tabList.SelectedTabIndex = 1
            tabDoc.SelectedTabIndex = 2
            tabDoc.SelectedTabIndex = 1 : tabDoc.SelectedTabIndex = 0
            sptItem.SelectedTabIndex = 0 : tabList.SelectedTabIndex = 0
            _ControlCreated = True
        End If

        OpenMRowID()

    End Sub
    ''' <summary>
    ''' Runs only when Status is at most 1 and MenuRun has IsThrilldown set. The flag is cleared
    ''' before loading, so later activations do not reload the same document.
    ''' </summary>
    Private Sub OpenMRowID()
        Dim SQLInherit As String
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then Exit Sub
        If MenuRun.IsThrilldown = False Then Exit Sub

        ''Load lên 1 phiếu
        MenuRun.IsThrilldown = False
        dgvList.FindClear()
        SQLInherit = dgvList.SQLException
        ' An empty RowID selects by DocumentID using EntryID; otherwise it selects by MRowID. With
        ' SQLException "(P.CreatorID='u1')" and EntryID "PO01", the result is " WHERE
        ' (P.CreatorID='u1') AND (P.DocumentID='PO01')".
        If MenuRun.RowID.Equals("") Then
            If SQLInherit.Equals("") Then
                SQLInherit = " WHERE (P.DocumentID='" & Replace(MenuRun.EntryID, "'", "''") & "')"
            Else
                SQLInherit = " WHERE " & SQLInherit & " AND (P.DocumentID='" & Replace(MenuRun.EntryID, "'", "''") & "')"
            End If
        Else
            If SQLInherit.Equals("") Then
                SQLInherit = " WHERE (P.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
            Else
                SQLInherit = " WHERE " & SQLInherit & " AND (P.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
            End If
        End If
        ' Loads the matching document, then switches tabList to index 1.
        Find(SQLInherit, "")
        tabList.SelectedTabIndex = 1
    End Sub

#End Region

End Class
