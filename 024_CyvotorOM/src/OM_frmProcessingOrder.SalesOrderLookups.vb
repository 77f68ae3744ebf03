' Pulls lines into the order's F grid (`_dtF`/`dgvF`) from a stored procedure, keyed by a session
' id that a picker dialog returns, then reloads the F and S detail grids, recalculates row
' quantities and relocks cells. Allocation dialogs edit `_dtF` or `_dtM` in place, after which
' amounts and summaries are refreshed. `_IsCalculating` is set around each row's recalculation,
' and `_IsFChange` records which allocation ran last. `BalAlertCheck` copies the F rows into an
' item list, saves it and reports whether an alert was found.
Imports System.Windows.Forms
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs

Partial Public Class OM_frmProcessingOrder
    Inherits Cyvotor.Libs.JS_Form

    Private Sub btnText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnText.Click
        ' The document text dialog opens only when Status is 1; any other status returns without
        ' showing it.
        If Me.Status <> 1 Then Exit Sub
        Dim f As New ALL.AL_frmDocumentText
        f.MenuAllow = MenuAllow
        f.TransID = TransID
        f.RowID = Me.lblMRowID.Text
        f.ShowDialog(Me)
    End Sub

    Private Sub btnSOID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSOID.Click
        Dim f As New OM_frmProcessingOrderSO
        f.MenuAllow = MenuAllow
        If f.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            ' `LoadSO` runs before `lblSOID` is updated, so while it loads, the label still holds
            ' the previous id.
            LoadSO(f.RowID)
            Me.lblSOID.Text = f.RowID
        End If
    End Sub

    Private Sub LoadSO(ByVal _SessionID As String)
        ' Pending edits are committed first; the merge then keeps current values with
        ' `preserveChanges` True, and `MissingSchemaAction.Ignore` drops result columns that
        ' `_dtF` lacks.
        _dtF.AcceptChanges()
        Dim dtM As New DataTable
        dtM = JS_fReturnDataTable("PM_spProductionOrderF_SO", New String() {"@SessionID"}, New Object() {_SessionID}, True)
        _dtF.Merge(dtM, True, MissingSchemaAction.Ignore)
        LoadDetailF()
        LoadDetailS()
        For iRowF As Integer = 0 To dgvF.RowCount - 1
            ' The flag is raised and cleared around each row, so it is False again once every row
            ' is done.
            _IsCalculating = True
            Call QtyCalcF("InvQty", iRowF)
            ' `StoreID` takes the profile's `StoreID1`, falling back to the row's own `StoreID`
            ' when the profile value is null.
            dgvF("StoreID", iRowF).Value = JS_fIsNull(cmbProfileID.ColValue("StoreID1"), dgvF("StoreID", iRowF).Value)
            _IsCalculating = False
        Next
        For iRowS As Integer = 0 To dgvS.RowCount - 1
            _IsCalculating = True
            Call QtyCalcS("InvQty", iRowS)
            dgvS("StoreID", iRowS).Value = JS_fIsNull(cmbProfileID.ColValue("StoreID1"), dgvS("StoreID", iRowS).Value)
            _IsCalculating = False
        Next
        JS_sDelNone(_dtF, "FItemID")
        Call LockCell()
        sptDetail.SelectedTabIndex = 0
    End Sub

    Private Sub btnSMP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSMP.Click
        Dim f As New OM_frmProcessingOrderSMP
        f.MenuAllow = MenuAllow
        ' The SMP picker receives the current branch and object text before it is shown.
        f.BranchID = Me.cmbBranchID.Text
        f.ObjectID = Me.cmbObjectID.Text
        If f.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            LoadSO(f.RowID)
            Me.lblSOID.Text = f.RowID
        End If
    End Sub

    Private Sub btnCFI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCFI.Click
        ' CFI loading needs `IsOMNonePP`, and no SO or PP id already shown on the form.
        If Not _OM.IsOMNonePP Then Exit Sub
        If Not lblSOID.Text.Equals("") Then Exit Sub
        If Not lblPPID.Text.Equals("") Then Exit Sub

        Dim f As New ALL.AL_frmItemSelected
        If f.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Call CFILoad(f.RowID)
        End If
    End Sub

    Private Sub CFILoad(ByVal _SessionID As String)
        Dim dtM As New DataTable
        dtM = JS_fReturnDataTable("PM_spProductionOrderF_CFI", New String() {"@SessionID"}, New Object() {_SessionID}, True)

        ' A null or empty result returns early and leaves the grids untouched.
        If dtM Is Nothing OrElse dtM.Rows.Count <= 0 Then Exit Sub

        ' Unlike `LoadSO`, nothing is committed first and `preserveChanges` is False; rows get no
        ' quantity recalculation or store default.
        _dtF.Merge(dtM, False, MissingSchemaAction.Ignore)
        LoadDetailF()
        LoadDetailS()
        ' Cells are locked before `JS_sDelNone`, the reverse of the order in `LoadSO`.
        Me.LockCell()
        JS_sDelNone(_dtF, "FItemID")
    End Sub

    Private Sub btnAlloF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlloF.Click
        ' Commits `_dtF` edits before the table is handed to the dialog, along with the column
        ' names for item, name, color and size.
        sptDetail.SelectedTabIndex = 0
        _dtF.AcceptChanges()
        Dim f As New ALL.AP_frmItemSum
        f.MenuAllow = MenuAllow
        f.ItemID = "FItemID" : f.ItemName = "ItemName" : f.ColorID = "FColorID" : f.ItemSize = "FItemSize"
        f.iStatus = Status
        f.Data = _dtF
        If f.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            ' Allocation changes quantities, so each row's amount is recomputed from its price and the totals
            ' refreshed.
            With dgvF
                For iRowF As Integer = 0 To .RowCount - 1
                    Call AmtCalcF("InvUnit", iRowF)
                Next
            End With
            dgvF.Summary()
            ' Set True here, whereas the M allocation sets it False.
            _IsFChange = True
        End If
    End Sub

    Private Sub btnAlloM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlloM.Click
        ' Same dialog as the F allocation, but bound to `_dtM` and the M column names, with no
        ' per-row amount recalculation.
        sptDetail.SelectedTabIndex = 1
        _dtM.AcceptChanges()
        Dim f As New ALL.AP_frmItemSum
        f.MenuAllow = MenuAllow
        f.ItemID = "MItemID" : f.ItemName = "ItemName" : f.ColorID = "MColorID" : f.ItemSize = "MItemSize"
        f.iStatus = Status
        f.Data = _dtM

        If f.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            dgvM.Summary()
            _IsFChange = False
        End If
    End Sub

