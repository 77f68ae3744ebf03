' Sets up a document-entry form with one list grid, two editable detail grids and header fields
' bound to bds. Me_Load creates the TransID-keyed objects, fills the header combos, configures the
' three grids, runs the first list query, then binds the header controls and adds a print entry.
' Grid stores two SQL filter fragments on dgvList, and OpenMRowID later reuses one of them, so
' Grid must run before any query. Me_Activated cycles the tab pages once on first activation, then
' on every activation tries a pending drill-down by MRowID.
Imports Cyvotor.Libs
Imports Cyvotor.CZ

Partial Public Class OM_frmProcessingReturn
    Inherits Libs.JS_Form

#Region " Grid "

    Private Sub Grid()

        ' The F and M grids below pass MenuID with "F" and "M" appended, so each of the three
        ' grids is given a distinct identifier.
        Dim gc As New Libs.JS_GridCol(MenuID, dgvList)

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

            'Add SQLNoRow
            Select Case _AP.OpenListID
                ' The filter depends on _AP.OpenListID: "01" keeps today's documents, "02" keeps
                ' the current period, and any other value uses the DocumentID='' condition; for
                ' example OpenListID "02" with PeriodID P gives "(G.PeriodID='P')".
                Case "01" : .SQLNoRow = "(G.DocumentDate=" & Funs.JS_fCDate(Today) & ")"
                Case "02" : .SQLNoRow = "(G.PeriodID='" & _AP.PeriodID & "')"
                Case Else : .SQLNoRow = "(G.DocumentID='')"
            End Select

            ' cấu hình查询
            .SQLException = "(G.TransID='OT')"
            ' When iPri is above 1 the filter also requires the current user as creator, so with
            ' user u it becomes "(G.TransID='OT') AND (P.CreatorID='u')".
            If (iPri > 1) Then
                .SQLException &= " AND (P.CreatorID='" + Common.JS_UserID + "')"
            End If
        End With
    End Sub

    Private Sub GridF()

        ' Unlike the read-only list, this grid is editable, shows a summary bar, and moves to the
        ' next cell on Enter.
        Dim gc As New Libs.JS_GridCol(MenuID & "F", dgvF)

        With dgvF
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = Libs.JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()

        End With

        Dim cmb As JS_GridColComboEx

        ' The column is assigned to a JS_GridColComboEx variable by implicit conversion, so the
        ' named column must be of that type or the assignment throws at run time; columns are
        ' looked up only after CreatePanel.
        cmb = dgvF.Columns("StoreID")
        ' This grid offers stores with iStore 0, 6 or 7, while the M grid offers only iStore 2.
        ComboCF.JS_sCFStoreList(cmb, "(iStore IN (0,6,7))", False, True, True)

        Dim cmb10 As JS_GridColComboEx
        cmb10 = dgvF.Columns("InvAcctID")
        ComboCF.JS_sCFAccountList(cmb10, "(IsInv=1)", True, True)

        Dim cmb11 As JS_GridColComboEx
        cmb11 = dgvF.Columns("OffAcctID")
        ' Offset accounts here must start with 154; in the M grid the offset column instead uses
        ' the 62 prefix that this grid applies to ExpAcctID.
        ComboCF.JS_sCFAccountList(cmb11, "(AccountID LIKE '154%')", True, True)

        Dim cmb12 As JS_GridColComboEx
        cmb12 = dgvF.Columns("ExpAcctID")
        ComboCF.JS_sCFAccountList(cmb12, "(AccountID LIKE '62%')", True, True)

        Dim cmbVA As JS_GridColComboEx
        cmbVA = dgvF.Columns("VATID")
        ComboCF.JS_sCFVATList(cmbVA, "((IsAftVAT=0) AND (IsOutput=0))", True)

    End Sub


    Private Sub GridM()

        Dim gc As New Libs.JS_GridCol(MenuID & "M", dgvM)

        With dgvM
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True

            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = Libs.JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()

            ' The three quantity columns are editable only when _PM.IsAllowOFQtyEditM is True.
            .Columns("InvQty").ReadOnly = Not _PM.IsAllowOFQtyEditM
            .Columns("VolQty").ReadOnly = Not _PM.IsAllowOFQtyEditM
            .Columns("Factor").ReadOnly = Not _PM.IsAllowOFQtyEditM

            ' The same three quantity columns also get "T" as their header tag.
            .Columns("InvQty").HeaderCell.Tag = "T"
            .Columns("VolQty").HeaderCell.Tag = "T"
            .Columns("Factor").HeaderCell.Tag = "T"
        End With


        Dim cmb16 As JS_GridColComboEx
        cmb16 = dgvM.Columns("StoreID")
        ComboCF.JS_sCFStoreList(cmb16, "(iStore IN (2))", False, True, True)

        Dim cmb10 As JS_GridColComboEx
        cmb10 = dgvM.Columns("InvAcctID")
        ComboCF.JS_sCFAccountList(cmb10, "(IsInv=1)", True, True)

        Dim cmb11 As JS_GridColComboEx
        cmb11 = dgvM.Columns("OffAcctID")
        ComboCF.JS_sCFAccountList(cmb11, "(AccountID LIKE '62%')", True, True)

    End Sub

