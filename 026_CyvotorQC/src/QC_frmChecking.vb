Imports Cyvotor.Trans
Imports Cyvotor.Libs
Imports DevComponents.DotNetBar
Imports Cyvotor.FR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class QC_frmChecking
    Inherits Cyvotor.Libs.JS_Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose still runs if releasing the
        ' component list throws.
        Try
            ' When disposing is False the call comes from the finalizer, so other managed objects
            ' must not be touched. The container can also be Nothing when no component was added
            ' to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents JS_Label35 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbQCTransID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnDel As Cyvotor.Libs.JS_Button
    Friend WithEvents btnPost As Cyvotor.Libs.JS_Button
    Friend WithEvents btnDocID As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' JS_GridBarS is tied to the error grid in GridSub with RowID as its key, and LoadDetail hands
    ''' it the error table each time the details are reloaded.
    ''' </summary>
    Friend WithEvents JS_GridBarS As Cyvotor.Libs.JS_GridBar

#Region "VARIABLE"
    ''' <summary>
    ''' These objects are created per window instance, after the base constructor and before
    ''' InitializeComponent runs, so they exist before any control does.
    ''' </summary>
    Private _Trans As New JS_Trans
    ''' <summary>
    ''' _QC supplies the debt account that a new check starts with and the IsDebt flag that decides
    ''' whether the post and cancel buttons can be used.
    ''' </summary>
    Private _QC As New QC_clsSetup
    ''' <summary>
    ''' _AP's PeriodID limits the list's SQLNoRow filter when Grid runs; StatusChanged replaces this
    ''' object with a new instance on every status change.
    ''' </summary>
    Private _AP As New JS_APSetup
    ''' <summary>
    ''' _List holds the check headers and the BindSource that the list grid, the action bar and
    ''' every bound field share, so moving in one moves them all.
    ''' </summary>
    Private _List As New QC_clsChecking
    Private _Detail As New QC_clsCheckingItem
    ''' <summary>
    ''' _Detail (items) and _Sub (errors) are both loaded by the header's MRowID; each error row
    ''' also carries a DRowID that matches the RowID of its item.
    ''' </summary>
    Private _Sub As New QC_clsCheckingSub
    ''' <summary>
    ''' A class-level Dim is Private and starts as False.
    ''' </summary>
    Dim _ControlCreated As Boolean
#End Region

    ''' <summary>
    ''' InitializeComponent must run before any control field is read, because the controls are
    ''' Nothing until it has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Grid"
    Private Sub Grid()
        dgvList.Dock = DockStyle.Fill
        Dim aFld As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            ' The list grid is only for browsing and choosing; edits go through the bound fields
            ' and the item and error grids.
            .ReadOnly = True
            .CreatePanel()
            ' Doubling the single quote keeps the period inside the SQL literal, so a period ID
            ' A'B is written as (Q.PeriodID='A''B').
            .SQLNoRow = "(Q.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
        End With
    End Sub
    Private Sub GridItem()
        dgvItem.Dock = DockStyle.Fill
        Dim aFld As New JS_GridCol(MenuID & "D", dgvItem)
        With dgvItem
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .CreatePanel()
        End With
        ' The item list is only loaded into ItemID when that column is a combo column; any other
        ' column type is left as built.
        If TypeOf dgvItem.Columns("ItemID") Is JS_GridColComboEx Then DataLoad.JS_sItemList(dgvItem.Columns("ItemID"), 0)
    End Sub
    Private Sub GridSub()
        dgvSub.Dock = DockStyle.Fill
        Dim aFld As New JS_GridCol(MenuID & "S", dgvSub)
        With dgvSub
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .CreatePanel()
        End With
        JS_GridBarS.DataGrid = dgvSub
        JS_GridBarS.PKID = "RowID"
    End Sub
    Private Sub Combo()
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboAP.JS_sAPTransList(cmbQCTransID, "")
        ComboCF.JS_sCFAccountList(cmbDebtAcctID, "", True)
        DataLoad.JS_sObjectList(cmbObjectID, 1, 2)
    End Sub
#End Region