#Region "FX_Code"
    Private Sub JS_GridBarF_AftClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_GridBarF.AftRemoveClick, JS_GridBarF.AftAddClick
        With dgvF
            ' Every row is relocked after an add or remove, since the rows' positions can change.
            For iRowF As Integer = 0 To .RowCount - 1
                Call Me.LockCellF(iRowF)
            Next
        End With
    End Sub

    Private Sub JS_GridBarS_AftClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_GridBarS.AftRemoveClick, JS_GridBarS.AftAddClick
        With dgvS
            For iRowS As Integer = 0 To .RowCount - 1
                Call Me.LockCellS(iRowS)
            Next
        End With
    End Sub

    Private Sub JS_GridBarM_AftClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_GridBarM.AftRemoveClick, JS_GridBarM.AftAddClick
        With dgvM
            For m As Integer = 0 To .RowCount - 1
                Call Me.LockCellM(m)
            Next
        End With
    End Sub

    Private Function BalAlertCheck() As Boolean
        Dim OM As New JS_IVSetup
        ' With alerts turned off, the check passes at once and nothing is saved.
        If Not OM.IsAlerts Then Return True
        'Kiem tra phan bo het thi moi Save duoc
        Dim dt As New ALL.AP_ItemList
        With dgvF
            For m As Integer = 0 To .RowCount - 1
                ' Rows with a blank or null `FItemID` are skipped.
                If Funs.JS_fIsNull(.Item("FItemID", m).Value, "").Equals("") Then Continue For 'Loai tru dong trang
                With dt
                    ' Store and location are left blank, so rows are keyed only by item, color and
                    ' size. `CInt` and `CDec` throw on null or non-numeric cells.
                    .StoreID = ""
                    .LocationID = ""
                    .ItemID = CStr(dgvF("FItemID", m).Value)
                    .ColorID = CStr(dgvF("FColorID", m).Value)
                    .ItemSize = CInt(dgvF("FItemSize", m).Value)
                    .InvQty = CDec(dgvF("InvQty", m).Value)
                    .VolQty = CDec(dgvF("VolQty", m).Value)
                    .RowAdd()
                End With
            Next
        End With

        With dt
            ' The list is tied to this order's `RowID` and branch; `Del` runs before `Save` for
            ' that session.
            .SessionID = Me.RowID
            .BranchID = Me.cmbBranchID.Text
            .iData = ALL.JS_iItemData.ListChk
            .Del()
            .Save()
        End With
        ' Returns True only when `AlertCheck` reports no alert.
        Return Not dt.AlertCheck()
    End Function
#End Region

    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        ' Only the "Email" tag is handled; the report id becomes `TransID` followed by "%".
        If Sender.Tag = "Email" Then
            MenuRun.ReportID = TransID & "%"
            MenuRun.TransID = TransID
            Dim f As New ALL.UT_frmAutoMail
            f.TransID = TransID
            f.MenuRun = MenuRun
            f.ShowDialog(Me)
            Exit Sub
        End If
    End Sub
End Class
