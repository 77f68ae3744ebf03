' Sets up and drives the form for a processing-required document: a read-only list grid of
' headers, an editable detail grid, and header controls bound to bds. Me_Load creates the
' transaction, entry and stamp helpers and fills the combos. It then configures both grids before
' the first dgvList.Find, because Grid sets the filters that search uses, and binds controls
' afterwards. Changing the current record raises lblMRowID.TextChanged, which reloads the detail
' when the detail tab is showing. Activation can also open a record passed in through MenuRun as a
' drill-down.
Imports Cyvotor.Libs

Partial Public Class OM_frmProcessingRequired
    Inherits Libs.JS_Form

#Region "Initialize"
    ''' <summary>
    ''' Makes the list a read-only search view. SQLNoRow keeps open documents (IsClosed=0) whose
    ''' iStatus is below 2 or whose iApp is 1. When IsColorOM is off, it also limits them to the
    ''' current _AP.PeriodID.
    ''' </summary>
    Private Sub Grid()
        Dim dtCol As New Libs.JS_GridCol(MenuID, dgvList)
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
            If (_PM.IsColorOM = True) Then
                .SQLNoRow = "(P.IsClosed=0) AND ((P.iStatus<2) OR (P.iApp=1))"
            Else
                .SQLNoRow = "(P.PeriodID='" + _AP.PeriodID + "') AND (P.IsClosed=0) AND ((P.iStatus<2) OR (P.iApp=1))"
            End If
            ' SQLException always limits the list to this TransID. For example, with iPri 2 it
            ' becomes "(P.TransID='T') AND (P.CreatorID='U')", so the user sees only their own
            ' documents.
            .SQLException = "(P.TransID='" + TransID + "')"

            If (iPri > 1) Then .SQLException += " AND (P.CreatorID='" & JS_UserID & "')"
        End With
    End Sub
    ''' <summary>
    ''' Makes the detail grid editable, with a summary bar and Enter moving down.
    ''' </summary>
    Private Sub GridF()
        dgvF.Dock = DockStyle.Fill
        Dim dtCol As New Libs.JS_GridCol(MenuID & "F", dgvF)
        With dgvF
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveDown
            .CreatePanel()
        End With
        ' When changes are allowed, the item and colour columns get their lookup lists. Otherwise
        ' item, colour and size are locked and their headers are tagged "T".
        If (_PM.IsAllowOMChangeF = True) Then
            Dim ItemID As Libs.JS_GridColComboEx = CType(dgvF.Columns.Item("FItemID"), Libs.JS_GridColComboEx)
            Libs.DataLoad.JS_sItemList(ItemID, 3)

            Dim ColorID As Libs.JS_GridColComboEx = CType(dgvF.Columns.Item("FColorID"), Libs.JS_GridColComboEx)
            Libs.ComboCF.JS_sCFColorList(ColorID, "", True)
        Else
            dgvF.Columns.Item("FItemID").ReadOnly = True
            dgvF.Columns.Item("FItemID").HeaderCell.Tag = "T"

            dgvF.Columns.Item("FColorID").ReadOnly = True
            dgvF.Columns.Item("FColorID").HeaderCell.Tag = "T"

            dgvF.Columns.Item("FItemSize").ReadOnly = True
            dgvF.Columns.Item("FItemSize").HeaderCell.Tag = "T"
        End If


        Dim StoreID As Libs.JS_GridColComboEx = CType(dgvF.Columns.Item("StoreID"), Libs.JS_GridColComboEx)
        ' The store list is restricted to stores with iStore 0.
        Libs.ComboCF.JS_sCFStoreList(StoreID, "(iStore IN (0))", False, True, True)

        ' The grid bar works on dgvF and identifies rows by RowID.
        JS_GridBar1.DataGrid = dgvF
        JS_GridBar1.PKID = "RowID"
    End Sub
    ''' <summary>
    ''' Bindings use formatting, so values pass through type conversion both ways. The lblMRowID
    ''' binding is what triggers the detail reload when the current record moves.
    ''' </summary>
    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        lblStampID.DataBindings.Add(New Binding("Text", bds, "StampID", True))
        lblSOID.DataBindings.Add(New Binding("Text", bds, "PPID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))

        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", bds, "MemoEG", True))
        cmbProfileID.DataBindings.Add(New Binding("Text", bds, "ProfileID", True))

        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))

        cmbFactoryID.DataBindings.Add(New Binding("Text", bds, "FactoryID", True))
        cmbExecutorID.DataBindings.Add(New Binding("Text", bds, "ExecutorID", True))

        cmbiApp.DataBindings.Add(New Binding("Text", bds, "iApp", True))
        cmbiStatus.DataBindings.Add(New Binding("Text", bds, "iStatus", True))
        txtiAppName.DataBindings.Add(New Binding("Text", bds, "iAppName", True))
        txtiStatusName.DataBindings.Add(New Binding("Text", bds, "iStatusName", True))
    End Sub
    ''' <summary>
    ''' Sets the action bar to Edit when bds holds at least one record and to None when it is empty.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1 'Edit
        Else
            JS_ActionBar1.Status = 0 'None
        End If
    End Sub
    Private Sub Me_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' On the first activation each tab control is cycled through its tabs so their child
        ' controls get created, then returned to tab 0. _ControlCreated keeps this from repeating.
        If _ControlCreated = False Then
            SuperTabControl1.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 0
            sptDetail.SelectedTabIndex = 1
            sptDetail.SelectedTabIndex = 0
            SuperTabControl1.SelectedTabIndex = 0
            _ControlCreated = True
        End If
        OpenMRowID()
    End Sub
    ''' <summary>
    ''' Runs only while Status is at most 1 and MenuRun has the drill-down flag set. The flag is
    ''' cleared here so later activations do not requery.
    ''' </summary>
    Private Sub OpenMRowID()
        If Status > 1 Then Return
        If MenuRun Is Nothing Then Return
        If MenuRun.IsThrilldown = False Then Return 'Không chọn trong formShow
        MenuRun.IsThrilldown = False
        dgvList.FindClear()

        Dim SQLExc As String = dgvList.SQLException
        ' Appends the MRowID condition to the grid's filter. For example, "(P.TransID='T')" with
        ' RowID "R" gives " WHERE (P.TransID='T') AND (P.MRowID='R')".
        If SQLExc.Equals("") Then
            SQLExc = " WHERE (P.MRowID='" + MenuRun.RowID + "')"
        Else
            SQLExc = " WHERE " + SQLExc + " AND (P.MRowID='" + MenuRun.RowID + "')"
        End If

        Find(SQLExc, "")
    End Sub
    Private Sub Me_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        _Trans = New Libs.JS_Trans(TransID)
        _Entry = New Libs.JS_Entry(TransID)
        _Stamp = New Libs.JS_Stamp(TransID)

        Libs.ComboAP.JS_sAPProfileList(cmbProfileID, TransID)
        Libs.ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)

        Libs.ComboAP.JS_sAPSystemList(cmbiApp, "iApp", "")
        Libs.ComboAP.JS_sAPSystemList(cmbiStatus, "iMQStatus", "")

        Libs.ComboAP.JS_sAPUserList(cmbExecutorID, "(IsGroup=0)", True)

        Libs.DataLoad.JS_sObjectList(cmbObjectID, 0, 2)
        Libs.ComboCF.JS_sCFFactoryList(cmbFactoryID, "", True)

        Grid()
        GridF()
        dgvList.Find()
        Bind()
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)

        'ButtonItem
        ButtonStatus()
        MenuAdd()

        ' The PP, SO and SMP buttons are shown according to the configuration keys of the same
        ' names.
        Dim _Cf As New Libs.AP_clsConfig
        btnPPID.Visible = _Cf.IsVisible("PP")
        btnSOID.Visible = _Cf.IsVisible("SO")
        btnSMP.Visible = _Cf.IsVisible("SMP")
    End Sub

    ''' <summary>
    ''' Ctrl+1 and Ctrl+2 switch the main tabs, with Ctrl+1 refused while Status is above 1. Ctrl+3
    ''' and Ctrl+4 switch the detail sub-tabs, and Ctrl+B and Ctrl+S run the PP and SO buttons.
    ''' </summary>
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control = True Then
            If e.KeyCode = Keys.NumPad1 _
                OrElse e.KeyCode = Keys.D1 Then
                If Status > 1 Then Exit Sub
                SuperTabControl1.SelectedTabIndex = 0
                Exit Sub
            End If

            If e.KeyCode = Keys.NumPad2 _
                OrElse e.KeyCode = Keys.D2 Then
                SuperTabControl1.SelectedTabIndex = 1
                Exit Sub
            End If

            If e.KeyCode = Keys.NumPad3 _
                OrElse e.KeyCode = Keys.D3 Then
                sptDetail.SelectedTabIndex = 0
                Exit Sub
            End If

            If e.KeyCode = Keys.NumPad4 _
                OrElse e.KeyCode = Keys.D4 Then
                sptDetail.SelectedTabIndex = 1
                Exit Sub
            End If

            ' The shortcuts go through the Enabled and Visible checks, so they cannot run an action
            ' the button itself would refuse.
            If e.KeyCode = Keys.B Then
                If Not btnPPID.Enabled OrElse Not btnPPID.Visible Then Exit Sub
                btnPPID_Click(btnPPID, New System.EventArgs())
                Exit Sub
            End If

            If e.KeyCode = Keys.S Then
                If Not btnSOID.Enabled OrElse Not btnSOID.Visible Then Exit Sub
                btnSOID_Click(btnSOID, New System.EventArgs())
                Exit Sub
            End If
        End If
    End Sub
