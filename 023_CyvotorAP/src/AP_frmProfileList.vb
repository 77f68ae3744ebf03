Imports Cyvotor.Libs

''' <summary>
''' Transaction profiles (AP_tblProfileList): per document type the data book, currency and order type
''' JS_Profile reads, the code JS_Automatic puts in document numbers, and the accounts, stores, object, codes
''' and options the document screens take from the profile picked in their header. Saved by AP_spProfileList_Save,
''' removed by AP_spProfileList_Del.
''' </summary>
Public Class AP_frmProfileList
    ''' <summary>
    ''' _dt holds the rows of the latest search and is replaced on every FindClick. Add appends its
    ''' blank row here, so rows added but not saved live only in this table until a reload drops
    ''' them.
    ''' </summary>
    Private _dt As New DataTable
    ''' <summary>
    ''' Every control reads the current row of bds: the grid, the action bar and each field binding.
    ''' Moving Position therefore changes what the edit boxes show.
    ''' </summary>
    Private WithEvents bds As New BindingSource

    ''' <summary>
    ''' The grid is a read-only list with a search bar. Rows are created, changed and removed only
    ''' through the action bar and the edit boxes, never typed into the grid.
    ''' </summary>
    Private Sub Grid()
        Dim dgcMenu As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()

            ' These set the query the grid's Find runs. The resulting text is read back as
            ' SQLResult in both FindClick and PrintClick, so the list and the report come from the
            ' same query.
            .SQLSelect = "SELECT * FROM AP_tblProfileList"
            .SQLOrder = "ProfileID"
        End With
    End Sub
    ''' <summary>
    ''' Each binding's third argument enables formatting, so DBNull values in a blank new row are
    ''' converted for the control instead of being assigned raw. The column names must match those
    ''' returned by SELECT *, or the binding fails.
    ''' </summary>
    Private Sub Bind()
        txtProfileID.DataBindings.Add(New Binding("Text", bds, "ProfileID", True))
        txtProfileName.DataBindings.Add(New Binding("Text", bds, "ProfileName", True))
        cmbTransID.DataBindings.Add(New Binding("Text", bds, "TransID", True))
        txtCodeID.DataBindings.Add(New Binding("Text", bds, "CodeID", True))
        cmbOrglID.DataBindings.Add(New Binding("Text", bds, "OrglID", True))
        nudiData.DataBindings.Add(New Binding("Value", bds, "iData", True))
        nudSO_iSOType.DataBindings.Add(New Binding("Value", bds, "SO_iSOType", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", bds, "IsLocked", True))
        nudiType.DataBindings.Add(New Binding("Value", bds, "iType", True))
        cmbAcctID1.DataBindings.Add(New Binding("Text", bds, "AcctID1", True))
        cmbAcctID2.DataBindings.Add(New Binding("Text", bds, "AcctID2", True))
        cmbAcctID3.DataBindings.Add(New Binding("Text", bds, "AcctID3", True))
        cmbAcctID4.DataBindings.Add(New Binding("Text", bds, "AcctID4", True))
        cmbVATAcctID.DataBindings.Add(New Binding("Text", bds, "VATAcctID", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))
        cmbStoreID1.DataBindings.Add(New Binding("Text", bds, "StoreID1", True))
        cmbStoreID2.DataBindings.Add(New Binding("Text", bds, "StoreID2", True))
        cmbJobID.DataBindings.Add(New Binding("Text", bds, "JobID", True))
        cmbCostID.DataBindings.Add(New Binding("Text", bds, "CostID", True))
        cmbACode1ID.DataBindings.Add(New Binding("Text", bds, "ACode1ID", True))
        cmbACode2ID.DataBindings.Add(New Binding("Text", bds, "ACode2ID", True))
        cmbACode3ID.DataBindings.Add(New Binding("Text", bds, "ACode3ID", True))
        cmbACode4ID.DataBindings.Add(New Binding("Text", bds, "ACode4ID", True))
        cmbACode5ID.DataBindings.Add(New Binding("Text", bds, "ACode5ID", True))
        chkIsNoneVAT.DataBindings.Add(New Binding("Checked", bds, "IsNoneVAT", True))
        chkIsCheck1.DataBindings.Add(New Binding("Checked", bds, "IsCheck1", True))
    End Sub
    ''' <summary>
    ''' LockEdit is called after a load, a save and a delete to return the bar from Add or Edit to a
    ''' resting state.
    ''' </summary>
    Private Sub LockEdit()
        ' Status is 1 when there are rows and 0 when the list is empty.
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub

    ''' <summary>
    ''' The combos are filled before any row is bound, so the Text values the bindings assign can
    ''' match existing items. Bind runs last because the bindings need bds to already have the data
    ''' source that Find supplies through FindClick.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ComboAP.JS_sAPTransList(cmbTransID, "")
        ComboCF.JS_sCFForgList(cmbOrglID)
        ComboCF.JS_sCFAccountList(cmbAcctID1, "", True, True)
        ComboCF.JS_sCFAccountList(cmbAcctID2, "", True, True)
        ComboCF.JS_sCFAccountList(cmbAcctID3, "", True, True)
        ComboCF.JS_sCFAccountList(cmbAcctID4, "", True, True)
        ComboCF.JS_sCFAccountList(cmbVATAcctID, "", True, True)
        DataLoad.JS_sObjectList(cmbObjectID, 0, 2)
        ComboCF.JS_sCFStoreList(cmbStoreID1)
        ComboCF.JS_sCFStoreList(cmbStoreID2)
        ComboCF.JS_sCFJobList(cmbJobID, "", True, True)
        ComboCF.JS_sCFCostList(cmbCostID, "", True, True)
        ComboCF.JS_sCFACode1List(cmbACode1ID, "", True, True)
        ComboCF.JS_sCFACode2List(cmbACode2ID, "", True, True)
        ComboCF.JS_sCFACode3List(cmbACode3ID, "", True, True)
        ComboCF.JS_sCFACode4List(cmbACode4ID, "", True, True)
        ComboCF.JS_sCFACode5List(cmbACode5ID, "", True, True)
        Grid()
        dgvList.Find()
        Bind()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        ' A new DataTable replaces the old one on each search. The same path serves Undo, which is
        ' how unsaved rows disappear.
        _dt = Data.JS_fReturnDataTable(dgvList.SQLResult, False)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        ' Clearing the source first forces the grid to rebind to the new table.
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' Rows.Add() creates a row with every column empty. JS_fViewIndex is given bds and that
        ' row, and its result becomes the binding position, so the edit boxes show the new row.
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        ' Status 2 marks adding. BefSave uses it to run the duplicate check, and SaveClick uses it
        ' to log "Add" instead of "Edit".
        JS_ActionBar1.Status = 2
        ' The new row has no values, so these checks and the data book are set explicitly to give
        ' defined starting values.
        chkIsLocked.Checked = False
        chkIsNoneVAT.Checked = False
        chkIsCheck1.Checked = False
        ' A new profile keeps its documents in data book 1, the one the reports read by default.
        nudiData.Value = 1
        txtProfileID.Focus()
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' Position and ID are read first because RemoveAt moves the binding.
        Dim iRow As Integer = bds.Position
        Dim sDeletedID As String = txtProfileID.Text
        ' The database delete comes first. The row leaves the list only when the procedure reports
        ' success, so a failure leaves the list and the table unchanged.
        If Data.JS_fExecuteNonQuery("AP_spProfileList_Del", New String() {"@ProfileID"}, New Object() {sDeletedID}, True) Then
            bds.RemoveAt(iRow)
            LockEdit()
            ' The code saved before RemoveAt is logged, because by now txtProfileID shows a
            ' different row.
            Subs.JS_sAuditLog(MenuID, "Delete", sDeletedID, 0)
        End If
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
    End Sub
    ''' <summary>
    ''' BefSave returns False at the first failed check and leaves a marker on that field. The
    ''' checks run in order: required code, name and transaction type; then a duplicate code when
    ''' adding; then ControlRequire for the rest.
    ''' </summary>
    Private Function BefSave() As Boolean
        AP_Err.Clear()
        ' JS_fErrorPro returns True when a field is in error, and OrElse stops at the first one.
        ' For example, an empty name with an empty transaction type flags only the name.
        If Funs.JS_fErrorPro(txtProfileID, Status, "") OrElse _
           Funs.JS_fErrorPro(txtProfileName, Status, "") OrElse _
           Funs.JS_fErrorPro(cmbTransID, Status, "") Then Return False
        ' The duplicate check runs only when adding; when editing the code box is disabled.
        If Status = 2 Then
            If Data.JS_fExistID(txtProfileID.Text, "AP_tblProfileList", "ProfileID") Then
                AP_Err.SetError(txtProfileID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
                txtProfileID.Focus()
                Return False
            End If
        End If
        Return ControlRequire()
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        ' Names and values are paired by position, 27 of each. A field added to one list must go
        ' in at the same index in the other, or every later parameter receives the wrong value.
        Dim _Name As String() = {"@ProfileID", "@ProfileName", "@TransID", "@CodeID", _
                                 "@OrglID", "@iData", "@SO_iSOType", "@iType", _
                                 "@AcctID1", "@AcctID2", "@AcctID3", "@AcctID4", "@VATAcctID", _
                                 "@ObjectID", "@StoreID1", "@StoreID2", "@JobID", "@CostID", _
                                 "@ACode1ID", "@ACode2ID", "@ACode3ID", "@ACode4ID", "@ACode5ID", _
                                 "@IsNoneVAT", "@IsCheck1", "@IsLocked", "@CreatorID"}
        ' Values are read from the controls rather than from the bound row, so text typed but not
        ' yet committed to the row is still sent.
        Dim _Value As Object() = {txtProfileID.Text, txtProfileName.Text, cmbTransID.Text, txtCodeID.Text, _
                                  cmbOrglID.Text, nudiData.Value, nudSO_iSOType.Value, nudiType.Value, _
                                  cmbAcctID1.Text, cmbAcctID2.Text, cmbAcctID3.Text, cmbAcctID4.Text, cmbVATAcctID.Text, _
                                  cmbObjectID.Text, cmbStoreID1.Text, cmbStoreID2.Text, cmbJobID.Text, cmbCostID.Text, _
                                  cmbACode1ID.Text, cmbACode2ID.Text, cmbACode3ID.Text, cmbACode4ID.Text, cmbACode5ID.Text, _
                                  chkIsNoneVAT.Checked, chkIsCheck1.Checked, chkIsLocked.Checked, Common.JS_UserID}
        ' CreatorID is filled from Common.JS_UserID rather than from any field on the form.
        If Data.JS_fExecuteNonQuery("AP_spProfileList_Save", _Name, _Value, True) Then
            ' EndEdit commits the control values into the DataRow only after the database has
            ' accepted them, so a failed save leaves the row still in edit.
            bds.EndEdit()
            ' Logged before LockEdit resets the status, so the entry tells Add from Edit.
            Subs.JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), txtProfileID.Text, 0)
            LockEdit()
        End If
    End Sub
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo drops unsaved rows by reloading from the database.
        dgvList.Find()
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        dgvList.Enabled = Me.CloseButton
        ' In Edit the code box is disabled, so the @ProfileID sent on save is always the key of
        ' the row being edited.
        If Me.Status = 3 Then txtProfileID.Enabled = False
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' The report runs under this menu's id and the AP module, using the grid's last query and
        ' the form's CanPrt value.
        Dim objMenu As New JS_MenuRun
        With objMenu
            .ReportID = MenuID
            .ModuleID = "AP"
            ' The report lists the rows the grid found.
            .SQL = dgvList.SQLResult
            .CanPrt = CanPrt
        End With
        FR.MenuFR.JS_MenuFR(objMenu)
    End Sub
End Class
