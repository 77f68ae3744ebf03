Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common
Imports Cyvotor.ALL

Partial Public Class SI_frmSellingReturn
    Inherits JS_Form

    ''' <summary>
    ''' Returns True when the row's InvUMID and VolUMID hold the same text, compared
    ''' case-sensitively as strings. The ItemID branch of dgvDetail_CellValueChanged uses it to make
    ''' the Factor cell read-only when both units are equal.
    ''' </summary>
    Private Function IsSameUM(ByVal _Row As Integer) As Boolean
        With dgvDetail
            Return String.Compare(CStr(.Item("InvUMID", _Row).Value), CStr(.Item("VolUMID", _Row).Value)) = 0
        End With
    End Function
    ''' <summary>
    ''' Handles edits on the detail grid in two ways. Choosing an item copies that item's defaults
    ''' from the combo's selected entry into the row. Editing a quantity, amount, discount, VAT or
    ''' commission column sends the row to the matching calc routine. The shared _IsCalculating flag
    ''' stops a CellValueChanged raised during a calc routine from starting another one.
    ''' </summary>
    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        ' Any runtime error jumps to Exitsub, which clears _IsCalculating. Without this, a failure
        ' in the middle of a calc would leave the flag True and silently block every later
        ' recalculation.
        On Error GoTo Exitsub
        ' Header cells (column index -1) are ignored, and so is any Status of 1 or less. Cell
        ' changes that occur with no current cell are also ignored, such as those made while data
        ' is being bound.
        If (e.ColumnIndex < 0) OrElse (Status <= 1) OrElse (dgvDetail.CurrentCell Is Nothing) Then Exit Sub
        Dim _ColName As String = dgvDetail.Columns(e.ColumnIndex).Name
        Select Case _ColName
            Case "ItemID"
                Dim _Col As JS_GridColComboEx = dgvDetail.Columns(e.ColumnIndex)
                ' A negative SelectedIndex means no item is selected in the combo, so there is
                ' nothing to copy.
                If _Col.SelectedIndex < 0 Then Exit Sub
                With dgvDetail
                    .Item("ItemName", e.RowIndex).Value = _Col.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = _Col.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = _Col.ColValue("VolUMID")
                    ' The item's own store is applied only when the profile has no StoreID1.
                    ' Otherwise the profile store, which LoadLines fills in, is left in place.
                    If cmbProfileID.ColValue("StoreID1").Equals("") Then .Item("StoreID", e.RowIndex).Value = _Col.ColValue("StoreID")
                    .Item("VATID", e.RowIndex).Value = _Col.ColValue("OutVATID")
                    .Item("iItem", e.RowIndex).Value = _Col.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = _Col.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = _Col.ColValue("IsSize")
                    .Item("IsFixedFactor", e.RowIndex).Value = _Col.ColValue("IsFixedFactor")
                    .Item("Factor", e.RowIndex).Value = _Col.ColValue("Factor")
                    ' Factor is locked when the item has a fixed factor or when both units are the
                    ' same. For example, if InvUMID and VolUMID are both "PCS", the cell becomes
                    ' read-only whatever IsFixedFactor holds.
                    .Item("Factor", e.RowIndex).ReadOnly = (.Item("IsFixedFactor", e.RowIndex).Value OrElse (IsSameUM(e.RowIndex)))
                    ' LoadLines binds dgvAcct to the same _dtD table as dgvDetail, so e.RowIndex
                    ' addresses the same line in both grids. This writes the item's inventory
                    ' account onto the account row for that line.
                    dgvAcct.Item("InvAcctID", e.RowIndex).Value = _Col.ColValue("InvAcctID")
                End With
            Case "Factor", "InvQty", "VolQty", "InvUnit", "VolUnit", _
            "OrglAmtBefDisc", "DiscPercent", "OrglAmtDisc", "VATID", "BaseAmtVAT", "ComUnit", "ComOrglAmt"
                ' Setting the flag before the calc and clearing it afterwards makes the nested
                ' CellValueChanged events raised inside the calc exit at this check.
                If _IsCalculating Then Exit Sub
                _IsCalculating = True
                Select Case _ColName
                    Case "Factor", "InvQty", "VolQty"
                        QtyCalc(_ColName, e.RowIndex)
                    Case "InvUnit", "VolUnit", "OrglAmtBefDisc"
                        AmtCalc(_ColName, e.RowIndex)
                    Case "DiscPercent", "OrglAmtDisc"
                        DiscCalc(_ColName, e.RowIndex)
                    Case "VATID", "BaseAmtVAT"
                        VATCalc(_ColName, e.RowIndex)
                    Case "ComUnit", "ComOrglAmt"
                        ComCalc(_ColName, e.RowIndex)
                End Select
                _IsCalculating = False
        End Select
        Exit Sub
Exitsub:
        _IsCalculating = False
    End Sub
    ''' <summary>
    ''' Recalculates costs when InvCost, VolCost or AmtCost is edited on the account grid. It shares
    ''' the _IsCalculating flag with the detail grid, so a calc running on either grid blocks
    ''' re-entry from both.
    ''' </summary>
    Private Sub dgvAcct_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAcct.CellValueChanged
        On Error GoTo Exitsub
        If (e.ColumnIndex < 0) OrElse (Status <= 1) OrElse (dgvAcct.CurrentCell Is Nothing) Then Exit Sub
        Dim _ColName As String = dgvAcct.Columns(e.ColumnIndex).Name
        If Not (_ColName.Equals("InvCost") OrElse _ColName.Equals("VolCost") OrElse _ColName.Equals("AmtCost")) Then Exit Sub
        If _IsCalculating Then Exit Sub
        _IsCalculating = True
        CostCalc(_ColName, e.RowIndex)
        _IsCalculating = False
        Exit Sub