#End Region

    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        Dim iStatus As Integer = 0
        ' While Status is above 1, choosing tab 0 is redirected to tab 1. A non-zero iStatus
        ' counts as True in the If.
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then iStatus = 1
        If iStatus Then SuperTabControl1.SelectedTabIndex = 1

        'Process
        If SuperTabControl1.SelectedTabIndex = 1 Then
            ' The detail is reloaded for the current MRowID only when tab 1 is shown and Status is
            ' at most 1.
            If Status > 1 Then Exit Sub

            LoadDetail(lblMRowID.Text)
        End If
    End Sub

    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        ' Ignores record changes while Status is above 1. Otherwise it calls LockEntry first, and
        ' reloads the detail only if the detail tab is visible, leaving the list tab cheap to
        ' browse.
        If Status > 1 Then Exit Sub

        LockEntry()

        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Creates the status button from _Entry and adds it as a tab on SuperTabControl1. Both
    ''' ItemClick and ExpandChange go to the same handler.
    ''' </summary>
    Private Sub ButtonStatus()
        btnStatus = New JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        SuperTabControl1.Tabs.Add(btnStatus)

        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub

    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The sender is late-bound. Its Tag is converted to a string and passed to the
        ' ButtonStatus overload that takes a String.
        ButtonStatus(CStr(sender.Tag))
    End Sub

End Class
