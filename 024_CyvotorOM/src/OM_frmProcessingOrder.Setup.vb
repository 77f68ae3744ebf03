' Sets up the processing-order form: the order list grid, three editable detail grids (F, S and
' M), the field bindings for the selected order, and the keyboard shortcuts and tab switching. On
' load, the lookup lists and grids are prepared, the list is queried, and the header controls are
' bound to bds. Moving to a row changes the bound MRowID label, which reloads the detail when the
' detail tab is showing. Switching to the detail tab also loads it. When Status is above 1, the
' form holds the detail tab and skips reloading, and Activated handles a pending drill-down
' request by filtering the list to one MRowID.
Imports Cyvotor.Libs
Imports System.ComponentModel
Partial Public Class OM_frmProcessingOrder
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' Configures the read-only order list and its two SQL filter fragments. These must be set
    ''' before dgvList.Find() runs in Me_Load.
    ''' </summary>
    Private Sub Grid()
        Dim nGrid As New JS_GridCol(MenuID, dgvList)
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
            ' A "DL" CZID admits iPMDue up to and including 8, and every other CZID stops below 8.
            ' The period condition is added only when IsColorOM is False.
            Select Case _AP.CZID
                Case "DL"
                    If _OM.IsColorOM = True Then
                        .SQLNoRow = "(P.iPMDue<=8)"
                    Else
                        .SQLNoRow = "(P.PeriodID='" & _AP.PeriodID & "') AND (P.iPMDue<=8)"
                    End If
                Case Else
                    If _OM.IsColorOM = True Then
                        .SQLNoRow = "(P.iPMDue<8)"
                    Else
                        .SQLNoRow = "(P.PeriodID='" & _AP.PeriodID & "') AND (P.iPMDue<8)"
                    End If
            End Select


            ' Limits the list to this form's TransID. When iPri is above 1, it also limits it to
            ' orders the current user created, for example "(P.TransID='X') AND
            ' (P.CreatorID='U')".
            .SQLException = "(P.TransID='" & TransID & "')"
            If iPri > 1 Then .SQLException &= " AND (P.CreatorID='" & JS_UserID & "')"
        End With
    End Sub
    ''' <summary>
    ''' Configures the editable F detail grid. Its item and color columns get dropdown lists only
    ''' when IsAllowOMChangeF is True, and otherwise they are locked.
    ''' </summary>
    Private Sub GridF()
        dgvF.Dock = DockStyle.Fill
        Dim nGrid As New JS_GridCol(MenuID & "F", dgvF)
        With dgvF
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
        If _OM.IsAllowOMChangeF = True Then
            Dim cmbFItemID As JS_GridColComboEx = dgvF.Columns("FItemID")
            JS_sItemList(cmbFItemID, 3)
            Dim cmbFColorID As JS_GridColComboEx = dgvF.Columns("FColorID")
            JS_sCFColorList(cmbFColorID, "", True)

        Else
            ' Item, color and size are all made read-only and their headers tagged "T" together,
            ' so these three columns follow the same rule.
            dgvF.Columns("FItemID").ReadOnly = True
            dgvF.Columns("FItemID").HeaderCell.Tag = "T"

            dgvF.Columns("FColorID").ReadOnly = True
            dgvF.Columns("FColorID").HeaderCell.Tag = "T"

            dgvF.Columns("FItemSize").ReadOnly = True
            dgvF.Columns("FItemSize").HeaderCell.Tag = "T"
        End If
        Dim cmbStoreID As JS_GridColComboEx = dgvF.Columns("StoreID")
        ' The F grid's store list allows iStore 0 and 6. The S and M grids also allow 7.
        JS_sCFStoreList(cmbStoreID, "(iStore IN (0,6))", False, True, True)
        Dim cmbVATID As JS_GridColComboEx = dgvF.Columns("VATID")
        JS_sCFVATList(cmbVATID, "((IsAftVAT=0) AND (IsOutput=0))", True)
        JS_GridBarF.DataGrid = dgvF
        JS_GridBarF.PKID = "RowID"
    End Sub
    Private Sub GridS()
        dgvS.Dock = DockStyle.Fill
        ' Uses the same MenuID & "F" key as GridF rather than a key of its own.
        Dim nGrid As New JS_GridCol(MenuID & "F", dgvS)
        With dgvS
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
        Dim cmbSItemID As JS_GridColComboEx = dgvS.Columns("FItemID")
        JS_sItemList(cmbSItemID, 9)
        Dim cmbSColorID As JS_GridColComboEx = dgvS.Columns("FColorID")
        JS_sCFColorList(cmbSColorID, "", True)
        Dim cmbStoreID As JS_GridColComboEx = dgvS.Columns("StoreID")
        JS_sCFStoreList(cmbStoreID, "(iStore IN (0,6,7))", False, True, True)
        Dim cmbVATID As JS_GridColComboEx = dgvS.Columns("VATID")
        JS_sCFVATList(cmbVATID, "((IsAftVAT=0) AND (IsOutput=0))", True)
        JS_GridBarS.DataGrid = dgvS
        JS_GridBarS.PKID = "RowID"
    End Sub
    ''' <summary>
    ''' Same layout as GridF. Here the item and color dropdowns depend on _PM.IsAllowPMChangeM
    ''' instead of the OM setting.
    ''' </summary>
    Private Sub GridM()
        dgvM.Dock = DockStyle.Fill
        Dim nGrid As New JS_GridCol(MenuID & "M", dgvM)
        With dgvM
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
        If _PM.IsAllowPMChangeM = True Then
            Dim mItemID As JS_GridColComboEx = dgvM.Columns("MItemID")
            JS_sItemList(mItemID, 4)
            Dim mColorID As JS_GridColComboEx = dgvM.Columns("MColorID")
            JS_sCFColorList(mColorID, "", True)
        Else
            dgvM.Columns("MItemID").ReadOnly = True
            dgvM.Columns("MItemID").HeaderCell.Tag = "T"

            dgvM.Columns("MColorID").ReadOnly = True
            dgvM.Columns("MColorID").HeaderCell.Tag = "T"

            dgvM.Columns("MItemSize").ReadOnly = True
            dgvM.Columns("MItemSize").HeaderCell.Tag = "T"
        End If

        Dim cmbStoreID As JS_GridColComboEx = dgvM.Columns("StoreID")
        JS_sCFStoreList(cmbStoreID, "(iStore IN (0,6,7))", False, True, True)
        JS_GridBarM.DataGrid = dgvM
        JS_GridBarM.PKID = "RowID"
    End Sub
    ''' <summary>
    ''' Binds the header controls to the current row of bds with formatting enabled. Every field
    ''' shown in the header follows bds.Position. lblMRowID's binding is what triggers
    ''' lblMRowID_TextChanged when the current order changes.
    ''' </summary>
    Private Sub Bind()

        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        lblStampID.DataBindings.Add(New Binding("Text", bds, "StampID", True))
        lblSOID.DataBindings.Add(New Binding("Text", bds, "SOID", True))

        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", bds, "MemoEG", True))
        cmbProfileID.DataBindings.Add(New Binding("Text", bds, "ProfileID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))
        cmbExecutorID.DataBindings.Add(New Binding("Text", bds, "ExecutorID", True))
        nudiApp.DataBindings.Add(New Binding("Value", bds, "iApp", True))
        cmbiStatus.DataBindings.Add(New Binding("Text", bds, "iStatus", True))
        txtiAppName.DataBindings.Add(New Binding("Text", bds, "iAppName", True))
        txtiStatusName.DataBindings.Add(New Binding("Text", bds, "iStatusName", True))

        txtRemarks.DataBindings.Add(New Binding("Text", bds, "Remarks", True))

        txtDevAddress.DataBindings.Add(New Binding("Text", bds, "DevAddress", True))
        txtDevShipper.DataBindings.Add(New Binding("Text", bds, "DevShipper", True))
        txtDevReceiver.DataBindings.Add(New Binding("Text", bds, "DevReceiver", True))
        txtDevPayment.DataBindings.Add(New Binding("Text", bds, "DevPayment", True))
        chkIsAllowLessZero.DataBindings.Add(New Binding("Checked", bds, "IsAllowLessZero", True))


    End Sub
    Private Sub LockEdit()
        ' The action bar is put in status 1 when bds holds at least one order, and in 0 when it is
        ' empty.
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' On the first activation only, each tab page in sptList, sptCommon and sptDetail is
        ' selected once before returning to its first tab, so every page has been shown at least
        ' once. _ControlCreated stops this from repeating on later activations.
        If _ControlCreated = False Then
            sptList.SelectedTabIndex = 1
            sptCommon.SelectedTabIndex = 2
            sptCommon.SelectedTabIndex = 1
            sptCommon.SelectedTabIndex = 0
            sptDetail.SelectedTabIndex = 1
            sptDetail.SelectedTabIndex = 0
            sptList.SelectedTabIndex = 0
            _ControlCreated = True
        End If
        OpenMRowID()
    End Sub
    ''' <summary>
    ''' Runs on every activation but acts only when Status is at most 1 and MenuRun has IsThrilldown
    ''' set. Clearing the flag first means later activations do not refilter the list.
    ''' </summary>
    Private Sub OpenMRowID()
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then Exit Sub
        If MenuRun.IsThrilldown = False Then Exit Sub
        MenuRun.IsThrilldown = False

        dgvList.FindClear()
        Dim SQLException As String = dgvList.SQLException

        ' Combines the grid's own filter with the requested row. For example, "(P.TransID='T')"
        ' becomes " WHERE (P.TransID='T') AND (P.MRowID='R')". An empty filter yields only the
        ' MRowID condition.
        If SQLException.Equals("") Then
            SQLException = " WHERE (P.MRowID='" & MenuRun.RowID & "')"
        Else
            SQLException = " WHERE " & SQLException & " AND (P.MRowID='" & MenuRun.RowID & "')"
        End If
        Find(SQLException, "")

    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The transaction, entry and stamp objects are built from TransID before anything else in
        ' the load sequence.
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)

        '===Phan Master 
        JS_sAPProfileList(cmbProfileID, TransID)
        JS_sAPBranchList(cmbBranchID, "", True, True)
        JS_sAPSystemList(cmbiStatus, "iPMStatus", "")
        JS_sAPUserList(cmbExecutorID, "(IsGroup=0)", True)
        JS_sObjectList(cmbObjectID, 0, 2)

        ' The grids are configured before dgvList.Find() so the SQL filters set in Grid apply to
        ' the first query. Bind follows Find so the controls attach to bds after the list has been
        ' queried.
        Grid()
        GridF()
        GridS()
        GridM()

        dgvList.Find()
        Bind()
        ButtonStatus()
        MenuAdd()
        JS_ActionBar1.SubMenuAdd("Print", "Thiết lập gửi mail", "Email", DevComponents.DotNetBar.eShortcut.CtrlM)
        Dim ap As New AP_clsConfig
        ' The PP, SO, OQ and SMP buttons are hidden according to the AP_clsConfig settings. The
        ' Ctrl+7, Ctrl+B, Ctrl+Q and Ctrl+S shortcuts test both Enabled and Visible.
        btnPPID.Visible = ap.IsVisible("PP")
        btnPP.Visible = ap.IsVisible("PP")

        btnSOID.Visible = ap.IsVisible("SO")
        btnOQID.Visible = ap.IsVisible("OQ")
        btnSMP.Visible = ap.IsVisible("SMP")

    End Sub
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control = True Then
            Select Case e.KeyCode
                Case Keys.D1, Keys.NumPad1
                    ' While Status is above 1, Ctrl+1 cannot switch back to the list tab. This
                    ' matches SuperTabControl1_SelectedTabChanged, which sends the list tab back
                    ' to the detail tab.
                    If Status > 1 Then Exit Sub
                    sptList.SelectedTabIndex = 0
                Case Keys.D2, Keys.NumPad2
                    sptList.SelectedTabIndex = 1
                Case Keys.D3, Keys.NumPad3
                    sptDetail.SelectedTabIndex = 0
                Case Keys.D4, Keys.NumPad4
                    sptDetail.SelectedTabIndex = 1
                Case Keys.D5, Keys.NumPad5
                    sptDetail.SelectedTabIndex = 2
                Case Keys.D6, Keys.NumPad6
                    ' The shortcuts do nothing while their button is disabled or hidden, so a
                    ' shortcut cannot do more than a click.
                    If btnCalcM.Enabled = False Then Exit Sub
                    btnCalcM_Click(btnCalcM, New System.EventArgs)
                Case Keys.D7, Keys.NumPad7
                    ' Unlike Ctrl+6, which checks only Enabled, these shortcuts also require the
                    ' button to be visible. A button hidden by AP_clsConfig stays unreachable from
                    ' the keyboard.
                    If btnPP.Enabled = False OrElse btnPP.Visible = False Then Exit Sub
                    btnPP_Click(btnPP, New System.EventArgs)

                    'PPID
                Case Keys.B

                    If btnPPID.Enabled = False OrElse btnPPID.Visible = False Then Exit Sub
                    btnPPID_Click(btnPPID, New System.EventArgs)

                    'OQID
                Case Keys.Q
                    If btnOQID.Enabled = False OrElse btnOQID.Visible = False Then Exit Sub
                    btnOQID_Click(btnOQID, New System.EventArgs)
                    'SOID
                Case Keys.S
                    If btnSOID.Enabled = False OrElse btnSOID.Visible = False Then Exit Sub
                    btnSOID_Click(btnSOID, New System.EventArgs)
            End Select
        End If
    End Sub
    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles sptList.SelectedTabChanged
        ' ChangeTab is an Integer tested as a Boolean, so any nonzero value counts as True.
        Dim ChangeTab As Integer = 0
        If Status > 1 AndAlso sptList.SelectedTabIndex = 0 Then ChangeTab = 1

        If ChangeTab Then sptList.SelectedTabIndex = 1

        ' Detail is loaded from the bound MRowID only when the detail tab is showing and Status is
        ' at most 1. When Status is above 1, the detail already on screen is left untouched.
        If sptList.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub
            LoadDetail(lblMRowID.Text)
        End If
    End Sub
    ''' <summary>
    ''' Fires whenever bds moves to another order, because lblMRowID is bound to MRowID. LockEntry
    ''' runs even on the list tab. The detail is reloaded only on the detail tab, and the tab-change
    ''' handler loads it when the user switches there later.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub
        LockEntry()
        If sptList.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub
End Class