Exitsub:
        _IsCalculating = False
    End Sub
    ''' <summary>
    ''' Both grids are set with AllowUserToAddRows False in StatusChanged, so new lines come from
    ''' this handler. Once the last row has an item, DataAddRow appends a fresh empty row.
    ''' </summary>
    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If Status <= 1 Then Exit Sub
        With dgvDetail
            ' Only validation of the last row can add a row; edits on earlier rows never do.
            If e.RowIndex < dgvDetail.RowCount - 1 Then Exit Sub
            ' AndAlso tests for DBNull first, so the comparison with "" never runs on a DBNull
            ' value.
            If Not ((.Item("ItemID", e.RowIndex).Value IsNot DBNull.Value) AndAlso (.Item("ItemID", e.RowIndex).Value <> "")) Then Exit Sub
            DataAddRow()
        End With
    End Sub
    ''' <summary>
    ''' Runs on both Click and Enter. When the grid is being edited and has no rows, it adds the
    ''' first line, but only after BefDetail returns True.
    ''' </summary>
    Private Sub dgvDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Click, dgvDetail.Enter
        If Status <= 1 Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If BefDetail() = False Then Exit Sub
        DataAddRow()
    End Sub
    ''' <summary>
    ''' The LocationID combo list is rebuilt from the row's StoreID each time a location cell is
    ''' entered, so the offered locations follow the store of the line being edited.
    ''' </summary>
    Private Sub dgvDetail_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellEnter
        If Status <= 1 OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        With dgvDetail
            If Not .Columns(e.ColumnIndex).Name.Equals("LocationID") Then Exit Sub
            Dim _StoreID As String = .Item("StoreID", e.RowIndex).Value
            ComboCF.JS_sCFLocationList(CType(.Columns("LocationID"), JS_GridColComboEx), _StoreID, True)
        End With
    End Sub
    ''' <summary>
    ''' After a rate change, each line is recomputed as if its InvUnit had just been edited, and the
    ''' summary bar is then refreshed.
    ''' </summary>
    Private Sub nudOrglRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudOrglRate.ValueChanged
        If Status <= 1 Then Exit Sub
        With dgvDetail
            For _i As Integer = 0 To .RowCount - 1
                AmtCalc("InvUnit", _i)
            Next
            .Summary()
        End With
    End Sub
    ''' <summary>
    ''' Derives one unit cost from AmtCost and a quantity on the detail grid. A request for
    ''' "InvCost" writes VolCost = AmtCost / VolQty, and a request for "VolCost" writes InvCost =
    ''' AmtCost / InvQty. For example, AmtCost 1000 with VolQty 4 gives VolCost 250. A zero quantity
    ''' sets the result to 0 instead of dividing.
    ''' </summary>
    Private Sub UnitCost(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvAcct
            Select Case _ColName
                Case "InvCost"
                    If dgvDetail.Item("VolQty", _iRow).Value <> 0 Then
                        .Item("VolCost", _iRow).Value = .Item("AmtCost", _iRow).Value / dgvDetail.Item("VolQty", _iRow).Value
                    Else : .Item("VolCost", _iRow).Value = 0
                    End If
                Case "VolCost"
                    If dgvDetail.Item("InvQty", _iRow).Value <> 0 Then
                        .Item("InvCost", _iRow).Value = .Item("AmtCost", _iRow).Value / dgvDetail.Item("InvQty", _iRow).Value
                    Else : .Item("InvCost", _iRow).Value = 0
                    End If
                ' For "AmtCost" the method calls itself once for each of the other two cases, so
                ' both unit costs are refreshed.
                Case "AmtCost" : UnitCost("InvCost", _iRow)
                    UnitCost("VolCost", _iRow)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Checks that every account row has all four accounts. It returns False if any are missing and
    ''' marks each blank cell with an error text. Earlier error texts are cleared first, so only the
    ''' current gaps stay marked.
    ''' </summary>
    Private Function RequiredCellA() As Boolean
        RequiredCellA = True
        Dim r As Integer

        With dgvAcct
            .ErrorClear()

            For r = 0 To .RowCount - 1
                ' The last row is skipped when its ItemID is blank. That is the empty row appended
                ' by dgvDetail_CellValidated, and it is not a real line.
                If JS_fIsNull(.Item("ItemID", r).Value, "").Equals("") AndAlso r = dgvAcct.RowCount - 1 Then

                Else
                    If JS_fIsNull(.Item("InvAcctID", r).Value, "").Equals("") Then
                        .Item("InvAcctID", r).ErrorText = "Ô này bắt buộc nhập."
                        ' The column is made visible so the error mark can be seen even if the
                        ' column layout hides it.
                        .Columns("InvAcctID").Visible = True
                        RequiredCellA = False
                    End If

                    If JS_fIsNull(.Item("CostAcctID", r).Value, "").Equals("") Then
                        .Item("CostAcctID", r).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("CostAcctID").Visible = True
                        RequiredCellA = False
                    End If

                    If JS_fIsNull(.Item("SaleAcctID", r).Value, "").Equals("") Then
                        .Item("SaleAcctID", r).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("SaleAcctID").Visible = True
                        RequiredCellA = False
                    End If

                    If JS_fIsNull(.Item("DiscAcctID", r).Value, "").Equals("") Then
                        .Item("DiscAcctID", r).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("DiscAcctID").Visible = True
                        RequiredCellA = False
                    End If
                End If
            Next

        End With

        ' On failure, the tab containing the account grid is selected so the marked cells are
        ' shown.
        If RequiredCellA = False Then SuperTabControl3.SelectedTabIndex = 1

    End Function
    Private Function RequiredSub() As Boolean
        RequiredSub = True

        ' Builds one entry for each distinct combination of the four line accounts. Lines whose
        ' InvAcctID is null or empty are left out, because VB string comparison treats Nothing as
        ' "".
        Dim qr = From c In _dtD _
                 Let InvAcctID = c.Field(Of String)("InvAcctID") _
                 Let CostAcctID = c.Field(Of String)("CostAcctID") _
                 Let SaleAcctID = c.Field(Of String)("SaleAcctID") _
                 Let DiscAcctID = c.Field(Of String)("DiscAcctID") _
                 Where InvAcctID <> "" _
                 Group c By InvAcctID, CostAcctID, SaleAcctID, DiscAcctID Into Group _
                 Select InvAcctID, CostAcctID, SaleAcctID, DiscAcctID

        ' The header debt and VAT accounts are added, plus the VAT cost account when chkIsVATCost
        ' is checked, followed by the four accounts of each combination. All of them are saved
        ' under the session RowID before Check runs.
        Dim oSub As New Cyvotor.ALL.AP_RequireSubAcct
        With oSub
            .SessionID = RowID
            .RowAdd(cmbDebtAcctID.Text)
            .RowAdd(cmbVATAcctID.Text)
            If chkIsVATCost.Checked Then .RowAdd(cmbVATCostAcctID.Text)

            For i As Integer = 0 To qr.Count - 1
                .RowAdd(qr(i).InvAcctID)
                .RowAdd(qr(i).CostAcctID)
                .RowAdd(qr(i).SaleAcctID)
                .RowAdd(qr(i).DiscAcctID)
            Next

            .Save()
            .Check()

            ' After Check, each IsJob, IsCost or IsACode flag that is set requires its header
            ' combo to pass JS_fErrorPro. Any combo that fails makes the result False.
            If .IsJob Then
                If JS_fErrorPro(cmbJobID, 2, "") Then RequiredSub = False
            End If
            If .IsCost Then
                If JS_fErrorPro(cmbCostID, 2, "") Then RequiredSub = False
            End If
            If .IsACode1 Then
                If JS_fErrorPro(cmbACode1ID, 2, "") Then RequiredSub = False
            End If
            If .IsACode2 Then
                If JS_fErrorPro(cmbACode2ID, 2, "") Then RequiredSub = False
            End If
            If .IsACode3 Then
                If JS_fErrorPro(cmbACode3ID, 2, "") Then RequiredSub = False
            End If
            If .IsACode4 Then
                If JS_fErrorPro(cmbACode4ID, 2, "") Then RequiredSub = False
            End If
            If .IsACode5 Then
                If JS_fErrorPro(cmbACode5ID, 2, "") Then RequiredSub = False
            End If

            ' On failure, tab index 3 of SuperTabControl2 is selected so the user can fill in the
            ' required combos.
            If RequiredSub = False Then SuperTabControl2.SelectedTabIndex = 3
        End With

    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        Dim IsSave As Byte
        RowID = JS_NewID

        If BefSave = False Then Exit Sub
        If SaveDetail(RowID) = False Then Exit Sub
        If JS_fCheckLocation(TransID, RowID) = False Then Exit Sub
        If AutoID() = False Then Exit Sub
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If

        ' Status is captured before Save, LoadDetail and LockEdit run. The audit entry records
        ' "Add" when Status was 2 and "Edit" for any other value.
        IsSave = Status
        If Save() Then
            LoadDetail(lblMRowID.Text)
            LockEdit()
            JS_sAuditLog(MenuID, IIf(IsSave = 2, "Add", "Edit"), txtDocumentID.Text, 0)
            If _Trans.IsMsg Then ButtonStatus("MSG")
        End If
    End Sub
    ''' <summary>
    ''' Writes the document header through one stored procedure call inside a transaction. It
    ''' returns True only after the commit. On any error the transaction is rolled back, the message
    ''' is shown and the result stays False. The connection and command are closed and disposed in
    ''' every case.
    ''' </summary>
    Private Function Save() As Boolean
        Save = False
        Dim mCmd As New SqlCommand
        Dim mCNN As New SqlConnection(AP_Code.CNN)
        Dim mTrans As SqlTransaction = Nothing
        Try
            mCNN.Open()
            mTrans = mCNN.BeginTransaction("A")
            With mCmd
                .Connection = mCNN
                ' A CommandTimeout of 0 lets the procedure run without an ADO.NET time limit.
                .CommandTimeout = 0
                .Transaction = mTrans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_spSellingItem_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@DebtDate", cldDebtDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@OrglID", cmbOrglID.Text)
                .Parameters.AddWithValue("@OrglRate", nudOrglRate.Value)
                .Parameters.AddWithValue("@ObjectID", cmbCusObjectID.Text)
                .Parameters.AddWithValue("@InvObjectID", cmbInvObjectID.Text)
                .Parameters.AddWithValue("@SalesmanID", cmbSalesmanID.Text)
                .Parameters.AddWithValue("@PaymentID", cmbPaymentID.Text)
                .Parameters.AddWithValue("@ContractID", cmbContractID.Text)

                .Parameters.AddWithValue("@DebtAcctID", cmbDebtAcctID.Text)
                .Parameters.AddWithValue("@VATAcctID", cmbVATAcctID.Text)
                .Parameters.AddWithValue("@VATCostAcctID", cmbVATCostAcctID.Text)
                .Parameters.AddWithValue("@JobID", cmbJobID.Text)
                .Parameters.AddWithValue("@CostID", cmbCostID.Text)
                .Parameters.AddWithValue("@ACode1ID", cmbACode1ID.Text)
                .Parameters.AddWithValue("@ACode2ID", cmbACode2ID.Text)
                .Parameters.AddWithValue("@ACode3ID", cmbACode3ID.Text)
                .Parameters.AddWithValue("@ACode4ID", cmbACode4ID.Text)
                .Parameters.AddWithValue("@ACode5ID", cmbACode5ID.Text)
                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)

                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@InvForm", txtInvForm.Text)
                .Parameters.AddWithValue("@InvCode", txtInvCode.Text)
                .Parameters.AddWithValue("@InvSeri", txtInvSeri.Text)
                .Parameters.AddWithValue("@InvNo", txtInvNo.Text)
                .Parameters.AddWithValue("@InvValue", nudInvValue.Value)
                .Parameters.AddWithValue("@InvDate", cldInvDate.Value)
                .Parameters.AddWithValue("@InvName", txtInvName.Text)
                .Parameters.AddWithValue("@InvAddress", txtInvAddress.Text)
                .Parameters.AddWithValue("@TaxCode", txtTaxCode.Text)
                .Parameters.AddWithValue("@InvBuyer", txtInvBuyer.Text)
                .Parameters.AddWithValue("@InvRemarks", txtInvRemarks.Text)
                .Parameters.AddWithValue("@InvMode", txtInvMode.Text)

                .Parameters.AddWithValue("@TransporterID", cmbTransporterID.Text)
                .Parameters.AddWithValue("@IRSMRowID", lblIRSMRowID.Text)
                .Parameters.AddWithValue("@DevNationID", cmbDevNationID.Text)
                .Parameters.AddWithValue("@DevName", txtDevName.Text)
                .Parameters.AddWithValue("@DevAddress", txtDevAddress.Text)
                .Parameters.AddWithValue("@DevShipper", txtDevShipper.Text)
                .Parameters.AddWithValue("@DevReceiver", txtDevReceiver.Text)
                .Parameters.AddWithValue("@DevPayment", txtDevPayment.Text)
                .Parameters.AddWithValue("@DevDriver", txtDevDriver.Text)
                .Parameters.AddWithValue("@DevTruck", txtDevTruck.Text)
                .Parameters.AddWithValue("@CusNumber", txtCusNumber.Text)
                .Parameters.AddWithValue("@CusDate", cldCusDate.Value)
                .Parameters.AddWithValue("@CusContract", txtCusContract.Text)
                .Parameters.AddWithValue("@CusItem", txtCusItem.Text)
                .Parameters.AddWithValue("@CusTruck", txtCusTruck.Text)

                .Parameters.AddWithValue("@IsBill", 0)
                ' Saved with IsST 1, which is the condition the list grid's SQLException requires
                ' for a document to appear in the list.
                .Parameters.AddWithValue("@IsST", 1)
                .Parameters.AddWithValue("@IsNoneVAT", chkIsNoneVAT.Checked)
                .Parameters.AddWithValue("@IsVATCost", chkIsVATCost.Checked)
                .Parameters.AddWithValue("@IsFixedCost", chkIsFixedCost.Checked)
                .Parameters.AddWithValue("@iData", nudiData.Value)
                .Parameters.AddWithValue("@iApp", nudiApp.Value)
                .Parameters.AddWithValue("@iStatus", nudiStatus.Value)
                ' The Tag of txtDocumentID is passed as @AutomaticText, and a null Tag becomes "".
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            mTrans.Commit()
            ' Runs only after a successful commit, so pending edits on the binding source are
            ' ended only once the database write has succeeded.
            bds.EndEdit()
            Return True
        Catch ex As Exception
            Try
                ' If Open or BeginTransaction failed, mTrans is still Nothing. The inner Try
                ' absorbs the exception from Rollback so that the original error message is the
                ' one shown.
                mTrans.Rollback()
            Catch exp As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            mCNN.Close()
            mCNN.Dispose()
            mCmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Discards uncommitted changes on _dt, locks the form, and reloads the lines of the current
    ''' document from the database.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _dt.RejectChanges()
        LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub
    ''' <summary>
    ''' Refreshes the transaction settings on every status change. When Status is above 1, it also
    ''' reloads the setup, switches to the detail tab, and locks the rate at 1 when the base
    ''' currency is selected. It then enables buttons by status: btnID follows CanEdit when Status
    ''' is 1, is always on when Status is 2 and is off otherwise. txtDocumentID is disabled for
    ''' auto-numbered transactions or when Status is 3, and focus moves to the first enabled field.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        If Status > 1 Then
            _AP = New JS_APSetup
            SuperTabControl1.SelectedTabIndex = 1

            If String.Compare(cmbOrglID.Text, _AP.BaseID) = 0 Then
                nudOrglRate.Value = 1
                nudOrglRate.Enabled = False
            Else
                nudOrglRate.Enabled = True
            End If
        End If
        dgvList.Enabled = Me.CloseButton
        dgvDetail.AllowUserToAddRows = False
        dgvDetail.EnterMode = JS_Grid.EnterModeValue.MoveNext
        dgvAcct.AllowUserToAddRows = False

        btnSI.Enabled = Not Me.CloseButton
        btnSOID.Enabled = Not Me.CloseButton
        btnIS.Enabled = Not Me.CloseButton
        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))
        btnConfirm.Enabled = Status = 1
        If _Trans.IsAuto Then txtDocumentID.Enabled = False
        If Status = 3 Then txtDocumentID.Enabled = False
        If txtDocumentID.Enabled Then
            txtDocumentID.Focus()
        Else
            cldDocumentDate.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Passes TransID as the print id, so the "Inv" branch of Print is reached only when TransID
    ''' itself is "Inv".
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub
    ''' <summary>
    ''' For "Inv", the current entry goes straight to JS_PrintCZ. Otherwise a document list is
    ''' stored under RowID. It holds only the current document when the detail tab (index 1) is
    ''' shown, or the MRowID of each row whose DocumentID cell is selected in the list. The list is
    ''' printed by session and then deleted.
    ''' </summary>
    Private Sub Print(ByVal _PrintID As String)
        Dim Prt As JS_MenuRun
        If _PrintID = "Inv" Then
            Dim _cls As New JS_MenuRun
            With _cls
                .MenuID = _PrintID
                .TransID = TransID
                .EntryID = lblMRowID.Text
                .CanPrt = CanPrt
            End With
            CZ.MenuCZ.JS_PrintCZ(_cls)
        Else
            Dim DocList As New AP_DocumentList
            DocList.SessionID = RowID
            If SuperTabControl1.SelectedTabIndex = 1 Then
                DocList.RowAdd(lblMRowID.Text)
            Else
                With dgvList
                    For i As Integer = 0 To dgvList.SelectedCells.Count - 1
                        If (.Columns.Item(.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID")) Then
                            DocList.RowAdd(.Item("MRowID", .SelectedCells(i).RowIndex).Value)
                        End If
                    Next
                End With
            End If
            DocList.Save()

            Prt = New JS_MenuRun
            With Prt
                .ModuleID = "SI"
                .MenuID = _PrintID
                .ReportID = TransID
                .SessionID = DocList.SessionID
                .EntryID = lblMRowID.Text
                .CanPrt = CanPrt
            End With
            CZ.MenuCZ.JS_PrintCZ(Prt)
            DocList.Del()
        End If
    End Sub
    ''' <summary>
    ''' Collects every line that has an item into an AP_ItemList. Store, location and account are
    ''' blanked and both quantities set to 0. The list is then sent under RowID with Del, Save and
    ''' Print called in that order. Lines without an ItemID are skipped.
    ''' </summary>
    Private Sub btnIVB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        If dgvDetail.RowCount <= 0 Then Exit Sub
        Dim _cls As New AP_ItemList
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                If JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") Then Continue For
                _cls.InvAcctID = ""
                _cls.StoreID = ""
                _cls.LocationID = ""
                _cls.ItemID = .Item("ItemID", i).Value
                _cls.ColorID = .Item("ColorID", i).Value
                _cls.ItemSize = .Item("ItemSize", i).Value
                _cls.InvQty = 0
                _cls.VolQty = 0
                _cls.RowAdd()
            Next
        End With
        With _cls
            .SessionID = RowID
            .BranchID = cmbBranchID.Text
            .iData = nudiData.Value
            .Del()
            .Save()
            .Print()
        End With
    End Sub
    ''' <summary>
    ''' Loads lines either by merging into _dtD or by replacing it, then binds both grids to the
    ''' same table. Merge keeps current values where rows match and ignores incoming columns that
    ''' _dtD lacks. Blank cost, sale and discount accounts and blank stores are filled from the
    ''' profile. QtyCalc runs on each line with _IsCalculating set, so the grid events it raises do
    ''' not start further calcs.
    ''' </summary>
    Private Sub LoadLines(ByVal _dt As DataTable, ByVal _IsMerge As Boolean)
        If _IsMerge Then _dtD.Merge(_dt, True, MissingSchemaAction.Ignore) Else _dtD = _dt
        dgvDetail.DataSource = _dtD
        dgvAcct.DataSource = _dtD
        For _i As Integer = 0 To dgvDetail.RowCount - 1
            With dgvAcct
                If JS_fIsNull(.Item("CostAcctID", _i).Value, "").Equals("") Then .Item("CostAcctID", _i).Value = JS_fIsNull(cmbProfileID.ColValue("AcctID2"), "")
                If JS_fIsNull(.Item("SaleAcctID", _i).Value, "").Equals("") Then .Item("SaleAcctID", _i).Value = JS_fIsNull(cmbProfileID.ColValue("AcctID3"), "")
                If JS_fIsNull(.Item("DiscAcctID", _i).Value, "").Equals("") Then .Item("DiscAcctID", _i).Value = JS_fIsNull(cmbProfileID.ColValue("AcctID4"), "")
            End With
            ' A store given on the line is kept; the profile store only fills blanks.
            If JS_fIsNull(dgvDetail("StoreID", _i).Value, "").Equals("") Then dgvDetail("StoreID", _i).Value = JS_fIsNull(cmbProfileID.ColValue("StoreID1"), "")
            _IsCalculating = True
            QtyCalc("InvQty", _i)
            _IsCalculating = False
        Next
        ' Runs after the per-row loop, which reads rows by position, so that loop works through
        ' every loaded row.
        JS_sDelNone(_dtD, "ItemID")
        LockCell()
    End Sub
    ''' <summary>
    ''' Allowed only while nudiStatus is 0. Picks a delivery for the current customer and currency
    ''' in a dialog. On OK, the salesman, payment and delivery number are copied from the chosen
    ''' row. The lines are loaded with merge on, so lines from several deliveries add up on one
    ''' return.
    ''' </summary>
    Private Sub btnSI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSI.Click
        If nudiStatus.Value > 0 Then Exit Sub
        If BefDetail() = False Then Exit Sub
        Dim _frm As New SI_frmSellingReturnSI
        With _frm
            .CusObjectID = cmbCusObjectID.Text
            .OrglID = cmbOrglID.Text
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            Dim _row As DataRow = .RowSelected
            If _row IsNot Nothing Then
                cmbSalesmanID.Text = JS_fIsNull(_row("SalesmanID"), "")
                cmbPaymentID.Text = JS_fIsNull(_row("PaymentID"), "")
                lblSIID.Text = _row("DocumentID")
            End If
            ' The returned lines keep the delivery's line ids (SIMReturnID, SIDReturnID).
            LoadLines(JS_fReturnDataTable("SI_spSellingItemDetail_SI", New String() {"@SessionID"}, New Object() {.RowID}, True), True)
        End With
    End Sub
    ''' <summary>
    ''' Requires a profile, then reads a sales order number from JS_frmBarcodeRead. When the order
    ''' is found, its customer, currency, salesman, payment and memo are copied to the header. Its
    ''' lines replace any existing ones because merge is off.
    ''' </summary>
    Private Sub btnSOID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSOID.Click
        If nudiStatus.Value > 0 Then Exit Sub
        If JS_fErrorPro(cmbProfileID, Status, "") Then Exit Sub
        Dim _frm As New JS_frmBarcodeRead
        With _frm
            .TransID = "SO"
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            Dim _dt As DataTable = JS_fReturnDataTable("SELECT * FROM SI_tblSellingOrder WHERE (DocumentID=@SOID)", New String() {"@SOID"}, New Object() {.EntryID}, False)
            If _dt.Rows.Count > 0 Then
                With _dt.Rows(0)
                    cmbCusObjectID.Text = .Item("CusObjectID") : cmbInvObjectID.Text = .Item("InvObjectID")
                    cmbSalesmanID.Text = JS_fIsNull(.Item("SalesmanID"), "") : cmbOrglID.Text = .Item("OrglID")
                    cmbPaymentID.Text = JS_fIsNull(.Item("PaymentID"), "") : txtMemoVN.Text = .Item("MemoVN")
                End With
            End If
            LoadLines(JS_fReturnDataTable("SI_spSellingItemDetail_SOID", New String() {"@SOID"}, New Object() {.EntryID}, True), False)
        End With
    End Sub
    ''' <summary>
    ''' Requires a customer, then replaces the lines with those of the chosen IS document for that
    ''' customer. IRSMRowID is taken from the first loaded line, or becomes "" when no lines come
    ''' back.
    ''' </summary>
    Private Sub btnIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIS.Click
        If nudiStatus.Value > 0 Then Exit Sub
        If JS_fErrorPro(cmbCusObjectID, Status, "") Then Exit Sub
        Dim _frm As New JS_frmBarcodeRead
        _frm.TransID = "IS"
        If _frm.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
        LoadLines(JS_fReturnDataTable("SI_spSellingItemDetail_ISID", New String() {"@TransID", "@ISID", "@ObjectID"}, New Object() {TransID, _frm.EntryID, cmbCusObjectID.Text}, True), False)
        lblIRSMRowID.Text = If(_dtD.Rows.Count > 0, JS_fIsNull(_dtD.Rows(0).Item("IRSMRowID"), ""), "")
        LockCell()
    End Sub
    ''' <summary>
    ''' Opens menu IMI of module IV in drill-down mode for this document, using its MRowID as both
    ''' the entry id and the row id.
    ''' </summary>
    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
        Dim _Child As New JS_MenuRun
        With _Child
            .IsThrilldown = True
            .ModuleID = "IV" : .MenuID = "IMI"
            .EntryID = lblMRowID.Text
            .RowID = lblMRowID.Text
        End With
        MenuAll.JS_TransOpen(_Child)
    End Sub
    ''' <summary>
    ''' _FormLoading is set for the whole time the dialog is open, so a second click while it runs
    ''' exits at once. An invoice customer is required before the debt balance list opens in view
    ''' mode.
    ''' </summary>
    Private Sub btnDebt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDebt.Click
        If _FormLoading Then Exit Sub
        If JS_fErrorPro(cmbInvObjectID, Status, "") Then Exit Sub
        _FormLoading = True
        Dim _frm As New AL_frmDebtBalList
        With _frm
            .TransID = TransID : .MenuAllow = MenuAllow
            .BranchID = cmbBranchID.Text
            .ObjectID = cmbInvObjectID.Text : .ObjectName = txtInvObjectName.Text
            .DebtAcctID = "%" : .iData = 1
            .Memo = txtMemoVN.Text
            .Is1Row = False : .IsView = True
            .ShowDialog(Me)
        End With
        _frm.Dispose()
        _FormLoading = False
    End Sub
    ''' <summary>
    ''' When the document date changes in an edit status, the invoice date and the debt date follow
    ''' it.
    ''' </summary>
    Private Sub cldDocumentDate_DateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cldDocumentDate.DateChanged
        If Status <= 1 Then Exit Sub
        cldInvDate.Value = cldDocumentDate.Value
        cldDebtDate.Value = cldDocumentDate.Value
    End Sub
    ''' <summary>
    ''' The customer name is shown in any status. The invoice customer, payment, nation and delivery
    ''' name and address are overwritten only in an edit status.
    ''' </summary>
    Private Sub cmbCusObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCusObjectID.SelectedIndexChanged
        txtCusObjectName.Text = cmbCusObjectID.ColValue(1)
        If Status <= 1 Then Exit Sub
        cmbInvObjectID.Text = cmbCusObjectID.Text
        cmbPaymentID.Text = CStr(cmbCusObjectID.ColValue("PaymentID"))
        cmbDevNationID.Text = CStr(cmbCusObjectID.ColValue("NationID"))
        txtDevName.Text = txtCusObjectName.Text
        txtDevAddress.Text = cmbCusObjectID.ColValue("Address")
        ' Lines read from a delivery belong to its customer.
        If Not lblSIID.Text.Equals("") Then _dtD.Rows.Clear()
    End Sub
    ''' <summary>
    ''' When the customer data changes, the invoice customer combo reloads its list.
    ''' </summary>
    Private Sub cmbCusObjectID_DataChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCusObjectID.DataChanged
        cmbInvObjectID.ReLoad()
    End Sub
    ''' <summary>
    ''' Copies the invoice name, address, tax code, buyer and receivable account from the chosen
    ''' invoice customer. Only the displayed name is updated when Status is 1 or less.
    ''' </summary>
    Private Sub cmbInvObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInvObjectID.SelectedIndexChanged
        txtInvObjectName.Text = cmbInvObjectID.ColValue(1)
        If Status <= 1 Then Exit Sub
        txtInvName.Text = cmbInvObjectID.ColValue("ObjectName")
        txtInvAddress.Text = cmbInvObjectID.ColValue("Address")
        txtTaxCode.Text = cmbInvObjectID.ColValue("TaxCode")
        txtInvBuyer.Text = cmbInvObjectID.ColValue("Buyer")
        cmbDebtAcctID.Text = cmbInvObjectID.ColValue("DebtRecAcctID")
    End Sub
    Private Sub cmbSalesmanID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSalesmanID.SelectedIndexChanged
        txtSalemanName.Text = cmbSalesmanID.ColValue(1)
    End Sub
    Private Sub cmbPaymentID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPaymentID.SelectedIndexChanged
        txtPaymentName.Text = cmbPaymentID.ColValue(1)
    End Sub
    Private Sub cmbTransporterID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTransporterID.SelectedIndexChanged
        txtTransporterName.Text = cmbTransporterID.ColValue(1)
        If Status <= 1 Then Exit Sub
        txtDevDriver.Text = cmbTransporterID.ColValue("Driver")
        txtDevTruck.Text = cmbTransporterID.ColValue("RegisterNo")
    End Sub
    ''' <summary>
    ''' Takes the currency's ToDayRate first. The base-currency check that follows can then override
    ''' it with a locked 1.
    ''' </summary>
    Private Sub cmbOrglID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrglID.SelectedIndexChanged
        If Status <= 1 Then Exit Sub
        nudOrglRate.Value = cmbOrglID.ColValue("ToDayRate")
        ' The base currency has rate 1, locked.
        If String.Compare(cmbOrglID.Text, _AP.BaseID) = 0 Then
            nudOrglRate.Value = 1
            nudOrglRate.Enabled = False
        Else
            nudOrglRate.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Choosing a profile in an edit status overwrites the data type, currency, VAT account, job,
    ''' cost, analysis codes and IsNoneVAT with the profile's values. Setting cmbOrglID here can in
    ''' turn run cmbOrglID_SelectedIndexChanged and reset the rate.
    ''' </summary>
    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
        If Status <= 1 Then Exit Sub
        nudiData.Value = cmbProfileID.ColValue("iData")
        cmbOrglID.Text = cmbProfileID.ColValue("OrglID")
        cmbVATAcctID.Text = cmbProfileID.ColValue("VATAcctID")
        cmbJobID.Text = cmbProfileID.ColValue("JobID")
        cmbCostID.Text = cmbProfileID.ColValue("CostID")
        cmbACode1ID.Text = cmbProfileID.ColValue("ACode1ID")
        cmbACode2ID.Text = cmbProfileID.ColValue("ACode2ID")
        cmbACode3ID.Text = cmbProfileID.ColValue("ACode3ID")
        cmbACode4ID.Text = cmbProfileID.ColValue("ACode4ID")
        cmbACode5ID.Text = cmbProfileID.ColValue("ACode5ID")
        chkIsNoneVAT.Checked = cmbProfileID.ColValue("IsNoneVAT")
    End Sub
    ''' <summary>
    ''' Each of these three handlers shows the list name for its numeric code in any status. They
    ''' differ only in the list they read: iApp, iData or iSTStatus.
    ''' </summary>
    Private Sub nudiApp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiApp.ValueChanged
        txtiAppName.Text = JS_fSystemListGet("iApp", nudiApp.Value.ToString)
    End Sub
    Private Sub nudiData_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiData.ValueChanged
        txtiDataName.Text = JS_fSystemListGet("iData", nudiData.Value.ToString)
    End Sub
    Private Sub nudiStatus_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiStatus.ValueChanged
        txtiStatusName.Text = JS_fSystemListGet("iSTStatus", nudiStatus.Value.ToString)
    End Sub
End Class