#End Region

#Region " Data "

    Private Sub Bind()

        ' Every header control binds to the same bds source with formatting enabled, so moving the
        ' bds position refreshes all of them together; the labels hold the record's key fields.
        lblPMID.DataBindings.Add(New Binding("Text", bds, "PMID", True))
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        lblStampID.DataBindings.Add(New Binding("Text", bds, "StampID", True))
        lblIRSMRowID.DataBindings.Add(New Binding("Text", bds, "IRSMRowID", True))

        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", bds, "MemoEG", True))

        cmbProfileID.DataBindings.Add(New Binding("Text", bds, "ProfileID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))

        nudiData.DataBindings.Add(New Binding("Text", bds, "iData", True))
        nudiApp.DataBindings.Add(New Binding("Text", bds, "iApp", True))
        nudiStatus.DataBindings.Add(New Binding("Text", bds, "iStatus", True))
        cmbDebtAcctID.DataBindings.Add(New Binding("Text", bds, "DebtAcctID", True))
        cmbVATAcctID.DataBindings.Add(New Binding("Text", bds, "VATAcctID", True))

        cmbJobID.DataBindings.Add(New Binding("Text", bds, "JobID", True))
        cmbCostID.DataBindings.Add(New Binding("Text", bds, "CostID", True))
        cmbACode1ID.DataBindings.Add(New Binding("Text", bds, "ACode1ID", True))
        cmbACode2ID.DataBindings.Add(New Binding("Text", bds, "ACode2ID", True))
        cmbACode3ID.DataBindings.Add(New Binding("Text", bds, "ACode3ID", True))
        cmbACode4ID.DataBindings.Add(New Binding("Text", bds, "ACode4ID", True))
        cmbACode5ID.DataBindings.Add(New Binding("Text", bds, "ACode5ID", True))

        txtInvForm.DataBindings.Add(New Binding("Text", bds, "InvForm", True))
        txtInvCode.DataBindings.Add(New Binding("Text", bds, "InvCode", True))
        txtInvSeri.DataBindings.Add(New Binding("Text", bds, "InvSeri", True))
        nudInvValue.DataBindings.Add(New Binding("Value", bds, "InvValue", True))
        cldInvDate.DataBindings.Add(New Binding("Value", bds, "InvDate", True))
        txtInvName.DataBindings.Add(New Binding("Text", bds, "InvName", True))
        txtInvAddress.DataBindings.Add(New Binding("Text", bds, "InvAddress", True))
        txtTaxCode.DataBindings.Add(New Binding("Text", bds, "TaxCode", True))
        txtInvRemarks.DataBindings.Add(New Binding("Text", bds, "InvRemarks", True))

        ' Check boxes bind to Checked rather than Text, so these fields are read as Boolean.
        chkIsNoneVAT.DataBindings.Add(New Binding("Checked", bds, "IsNoneVAT", True))
        chkIsHadOV.DataBindings.Add(New Binding("Checked", bds, "IsHadOV", True))
        chkIsPost.DataBindings.Add(New Binding("Checked", bds, "IsPost", True))

        chkIsFixedCostF.DataBindings.Add(New Binding("Checked", bds, "IsFixedCostF", True))
        chkIsFixedCostM.DataBindings.Add(New Binding("Checked", bds, "IsFixedCostM", True))

    End Sub

#End Region

#Region " Form "

    ''' <summary>
    ''' The action bar status is 1 when bds holds at least one record and 0 when it is empty.
    ''' </summary>
    Private Sub LockEdit()
        ' Khóa sửa?
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else : JS_ActionBar1.Status = 0
        End If
    End Sub

    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Load grid
        If Not _ControlCreated Then
            ' Gọi event
            sptList.SelectedTabIndex = 1
            ' Selecting each page in turn, ending at index 0, visits every tab once before the
            ' user does; _ControlCreated keeps this to the first activation.
            sptCommon.SelectedTabIndex = 2
            sptCommon.SelectedTabIndex = 1
            sptCommon.SelectedTabIndex = 0
            sptDetail.SelectedTabIndex = 1
            sptDetail.SelectedTabIndex = 0
            sptList.SelectedTabIndex = 0

            _ControlCreated = True
        End If

        ' This call runs on every activation, but it returns at once unless a drill-down is
        ' pending.
        OpenMRowID()
    End Sub

    Private Sub OpenMRowID()
        ' The method leaves without querying when Status is above 1, when there is no MenuRun, or
        ' when no drill-down is flagged; clearing the flag first keeps later activations from
        ' repeating the query.
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then Exit Sub
        If MenuRun.IsThrilldown = False Then Exit Sub
        MenuRun.IsThrilldown = False

        dgvList.FindClear()

        Dim SQLWhere As String
        SQLWhere = dgvList.SQLException
        ' For example, with filter "(G.TransID='OT')" and RowID R this gives " WHERE
        ' (G.TransID='OT') AND (G.MRowID='R')"; with an empty filter only the MRowID condition is
        ' used.
        If SQLWhere.Equals("") Then
            SQLWhere = " WHERE (G.MRowID='" & MenuRun.RowID & "')"
        Else : SQLWhere = " WHERE " & SQLWhere & " AND (G.MRowID='" & MenuRun.RowID & "')"
        End If

        Find(SQLWhere, "")

        ' After the query, the second list tab is shown.
        sptList.SelectedTabIndex = 1
    End Sub

#End Region


    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The trans, entry and stamp objects are all created for the same TransID before any combo
        ' or grid is filled.
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)

        ComboAP.JS_sAPProfileList(cmbProfileID, TransID)
        ComboAP.JS_sAPBranchList(cmbBranchID)
        DataLoad.JS_sObjectList(cmbObjectID, 0, 2)
        ComboCF.JS_sCFAccountList(cmbDebtAcctID, "(IsDebt=1)")
        ComboCF.JS_sCFAccountList(cmbVATAcctID, "(IsVAT=1)")
        ComboCF.JS_sCFJobList(cmbJobID)
        ComboCF.JS_sCFCostList(cmbCostID)
        ComboCF.JS_sCFACode1List(cmbACode1ID)
        ComboCF.JS_sCFACode2List(cmbACode2ID)
        ComboCF.JS_sCFACode3List(cmbACode3ID)
        ComboCF.JS_sCFACode4List(cmbACode4ID)
        ComboCF.JS_sCFACode5List(cmbACode5ID)

        ' The grids are configured before dgvList.Find so that the list query sees SQLNoRow and
        ' SQLException.
        Grid()
        GridF()
        GridM()
        dgvList.Find()

        ' Binding comes after the combos and grids are filled.
        Bind()

        'Set value
        nudiData.Minimum = 0
        ' Adds a Print submenu item with Ctrl+G as its shortcut.
        JS_ActionBar1.SubMenuAdd("Print", "Phiếu hạch toán", "GJ", DevComponents.DotNetBar.eShortcut.CtrlG)
        ButtonStatus()

        ' nudiData is made editable only when _AP.IsDualBook is False; otherwise this method
        ' leaves its LockedEdit setting unchanged.
        If Not _AP.IsDualBook Then nudiData.LockedEdit = False

    End Sub

End Class
