' Handles saving, printing and detail editing for an inventory document form. Save writes the
' header through one stored procedure inside a transaction, and SaveDetail sends the detail rows
' to a second procedure; both pass the form's RowID as @SessionID. StatusChanged turns controls on
' and off from Status, CloseButton and CanEdit, and AutoID fills in the document number that Save
' later sends. Print and btnIVB each stage rows in a session-keyed list, then print from it.
' DataAddRow seeds new detail rows from the selected profile, and QtyCalc keeps InvQty, VolQty and
' Factor consistent before AmtCalc runs.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common

Partial Public Class IV_frmIEInventory
    Inherits JS_Form

#Region "Form Function"

#Region "Save - Huỷ - Lockedit"
    ''' <summary>
    ''' Opens its own connection and runs a single procedure call in a transaction named "A". It
    ''' returns True only after the commit and bds.EndEdit succeed. On any exception it rolls back,
    ''' shows the message and returns False.
    ''' </summary>
    Private Function Save() As Boolean
        Dim bIsOK As Boolean = False
        Dim cls As SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim sqlTran As SqlTransaction = Nothing
        cls = New SqlClient.SqlCommand
        Try
            cnn.Open()
            sqlTran = cnn.BeginTransaction("A")
            With cls
                ' CommandTimeout 0 removes the time limit, so a long save waits instead of
                ' failing.
                .Connection = cnn : .CommandTimeout = 0 : .Transaction = sqlTran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_spIEInventory_Save"
                ' Values are sent as the controls show them, so an empty lblMRowID is sent as an
                ' empty string. The trailing numbers give each parameter's position.
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text) '0
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text) '1
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value) '2
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text) '3
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text) '4
                .Parameters.AddWithValue("@OrglID", _AP.BaseID) '5
                .Parameters.AddWithValue("@ObjectID", cmbObjectID.Text) '6
                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text) '7
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text) '8
                .Parameters.AddWithValue("@TransID", TransID) '9
                .Parameters.AddWithValue("@TransporterID", cmbTransporterID.Text) '10
                .Parameters.AddWithValue("@IRSMRowID", lblIRSMRowID.Text) '11
                .Parameters.AddWithValue("@DevName", txtDevName.Text) '12
                .Parameters.AddWithValue("@DevAddress", txtDevAddress.Text) '13
                .Parameters.AddWithValue("@DevShipper", txtDevShipper.Text) '14
                .Parameters.AddWithValue("@DevReceiver", txtDevReceiver.Text) '15
                .Parameters.AddWithValue("@DevTruck", txtDevTruck.Text) '16
                .Parameters.AddWithValue("@DevDriver", txtDevDriver.Text) '17
                .Parameters.AddWithValue("@iData", nudiData.Value) '18
                .Parameters.AddWithValue("@iApp", nudiApp.Value) '19
                .Parameters.AddWithValue("@iStatus", nudiStatus.Value) '20
                .Parameters.AddWithValue("@IsFixedCost", chkIsFixedCost.Checked) '21
                ' The Tag holds the AutomaticText that AutoID set; JS_fIsNull sends "" when the
                ' Tag is Nothing.
                .Parameters.AddWithValue("@AutomaticText", Funs.JS_fIsNull(txtDocumentID.Tag, "")) '22
                .Parameters.AddWithValue("@SystemID", txtSystemID.Text) '23
                .Parameters.AddWithValue("@CreatorID", JS_UserID) '24
                ' The current Status goes out as @iSave, which lets the procedure tell the edit
                ' modes apart.
                .Parameters.AddWithValue("@iSave", Status) '25
                ' SaveDetail sends the same RowID as @SessionID, and that shared value links the
                ' header call to the detail rows sent under it.
                .Parameters.AddWithValue("@SessionID", RowID) '26
                .ExecuteNonQuery()
            End With
            sqlTran.Commit()
            ' Bound edits are finalized only after the commit, so a failed save leaves them
            ' pending.
            bds.EndEdit()
            bIsOK = True
        Catch ex As Exception
            Try
                ' If Open or BeginTransaction failed, sqlTran is still Nothing and Rollback
                ' throws. The empty inner Catch swallows that, so the original error message is
                ' the one shown.
                sqlTran.Rollback()
            Catch exr As Exception
            End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and on failure, so the connection and command are always released.
            cnn.Close() : cnn.Dispose() : cls.Dispose()
        End Try
        Return bIsOK
    End Function
    ''' <summary>
    ''' RejectChanges reverts the header table to its last accepted values. LockEdit then runs, and
    ''' the detail grid reloads for the current MRowID.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _dt.RejectChanges()
        LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub
    ''' <summary>
    ''' Runs each time the action bar changes mode. It builds new _AP and _Trans objects so their
    ''' settings match the current TransID, and when Status is above 1 it switches to tab 1.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        If Status > 1 Then
            SuperTabControl1.SelectedTabIndex = 1
        End If
        _AP = New Libs.JS_APSetup
        _Trans = New Libs.JS_Trans(TransID)
        _Entry.ActionStatus = Status
        ' The list grid and the helper buttons are switched in opposite directions. The list is
        ' usable only when CloseButton is True, and the buttons only when it is False.
        dgvList.Enabled = CloseButton
        dgvDetail.AllowUserToAddRows = False
        CType(dgvDetail, Libs.JS_Grid).EnterMode = JS_Grid.EnterModeValue.MoveNext
        btnBOM1.Enabled = Not CloseButton
        btnBOM2.Enabled = Not CloseButton
        btnIST.Enabled = Not CloseButton
        btnPMA.Enabled = Not CloseButton
        btnCFI.Enabled = Not CloseButton
        btnExcel.Enabled = Not CloseButton
        btnIRS.Enabled = Not CloseButton
        ' With Status 1 the button follows CanEdit, with Status 2 it is always on, and with any
        ' other status, such as 3, it is off.
        btnID.Enabled = Microsoft.VisualBasic.IIf(Status = 1, CanEdit, Microsoft.VisualBasic.IIf(Status = 2, True, False))
        btnConfirm.Enabled = CanEdit AndAlso Status = 1
        ' The document number cannot be typed when the transaction is auto-numbered or Status is
        ' 3.
        If _Trans.IsAuto Then txtDocumentID.Enabled = False
        If Status = 3 Then txtDocumentID.Enabled = False
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub
    ''' <summary>
    ''' On tab 1 only the open document is printed. On other tabs, the MRowID of each selected row
    ''' is collected. The list is saved under the session, printed through JS_PrintCZ, and then
    ''' deleted.
    ''' </summary>
    Private Sub Print(ByVal _PrintID As String)
        Dim MR As Libs.JS_MenuRun
        Dim DL As New ALL.AP_DocumentList
        DL.SessionID = RowID
        If SuperTabControl1.SelectedTabIndex = 1 Then
            DL.RowAdd(lblMRowID.Text)
        Else
            With dgvList
                ' Only selected cells in the DocumentID column count. A fully selected row adds
                ' its MRowID once, and a row with no selected DocumentID cell is ignored.
                For i As Integer = 0 To dgvList.SelectedCells.Count - 1
                    If .Columns(.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then
                        DL.RowAdd(.Item("MRowID", .SelectedCells(i).RowIndex).Value)
                    End If
                Next
            End With
        End If
        DL.Save()
        MR = New Libs.JS_MenuRun
        With MR
            .MenuID = _PrintID
            .SessionID = DL.SessionID
            .CanPrt = CanPrt
        End With
        CZ.MenuCZ.JS_PrintCZ(MR)
        DL.Del()
    End Sub
    Private Sub btnIVB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        ' With no detail rows there is nothing to list, so no print runs.
        If dgvDetail.RowCount <= 0 Then Exit Sub
        Dim _ItemList As New ALL.AP_ItemList
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                ' Rows with an empty or null ItemID, such as a blank trailing row, are skipped.
                If JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") Then Continue For
                ' Only the item, color and size come from the grid. Store, location, account and
                ' both quantities are blanked or zeroed before each RowAdd.
                _ItemList.InvAcctID = ""
                _ItemList.StoreID = ""
                _ItemList.LocationID = ""
                _ItemList.ItemID = .Item("ItemID", i).Value
                _ItemList.ColorID = .Item("ColorID", i).Value
                _ItemList.ItemSize = .Item("ItemSize", i).Value
                _ItemList.InvQty = 0
                _ItemList.VolQty = 0
                _ItemList.RowAdd()
            Next
        End With
        With _ItemList
            .SessionID = RowID
            .BranchID = cmbBranchID.Text
            .iData = 1
            ' Del runs before Save, which clears rows already stored under this session so only
            ' the current grid's items are printed.
            .Del()
            .Save()
            .Print()
        End With
    End Sub
#End Region

#Region "Save - SaveDetail - Autoid - DataAddRow - LoadBOMT - InvAcctChanged - LocationChanged - ImpAdd - Ctrl_C - Ctrl_V"
    ''' <summary>
    ''' Sends every live detail row, not only edited ones, to IV_spIEInventoryDetailTmp_Save under
    ''' the session RowID. Unlike Save it uses no transaction. It returns False after showing the
    ''' error.
    ''' </summary>
    Private Function SaveDetail() As Boolean
        Dim bIsOK As Boolean = False
        Dim cmdDetail As New SqlClient.SqlCommand
        Dim cnnDetail As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim daDetail As New SqlClient.SqlDataAdapter
        Dim dtCopy As DataTable
        Try
            ' Commits the value being edited in a grid cell so it reaches _dtD before the rows are
            ' read.
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For i As Integer = 0 To _dtD.Rows.Count - 1
                ' Deleted rows are never sent, and reading or writing a deleted row's fields would
                ' throw, so they are skipped first.
                If _dtD.Rows(i).RowState = DataRowState.Deleted Then Continue For
                ' SetAdded is allowed only on Unchanged rows. Marking them Added makes GetChanges
                ' include them, while Modified rows are already included.
                If _dtD.Rows(i).RowState = DataRowState.Unchanged Then _dtD.Rows(i).SetAdded()
                ' i counts deleted rows too, so numbering can have gaps. For example, rows A,
                ' deleted B and C get iRow 1 and 3.
                _dtD.Rows(i)("iRow") = i + 1
                _dtD.Rows(i).EndEdit()
            Next
            If cnnDetail.State <> ConnectionState.Open Then cnnDetail.Open()
            daDetail.InsertCommand = cmdDetail
            With daDetail.InsertCommand
                .Connection = cnnDetail
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "IV_spIEInventoryDetailTmp_Save"
                ' Each parameter reads its value from the named DataTable column of the row being
                ' sent; for example, @SRowID takes the RowID column.
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                .Parameters.Add("@PPMRowID", SqlDbType.VarChar, 50, "PPMRowID")
                .Parameters.Add("@PMMRowID", SqlDbType.VarChar, 50, "PMMRowID")
                .Parameters.Add("@PMFRowID", SqlDbType.VarChar, 50, "PMFRowID")
                .Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "ItemID")
                .Parameters.Add("@ColorID", SqlDbType.VarChar, 30, "ColorID")
                .Parameters.Add("@ItemSize", SqlDbType.Int, 20, "ItemSize")
                .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                .Parameters.Add("@LocationID", SqlDbType.VarChar, 30, "LocationID")
                .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                .Parameters.Add("@PkgQty", SqlDbType.Decimal, 20, "PkgQty")
                .Parameters.Add("@InvCost", SqlDbType.Decimal, 20, "InvCost")
                .Parameters.Add("@VolCost", SqlDbType.Decimal, 20, "VolCost")
                .Parameters.Add("@CostAmt", SqlDbType.Decimal, 20, "CostAmt")
                .Parameters.Add("@InvAcctID", SqlDbType.VarChar, 30, "InvAcctID")
                .Parameters.Add("@OffAcctID", SqlDbType.VarChar, 30, "OffAcctID")
                .Parameters.Add("@JobID", SqlDbType.VarChar, 30, "JobID")
                .Parameters.Add("@CostID", SqlDbType.VarChar, 30, "CostID")
                .Parameters.Add("@ACode1ID", SqlDbType.VarChar, 30, "ACode1ID")
                .Parameters.Add("@ACode2ID", SqlDbType.VarChar, 30, "ACode2ID")
                .Parameters.Add("@ACode3ID", SqlDbType.VarChar, 30, "ACode3ID")
                .Parameters.Add("@ACode4ID", SqlDbType.VarChar, 30, "ACode4ID")
                .Parameters.Add("@ACode5ID", SqlDbType.VarChar, 30, "ACode5ID")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                .Parameters.AddWithValue("@SessionID", RowID)
            End With
            ' Added and Modified rows both go through the same procedure, so it has to handle both
            ' new and existing rows.
            daDetail.UpdateCommand = daDetail.InsertCommand
            ' GetChanges returns Nothing when no row matches, for example when the table is empty
            ' or every row is deleted. Then nothing is sent and the function still returns True.
            dtCopy = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)
            ' Update runs on the copy, so the rows in _dtD keep their Added or Modified state
            ' afterward.
            If Not (dtCopy Is Nothing) Then daDetail.Update(dtCopy)
            bIsOK = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnnDetail.Close() : cnnDetail.Dispose() : cmdDetail.Dispose() : daDetail.Dispose()
        End Try
        Return bIsOK
    End Function
    ''' <summary>
    ''' In Status 1 the ID-change dialog opens with both the old and new IDs set to the current
    ''' number, and the new ID is kept only on OK. In other statuses the number is regenerated
    ''' through AutoID.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnID.Click
        Dim frm As ALL.JS_frmEntryIDChange
        If Status = 1 Then
            frm = New ALL.JS_frmEntryIDChange
            With frm
                .TransID = TransID
                .TransName = Me.Text
                .RowID = lblMRowID.Text
                .EntryID1 = txtDocumentID.Text : .EntryID2 = txtDocumentID.Text
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    txtDocumentID.Text = .EntryID2
                End If
            End With
        Else
            AutoID()
        End If
    End Sub
    ''' <summary>
    ''' When the transaction is not auto-numbered, it only checks txtDocumentID through JS_fErrorPro
    ''' and returns False if an error is reported. In Status 3 the existing number is kept.
    ''' </summary>
    Private Function AutoID() As Boolean
        AutoID = True
        If _Trans.IsAuto = False Then
            If Funs.JS_fErrorPro(txtDocumentID, Status, "") Then Return False Else Return True
        End If
        If Status = 3 Then Return True
        With New Libs.JS_Automatic
            .BranchID = cmbBranchID.Text
            ' Convert.ToByte throws when nudiData is outside 0 to 255.
            .iData = Convert.ToByte(nudiData.Value)
            .TransID = TransID
            .ObjectID = cmbObjectID.Text
            .TransDate = cldDocumentDate.Value
            If .CreateID Then
                txtDocumentID.Text = .DocumentID
                txtDocumentID.Tag = .AutomaticText
            Else
                ' When generation fails, the text and the Tag are both cleared so Save never sends
                ' a stale AutomaticText.
                txtDocumentID.Text = "" : txtDocumentID.Tag = ""
                AutoID = False
            End If
        End With
    End Function
    Private Sub DataAddRow()
        ' No manual row is added while lblIRSMRowID is set.
        If lblIRSMRowID.Text.Equals("") = False Then Exit Sub
        Subs.JS_sDataAddRow(_dtD)
        With _dtD.Rows(_dtD.Rows.Count - 1)
            ' The source row IDs start as empty strings instead of DBNull. The accounts, store,
            ' job, cost and analysis codes are copied from the selected profile's columns.
            .Item("SOMRowID") = ""
            .Item("PPMRowID") = ""
            .Item("PMMRowID") = ""
            .Item("PMFRowID") = ""
            .Item("OffAcctID") = cmbProfileID.ColValue("AcctID1")
            .Item("StoreID") = cmbProfileID.ColValue("StoreID1")
            .Item("JobID") = cmbProfileID.ColValue("JobID")
            .Item("CostID") = cmbProfileID.ColValue("CostID")
            .Item("ACode1ID") = cmbProfileID.ColValue("ACode1ID")
            .Item("ACode2ID") = cmbProfileID.ColValue("ACode2ID")
            .Item("ACode3ID") = cmbProfileID.ColValue("ACode3ID")
            .Item("ACode4ID") = cmbProfileID.ColValue("ACode4ID")
            .Item("ACode5ID") = cmbProfileID.ColValue("ACode5ID")
        End With
    End Sub
    ''' <summary>
    ''' Restores VolQty = InvQty × Factor after _ColName changes. For example, InvQty 10 with Factor
    ''' 12 gives VolQty 120. Editing VolQty to 150 with InvQty 10 and a non-fixed factor sets Factor
    ''' to 15.
    ''' </summary>
    Private Sub QtyCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            If .Item("IsDimension", _iRow).Value Then
                Select Case _ColName
                    ' A Factor edit on a dimension row is handled as a VolQty edit. VolQty stays
                    ' the same and InvQty is derived from it, so VolQty 120 with Factor 10 gives
                    ' InvQty 12.
                    Case "Factor" : QtyCalc("VolQty", _iRow)
                    Case "InvQty" : .Item("VolQty", _iRow).Value = Funs.JS_fQtyRound(.Item("VolUMID", _iRow).Value, _
                                        CDec(.Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value))
                    Case "VolQty"
                        If IsSameUM(_iRow) Then
                            .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value)
                            .Item("Factor", _iRow).Value = 1
                        Else
                            ' A zero Factor sets InvQty to 0 rather than dividing by zero.
                            If .Item("Factor", _iRow).Value = 0 Then .Item("InvQty", _iRow).Value = 0 _
                            Else .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(.Item("InvUMID", _iRow).Value, _
                                            CDec(.Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value))
                        End If
                End Select
            Else
                ' The factor is refreshed from the item's unit conversion when InvQty is edited,
                ' or when InvQty is still 0.
                If _ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0 Then
                    .Item("Factor", _iRow).Value = Funs.JS_fUMFactor(.Item("ItemID", _iRow).Value, _
                                .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1)
                End If
                Select Case _ColName
                    Case "InvQty", "Factor"
                        .Item("VolQty", _iRow).Value = Funs.JS_fQtyRound(.Item("VolUMID", _iRow).Value, _
                                            CDec(.Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value))
                    Case "VolQty"
                        If IsSameUM(_iRow) Then
                            .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                            .Item("Factor", _iRow).Value = 1
                        Else
                            ' A fixed factor is kept and InvQty is derived from it. Otherwise, an
                            ' InvQty that is already set is kept and the factor is recomputed.
                            If Funs.JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                                If .Item("Factor", _iRow).Value = 0 Then .Item("InvQty", _iRow).Value = 0 _
                                Else .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(.Item("InvUMID", _iRow).Value, _
                                                    CDec(.Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value))
                            Else
                                If .Item("InvQty", _iRow).Value = 0 Then
                                    .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(.Item("InvUMID", _iRow).Value, _
                                                         CDec(.Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value))
                                Else
                                    ' Factor is stored unrounded. For example, VolQty 100 with
                                    ' InvQty 3 gives about 33.33.
                                    .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                                End If
                            End If
                        End If
                End Select
            End If
        End With
        ' Amounts are recomputed after every quantity change. A Factor change on a dimension row
        ' goes through the recursive call, so AmtCalc runs twice.
        AmtCalc("InvCost", _iRow)
    End Sub
#End Region

#End Region


End Class