#Region "Database to Field"
    Private Sub Bind()
        ' Binding the header key to a label means every position change of BindSource rewrites its
        ' text, and lblMRowID_TextChanged turns that into a detail reload.
        lblMRowID.DataBindings.Add(New Binding("Text", _List.BindSource, "MRowID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", _List.BindSource, "DocumentID", True))
        ' A header with no date shows today, and a null date from the control is written back to
        ' the row as today.
        cldDocumentDate.DataBindings.Add(New Binding("Value", _List.BindSource, "DocumentDate", True) With {.NullValue = Today, .DataSourceNullValue = Today})
        cmbBranchID.DataBindings.Add(New Binding("Text", _List.BindSource, "BranchID", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", _List.BindSource, "ObjectID", True))
        txtObjectName.DataBindings.Add(New Binding("Text", _List.BindSource, "ObjectName", True))
        cmbDebtAcctID.DataBindings.Add(New Binding("Text", _List.BindSource, "DebtAcctID", True))
        cmbQCTransID.DataBindings.Add(New Binding("Text", _List.BindSource, "QCTransID", True))
        chkIsPosted.DataBindings.Add(New Binding("Checked", _List.BindSource, "IsPosted", True) With {.NullValue = False, .DataSourceNullValue = False})
        txtMemoVN.DataBindings.Add(New Binding("Text", _List.BindSource, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", _List.BindSource, "MemoEG", True))
    End Sub
    Private Sub LockEdit()
        ' The action bar's status is 1 when at least one check is loaded and 0 when none is; for
        ' example, deleting the only check drops it to 0.
        If _List.BindSource.Count > 0 Then JS_ActionBar1.Status = 1 Else JS_ActionBar1.Status = 0
    End Sub
    Private Sub Find()
        ' The search uses the list grid's current SQLWhere; the action bar and the grid are then
        ' pointed at the same BindSource so their positions stay in step.
        _List.DataLoad(dgvList.SQLWhere)
        JS_ActionBar1.BindingBar = _List.BindSource
        dgvList.DataSource = _List.BindSource
        LockEdit()
    End Sub
    ''' <summary>
    ''' Loads the items and their errors of the current check; the error grid shows the errors of
    ''' the current item only, and a row added there belongs to that item.
    ''' </summary>
    Private Sub LoadDetail()
        ' Both detail loads take their key from lblMRowID, so that label must already hold the
        ' current or new header key before LoadDetail is called.
        _Detail.MRowID = lblMRowID.Text : _Detail.DataLoad()
        _Sub.MRowID = lblMRowID.Text : _Sub.DataLoad()
        ' The error grid's view is set first: the item grid's new rows move its current cell, which filters that view.
        dgvSub.DataSource = New DataView(_Sub.DataList)
        JS_GridBarS.Data = _Sub.DataList
        dgvItem.DataSource = _Detail.DataList
        SubFilter()
    End Sub
    Private Sub SubFilter()
        ' Returns before anything is loaded, or when the error table has no DRowID column, because
        ' there is then nothing to filter.
        If _Sub.DataList Is Nothing OrElse Not _Sub.DataList.Columns.Contains("DRowID") Then Exit Sub
        Dim _DRowID As String = ""
        ' With no current item the key stays empty, so the grid shows only errors whose DRowID is
        ' empty.
        If dgvItem.CurrentRow IsNot Nothing AndAlso dgvItem.Columns.Contains("RowID") Then _DRowID = JS_fIsNull(dgvItem.CurrentRow.Cells("RowID").Value, "")
        ' AddSub reads this default back, so each new error row gets the item that is current at
        ' the time it is added.
        _Sub.DataList.Columns("DRowID").DefaultValue = _DRowID
        ' For an item with RowID 7 the error grid is filtered to DRowID='7'.
        CType(dgvSub.DataSource, DataView).RowFilter = "DRowID='" & Replace(_DRowID, "'", "''") & "'"
    End Sub
#End Region

#Region "Me"
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Selecting the detail tab and then the list tab lets SelectedTabChanged run LoadDetail
        ' once, with the list left in front; the flag stops later activations from repeating this.
        If _ControlCreated Then Exit Sub
        sptList.SelectedTabIndex = 1
        sptList.SelectedTabIndex = 0
        _ControlCreated = True
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' _Trans is rebuilt for this screen's TransID, and AutoID reads its IsAuto flag.
        _Trans = New JS_Trans(TransID)
        _List.MenuAllow = MenuAllow
        ' The grids and combos are set up first, then the list is searched; Bind runs last.
        Grid()
        GridItem()
        GridSub()
        Combo()
        dgvList.Find()
        Bind()
    End Sub
#End Region

#Region "List"
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find()
    End Sub
    Private Sub dgvList_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DataSourceChanged
        LockEdit()
    End Sub
    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        ' Selecting the detail tab lets SelectedTabChanged load the details of the check that was
        ' double-clicked.
        sptList.SelectedTabIndex = 1
    End Sub
    Private Sub sptList_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles sptList.SelectedTabChanged
        ' While adding or editing the list stays hidden, so the unsaved check stays in view.
        If Status > 1 AndAlso sptList.SelectedTabIndex = 0 Then sptList.SelectedTabIndex = 1
        ' Details are reloaded on entering the detail tab only while browsing, so rows being added
        ' or edited are not replaced.
        If sptList.SelectedTabIndex = 1 AndAlso Status <= 1 Then LoadDetail()
    End Sub
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        ' While editing, or while the list tab is in front, no reload happens here; the tab change
        ' loads the details later.
        If Status > 1 OrElse sptList.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail()
    End Sub
    Private Sub dgvItem_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvItem.CurrentCellChanged
        ' Each move to another item re-filters the error grid to that item's errors and sets the
        ' DRowID that new error rows will take.
        SubFilter()
    End Sub
    ''' <summary>
    ''' Rows are added as on the other document screens: the first when the empty grid is entered, the next once the last
    ''' row has its code; an error row belongs to the current item.
    ''' </summary>
    Private Sub dgvItem_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvItem.Enter, dgvItem.Click
        If Status > 1 AndAlso dgvItem.RowCount = 0 Then JS_sDataAddRow(_Detail.DataList)
    End Sub
    Private Sub dgvItem_CellValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvItem.CellValidated
        ' Only the last row can append another; with 3 rows, validating row 2 with an ItemID adds
        ' a 4th, while validating row 0 does nothing.
        If Status <= 1 OrElse e.RowIndex < dgvItem.RowCount - 1 Then Exit Sub
        If Not JS_fIsNull(dgvItem.Item("ItemID", e.RowIndex).Value, "").Equals("") Then JS_sDataAddRow(_Detail.DataList)
    End Sub
    Private Sub dgvSub_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvSub.Enter, dgvSub.Click
        ' A current item is required so the new error row gets a non-empty DRowID from SubFilter.
        If Status > 1 AndAlso dgvSub.RowCount = 0 AndAlso dgvItem.CurrentRow IsNot Nothing Then AddSub()
    End Sub
    Private Sub dgvSub_CellValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvSub.CellValidated
        If Status <= 1 OrElse e.RowIndex < dgvSub.RowCount - 1 Then Exit Sub
        ' As in the item grid, a new error row is appended only once the last row has an ErrorID.
        If Not JS_fIsNull(dgvSub.Item("ErrorID", e.RowIndex).Value, "").Equals("") Then AddSub()
    End Sub
    Private Sub AddSub()
        JS_sDataAddRow(_Sub.DataList)
        ' The DRowID that SubFilter stored is written into the new row so it matches the current
        ' filter and stays visible.
        _Sub.DataList.Rows(_Sub.DataList.Rows.Count - 1)("DRowID") = _Sub.DataList.Columns("DRowID").DefaultValue
    End Sub
    ''' <summary>
    ''' "Đọc Chứng từ": the lines of the receipt or issue of the checked transaction whose number is typed become the items to
    ''' check, and its object the check's when none is chosen.
    ''' </summary>
    Private Sub btnDocID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDocID.Click
        ' Exits while only browsing, or when JS_fErrorPro returns True for the transaction box.
        If Status <= 1 OrElse JS_fErrorPro(cmbQCTransID, Status, "") Then Exit Sub
        With New ALL.JS_frmBarcodeRead
            .TransID = cmbQCTransID.Text
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' The number read in the dialog (EntryID) and the chosen transaction select the
            ' document lines returned by QC_spCheckingItem_Doc.
            Dim _dt As DataTable = JS_fReturnDataTable("QC_spCheckingItem_Doc", {"@TransID", "@DocumentID"}, {cmbQCTransID.Text, .EntryID}, True)
            JS_sDelNone(_Detail.DataList, "ItemID")
            For Each _r As DataRow In _dt.Rows
                JS_sDataAddRow(_Detail.DataList)
                With _Detail.DataList.Rows(_Detail.DataList.Rows.Count - 1)
                    ' Only ItemID, ItemName and InvQty are copied from each returned line; the new
                    ' row's other columns keep what JS_sDataAddRow gave them.
                    .Item("ItemID") = _r("ItemID") : .Item("ItemName") = _r("ItemName") : .Item("InvQty") = _r("InvQty")
                End With
            Next
            ' The object is taken from the first returned line only.
            If _dt.Rows.Count > 0 AndAlso cmbObjectID.Text.Equals("") Then cmbObjectID.Text = JS_fIsNull(_dt.Rows(0)("ObjectID"), "")
        End With
    End Sub
    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        ' While browsing, selection changes come from the binding, so the stored object name is
        ' left unchanged.
        If Status <= 1 Then Exit Sub
        txtObjectName.Text = cmbObjectID.ColValue("ObjectName")
    End Sub
#End Region

#Region "Action"
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        sptList.SelectedTabIndex = 1
        _List.DataList.Rows.Add()
        ' The new row's place in the BindSource view is looked up with JS_fViewIndex rather than
        ' assumed to be the last position.
        _List.BindSource.Position = Libs.JS_fViewIndex(_List.BindSource, _List.DataList.Rows(_List.DataList.Rows.Count - 1))
        ' Status is set to 2 before the key changes, so lblMRowID_TextChanged skips its reload;
        ' LoadDetail is then called explicitly below.
        JS_ActionBar1.Status = 2
        lblMRowID.Text = JS_NewID()
        cldDocumentDate.Value = Today
        cmbBranchID.Text = JS_BranchID
        cmbDebtAcctID.Text = _QC.DebtAcctID
        chkIsPosted.Checked = False
        LoadDetail()
        ' AutoID runs after the branch and date are filled in, because it uses them to build the
        ' number.
        AutoID()
        cldDocumentDate.Focus()
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        sptList.SelectedTabIndex = 1
        ' Status 3 is set before LoadDetail so the edit grids open on the saved rows and AutoID
        ' leaves the number unchanged.
        JS_ActionBar1.Status = 3
        LoadDetail()
        txtMemoVN.Focus()
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The position is read before the row is removed, because the new position is worked out
        ' from it.
        Dim RowIndex As Integer = _List.BindSource.Position
        _List.MRowID = lblMRowID.Text
        If Not _List.DataDel Then Exit Sub
        JS_sAuditLog(MenuID, "Delete", txtDocumentID.Text, 0D)
        _List.BindSource.RemoveAt(RowIndex)
        LockEdit()
        ' With 5 checks, deleting index 4 leaves 4, so the position moves to 3; deleting index 2
        ' keeps position 2, which is now the next check.
        If RowIndex = _List.BindSource.Count Then
            _List.BindSource.Position = RowIndex - 1
        ElseIf RowIndex > 0 Then
            _List.BindSource.Position = RowIndex
        End If
    End Sub
    Private Function BefSave() As Boolean
        AP_Err.Clear()
        ' A branch and a transaction are required before numbering.
        If JS_fErrorPro(cmbBranchID, Status, "") OrElse JS_fErrorPro(cmbQCTransID, Status, "") Then Return False
        ' The number is filled or checked first so the duplicate test sees the final number.
        If Not AutoID() Then Return False
        ' The header key is passed along with the number to JS_DupEntryID.
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Return False
        End If
        Return ControlRequire()
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        ' Pending cell edits are committed to the item and error tables before they are saved.
        dgvItem.EndEdit() : dgvSub.EndEdit()
        ' The status is kept from before the save so the audit log can record Add or Edit.
        Dim _Status As Byte = Status
        ' All three saves share one session ID.
        _List.SessionID = JS_NewID()
        _Detail.SessionID = _List.SessionID
        _Sub.SessionID = _List.SessionID
        ' Items are saved first, then errors, then the header; if the item save fails the errors
        ' are not tried, and the header is written only when both succeed.
        If Not _Detail.DataSave() OrElse Not _Sub.DataSave() Then Exit Sub
        With _List
            .MRowID = lblMRowID.Text
            .DocumentID = txtDocumentID.Text
            .DocumentDate = cldDocumentDate.Value
            .MemoVN = txtMemoVN.Text
            .MemoEG = txtMemoEG.Text
            .ObjectID = cmbObjectID.Text
            .DebtAcctID = cmbDebtAcctID.Text
            .BranchID = cmbBranchID.Text
            .QCTransID = cmbQCTransID.Text
            .AutomaticText = JS_fIsNull(txtDocumentID.Tag, "")
            .iSave = Status
            If Not .DataSave() Then Exit Sub
        End With
        _List.BindSource.EndEdit()
        JS_sAuditLog(MenuID, IIf(_Status = 2, "Add", "Edit"), txtDocumentID.Text, 0D)
        ' LockEdit returns the status to browsing, and LoadDetail then reloads the saved rows.
        LockEdit()
        LoadDetail()
    End Sub
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo drops unsaved changes by running the list search again and reloading the details.
        dgvList.Find()
        LoadDetail()
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        _AP = New JS_APSetup
        dgvList.Enabled = CloseButton
        For Each _Grid As JS_GridX In New JS_GridX() {dgvItem, dgvSub}
            ' The item and error grids take edits and deletions only while adding or editing.
            _Grid.ReadOnly = Status <= 1
            _Grid.AllowUserToDeleteRows = Status > 1
        Next
        ' Debt is posted or cancelled on a saved check only, and only where QC updates debt.
        btnPost.Enabled = Status = 1 AndAlso _QC.IsDebt
        btnDel.Enabled = Status = 1 AndAlso _QC.IsDebt
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        With _List
            .MenuAllow = MenuAllow
            .MRowID = lblMRowID.Text
            .DataPrint()
        End With
    End Sub
#End Region

#Region "Number and debt"
    Private Sub btnID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnID.Click
        ' A saved check changes its number through the dialog; a new one takes the next number.
        If Status = 1 Then
            ' The dialog gets the key and the current number as both old and new; the number is
            ' replaced only when the dialog returns OK.
            With New ALL.JS_frmEntryIDChange
                .TransID = TransID
                .TransName = Me.Text
                .RowID = lblMRowID.Text
                .EntryID1 = txtDocumentID.Text
                .EntryID2 = txtDocumentID.Text
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then txtDocumentID.Text = .EntryID2
            End With
        Else
            AutoID()
        End If
    End Sub
    Private Function AutoID() As Boolean
        ' Without automatic numbering the typed number is only checked, and the function returns
        ' True when JS_fErrorPro finds no error.
        If Not _Trans.IsAuto Then Return Not JS_fErrorPro(txtDocumentID, Status, "")
        ' An edited check keeps its number.
        If Status = 3 Then Return True
        Dim _Auto As New JS_Automatic
        With _Auto
            .BranchID = cmbBranchID.Text
            .TransID = TransID
            .ObjectID = cmbObjectID.Text
            .TransDate = cldDocumentDate.Value
            ' If CreateID fails the function returns False and the number box is left as it was.
            If Not .CreateID() Then Return False
            txtDocumentID.Text = .DocumentID
            ' The Tag keeps the AutomaticText that SaveClick passes on to the header save.
            txtDocumentID.Tag = .AutomaticText
        End With
        Return True
    End Function
    Private Sub btnPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPost.Click
        PostDebt(True)
    End Sub
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        PostDebt(False)
    End Sub
    ''' <summary>
    ''' Posts the check's error amounts to the supplier's debt (or cancels the posting) through
    ''' QC_spChecking_Post, then marks the check as posted or not.
    ''' </summary>
    Private Sub PostDebt(ByVal _IsPosted As Boolean)
        ' There is nothing to post when no check is loaded.
        If _List.BindSource.Count <= 0 Then Exit Sub
        Dim _Params() As String = {"@MRowID", "@IsPosted", "@CreatorID"}
        Dim _Values() As Object = {lblMRowID.Text, _IsPosted, JS_UserID}
        ' The key, the posted flag and the user go to QC_spChecking_Post; if it fails, neither the
        ' checkbox nor the audit log changes.
        If Not JS_fExecuteNonQuery("QC_spChecking_Post", _Params, _Values, True) Then Exit Sub
        chkIsPosted.Checked = _IsPosted
        ' The posted flag is written into the bound row so the list shows it without a reload.
        _List.BindSource.EndEdit()
        JS_sAuditLog(MenuID, IIf(_IsPosted, "Post", "UnPost"), txtDocumentID.Text, 0D)
    End Sub
#End Region

End Class
