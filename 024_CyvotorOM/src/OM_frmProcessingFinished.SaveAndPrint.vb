' Saves a production-finished document and handles the actions of its form. The header goes to the
' database through one stored procedure inside a transaction, and the finished-goods grid rows go
' to a session table through a data adapter. The form also prints, builds requisition slips,
' recalculates selling prices and clears materials. RowID serves as the session key: Save, SaveF,
' Print and btnIVB all pass it, and mnuClearM replaces it with a new ID before saving materials.
' The Status value drives both the @iSave flag and which buttons StatusChanged enables.
Imports Cyvotor.ALL
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports DevComponents.DotNetBar.Controls
Partial Public Class OM_frmProcessingFinished
    Inherits Cyvotor.Libs.JS_Form
#Region " Function "
    ''' <summary>
    ''' Returns True only after the commit and bds.EndEdit both succeed. On any exception it
    ''' attempts a rollback, shows the message and returns False. The connection is closed and
    ''' disposed in Finally on every path.
    ''' </summary>
    Private Function Save() As Boolean
        Save = False
        Dim SqlCnn As New SqlConnection(Common.AP_Code.CNN)
        Dim SqlCmd As New SqlCommand
        Dim Transaction As SqlTransaction = Nothing
        Try
            SqlCnn.Open()
            ' The command has to be enlisted through .Transaction, because SqlClient refuses to
            ' execute a command on a connection that has a pending local transaction unless the
            ' command carries it.
            Transaction = SqlCnn.BeginTransaction("A")
            With SqlCmd
                .Connection = SqlCnn
                ' A timeout of 0 lets the stored procedure run with no time limit.
                .CommandTimeout = 0
                .Transaction = Transaction
                .Parameters.Clear()

                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_spProductionFinished_Save"

                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)


                .Parameters.AddWithValue("@OrglID", _AP.BaseID)
                .Parameters.AddWithValue("@ObjectID", cmbObjectID.Text)
                ' Factory and payment are always sent as database nulls, and later @InvMode is
                ' always "" and @IsOT is always 0.
                .Parameters.AddWithValue("@FactoryID", DBNull.Value)
                .Parameters.AddWithValue("@PaymentID", DBNull.Value)
                .Parameters.AddWithValue("@DebtAcctID", cmbDebtAcctID.Text)
                .Parameters.AddWithValue("@VATAcctID", cmbVATAcctID.Text)
                .Parameters.AddWithValue("@JobID", cmbJobID.Text)
                .Parameters.AddWithValue("@CostID", cmbCostID.Text)
                .Parameters.AddWithValue("@ACode1ID", cmbACode1ID.Text)
                .Parameters.AddWithValue("@ACode2ID", cmbACode2ID.Text)
                .Parameters.AddWithValue("@ACode3ID", cmbACode3ID.Text)
                .Parameters.AddWithValue("@ACode4ID", cmbACode4ID.Text)
                .Parameters.AddWithValue("@ACode5ID", cmbACode5ID.Text)

                .Parameters.AddWithValue("@InvForm", txtInvForm.Text)
                .Parameters.AddWithValue("@InvCode", txtInvCode.Text)
                .Parameters.AddWithValue("@InvSeri", txtInvSeri.Text)
                ' CInt rounds the decimal value to the nearest integer, with halves going to even
                ' (12.5 becomes 12), before JS_fInvNo builds the invoice number. The raw value is
                ' also sent unchanged as @InvValue.
                .Parameters.AddWithValue("@InvNo", JS_fInvNo(CInt(nudInvValue.Value)))
                .Parameters.AddWithValue("@InvValue", nudInvValue.Value)
                .Parameters.AddWithValue("@InvDate", cldInvDate.Value)
                .Parameters.AddWithValue("@InvName", txtInvName.Text)
                .Parameters.AddWithValue("@InvAddress", txtInvAddress.Text)
                .Parameters.AddWithValue("@TaxCode", txtTaxCode.Text)
                .Parameters.AddWithValue("@InvRemarks", txtInvRemarks.Text)
                .Parameters.AddWithValue("@InvMode", "")

                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)

                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@IRSMRowID", lblIRSMRowID.Text)

                .Parameters.AddWithValue("@iData", nudiData.Value)
                .Parameters.AddWithValue("@iApp", nudiApp.Value)
                .Parameters.AddWithValue("@iStatus", nudiStatus.Value)
                .Parameters.AddWithValue("@IsOT", 0)

                .Parameters.AddWithValue("@IsNoneVAT", chkIsNoneVAT.Checked)
                .Parameters.AddWithValue("@IsPost", chkIsPost.Checked)
                .Parameters.AddWithValue("@IsFixedCostF", chkIsFixedCostF.Checked)
                .Parameters.AddWithValue("@IsFixedCostM", chkIsFixedCostM.Checked)

                ' If the Tag of txtDocumentID is empty, JS_fIsNull is given "" as the fallback.
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", Common.JS_UserID)


                ' The same RowID is later sent as @SessionID by SaveF, so both procedures receive
                ' one session key.
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)

                .ExecuteNonQuery()
            End With
            ' Commit comes before bds.EndEdit, so a failure in ExecuteNonQuery skips EndEdit and
            ' leaves the pending edits on the binding source.
            Transaction.Commit()
            bds.EndEdit()
            Save = True
        Catch ex As Exception
            ' Rollback has its own Try because Transaction is still Nothing when Open or
            ' BeginTransaction fails. Without it, that second error would hide the original
            ' message.
            Try
                Transaction.Rollback()
            Catch ex0 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SqlCnn.Close()
            SqlCnn.Dispose()
            SqlCmd.Dispose()
        End Try
    End Function
#End Region
#Region " Click event of the various button "
    ''' <summary>
    ''' Discards the uncommitted changes in _dtList, relocks the editors and reloads the detail of
    ''' the current MRowID from the database.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _dtList.RejectChanges()
        LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub
#End Region
#Region " Property "
    ''' <summary>
    ''' _AP and _Trans are rebuilt on every status change, so the settings and the auto-numbering
    ''' flag follow the current TransID. A Status above 1 moves to the detail tab.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        _AP = New JS_APSetup
        _Trans = New JS_Trans(TransID)

        _Entry.ActionStatus = Status
        If Status > 1 Then
            sptList.SelectedTabIndex = 1
        End If
        dgvList.Enabled = CloseButton

        dgvF.AllowUserToAddRows = False

        ' Calculation tools require both an open form and nudiStatus equal to 0. btnPM, btnPMID,
        ' mnuDelZero and mnuClearM copy this result, so they always switch together.
        btnCalcM.Enabled = Not CloseButton AndAlso nudiStatus.Value = 0
        btnPM.Enabled = btnCalcM.Enabled
        btnPMID.Enabled = btnCalcM.Enabled
        btnIRS.Enabled = Not CloseButton

        mnuDelZero.Enabled = btnCalcM.Enabled
        btnPrice.Enabled = Not CloseButton
        mnuClearM.Enabled = btnCalcM.Enabled


        JS_GridBarF.Enabled = IIf(Status > 1, True, False)
        JS_GridBarS.Enabled = IIf(Status > 1, True, False)

        ' The allocation buttons are off when Status is 0 and otherwise follow btnCalcM.
        btnAlloF.Enabled = IIf(Status = 0, False, btnCalcM.Enabled)
        btnAlloM.Enabled = IIf(Status = 0, False, btnCalcM.Enabled)
        ' For example, Status 1 gives CanEdit, Status 2 gives True, and 0 or 3 give False.
        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))

        ' This handler only ever disables txtDocumentID, either for auto-numbered transactions or
        ' for Status 3. It never enables it again.
        If _Trans.IsAuto Then
            txtDocumentID.Enabled = False
        End If


        If Status = 3 Then
            txtDocumentID.Enabled = False
        End If
    End Sub
#End Region
#Region " Menu event "
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        ' Sender is read late-bound as Object. Only a sub-item tagged "GJ" prints; any other tag
        ' does nothing.
        Select Case Sender.Tag
            Case "GJ"
                Print("GJ")
        End Select
    End Sub
#End Region
#Region " Print Event"
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub
    ''' <summary>
    ''' The list of documents to print is built under session RowID. On tab 1 the list holds only
    ''' the open document. Otherwise it holds the MRowID of every row with a selected cell in the
    ''' DocumentID column. A row has only one cell in that column, so no row is added twice.
    ''' </summary>
    Private Sub Print(ByVal _PrintID As String)
        Dim _DL As New AP_DocumentList
        _DL.SessionID = RowID
        If sptList.SelectedTabIndex = 1 Then
            _DL.RowAdd(lblMRowID.Text)
        Else
            With dgvList
                For i As Integer = 0 To dgvList.SelectedCells.Count - 1
                    If .Columns(.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then
                        _DL.RowAdd(.Item("MRowID", .SelectedCells(i).RowIndex).Value)
                    End If
                Next
            End With
        End If
        ' The list must be saved before JS_PrintCZ, which receives only the SessionID. It is
        ' deleted once printing returns.
        _DL.Save()

        Dim _Print As New JS_MenuRun
        With _Print
            .MenuID = _PrintID
            .SessionID = _DL.SessionID
            ' EntryID is always the open document, even when several list rows were selected.
            .EntryID = lblMRowID.Text
            .CanPrt = CanPrt
        End With
        CZ.MenuCZ.JS_PrintCZ(_Print)


        'hủy danh sách chứng từ in
        _DL.Del()
    End Sub
#End Region
#Region " Print Requisition Slip Event "
    ''' <summary>
    ''' Builds the item list from the material grid when tab 1 is selected and from the finished
    ''' grid otherwise. If the chosen grid has no rows, it exits without printing.
    ''' </summary>
    Private Sub btnIVB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        Dim _IL As New AP_ItemList
        Select Case sptDetail.SelectedTabIndex
            Case 1
                With dgvM
                    If .RowCount <= 0 Then Exit Sub
                    For i As Integer = 0 To .RowCount - 1
                        ' Rows with a blank item, such as an empty new row, are skipped. Material
                        ' rows carry no store or location, and every row is sent with zero
                        ' quantities.
                        If JS_fIsNull(.Item("MItemID", i).Value, "").Equals("") Then Continue For
                        _IL.InvAcctID = ""
                        _IL.StoreID = ""
                        _IL.LocationID = ""
                        _IL.ItemID = .Item("MItemID", i).Value
                        _IL.ColorID = .Item("MColorID", i).Value
                        _IL.ItemSize = .Item("MItemSize", i).Value
                        _IL.InvQty = 0
                        _IL.VolQty = 0
                        _IL.RowAdd()
                    Next
                End With
            Case Else
                With dgvF
                    If .RowCount <= 0 Then Exit Sub
                    For i As Integer = 0 To .RowCount - 1
                        If JS_fIsNull(.Item("FItemID", i).Value, "").Equals("") Then Continue For
                        _IL.InvAcctID = ""
                        _IL.StoreID = .Item("StoreID", i).Value
                        _IL.LocationID = JS_fIsNull(.Item("LocationID", i).Value, "")
                        _IL.ItemID = .Item("FItemID", i).Value
                        _IL.ColorID = .Item("FColorID", i).Value
                        _IL.ItemSize = .Item("FItemSize", i).Value
                        _IL.InvQty = 0
                        _IL.VolQty = 0
                        _IL.RowAdd()
                    Next
                End With
        End Select
        ' Del runs before Save so that items left under the same session by an earlier slip are
        ' cleared first.
        With _IL
            .SessionID = RowID
            .iData = 1
            .Del()
            .Save()
            .Print()
        End With
    End Sub
#End Region
#Region " Clear zero row "
    Private Sub mnuDelZero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelZero.Click
        JS_sDelZero(_dtF, "InvQty")
    End Sub
#End Region
#Region " Operate selling price "

    ''' <summary>
    ''' Passing _IsRecall True reprices every row, including rows linked to a PMID. AmtCalcGC on
    ''' InvUnit then runs for each row, even for rows that OMPrice just calculated from VolUnit.
    ''' </summary>
    Private Sub btnPrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrice.Click
        With dgvF
            For i As Integer = 0 To .RowCount - 1
                OMPrice(i, True)
                AmtCalcGC("InvUnit", i)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Nothing happens when OM pricing is off. A row that has a PMID keeps its price unless
    ''' _IsRecall is True; for example, PMID "X" with _IsRecall False leaves the row unchanged.
    ''' </summary>
    Private Sub OMPrice(ByVal _iRow As Integer, ByVal _IsRecall As Boolean)
        If _OM.IsOMPrice = False Then Exit Sub
        If Not JS_fIsNull(dgvF.Item("PMID", _iRow).Value, "").Equals("") Then
            If _IsRecall = False Then Exit Sub
        End If

        Dim _Price As New OMPrice
        With _Price
            .ObjectID = cmbObjectID.Text
            .BranchID = cmbBranchID.Text
            .OMDate = cldDocumentDate.Value
        End With

        With dgvF
            _Price.FItemID = .Item("FItemID", _iRow).Value
            _Price.FColorID = .Item("FColorID", _iRow).Value
            _Price.FItemSize = .Item("FItemSize", _iRow).Value
            _Price.InvQty = .Item("InvQty", _iRow).Value
        End With

        _Price.Load()

        ' _IsCalculating is held True around the cell write and AmtCalcGC. Afterwards the previous
        ' value is restored rather than set to False, so a call made during an outer calculation
        ' leaves the flag True.
        Dim _WasCalculating As Boolean = _IsCalculating
        _IsCalculating = True
        ' A volume price writes VolCost into VolUnit; otherwise InvCost goes into InvUnit. Only
        ' one of the two is changed.
        If _Price.IsVolPrice Then
            dgvF.Item("VolUnit", _iRow).Value = _Price.VolCost
            AmtCalcGC("VolUnit", _iRow)
        Else
            dgvF.Item("InvUnit", _iRow).Value = _Price.InvCost
            AmtCalcGC("InvUnit", _iRow)
        End If
        _IsCalculating = _WasCalculating
    End Sub

#End Region
#Region " Delete material "
    Private Sub mnuClearM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClearM.Click
        ' The new RowID becomes the session key for SaveM and the clear procedure, and for any
        ' later Save, SaveF or Print. If SaveM fails, the handler stops and the material grid
        ' keeps its data.
        RowID = JS_NewID()
        If Not SaveM() Then Exit Sub

        Dim _ColName() As String = {"@MRowID", "@SessionID"}
        Dim _Value() As Object = {lblMRowID.Text, RowID}
        ' The table returned by the procedure replaces _dtM and becomes the grid's source. Every
        ' row is then relocked, because the new rows carry none of the earlier cell locks.
        _dtM = JS_fReturnDataTable("PM_spProductionFinishedM_Clear", _ColName, _Value, True)
        With dgvM
            .DataSource = _dtM
            For i As Integer = 0 To .RowCount - 1
                LockCellM(i)
            Next
        End With
        _IsFChange = False
        sptDetail.SelectedTabIndex = 1
    End Sub
#End Region
#Region " SaveF (For Grid F) "
    ''' <summary>
    ''' Returns True once the changed finished-goods rows have been sent under the session RowID.
    ''' Errors are shown and give False. No transaction is used, so rows sent before a failure
    ''' remain written.
    ''' </summary>
    Private Function SaveF() As Boolean
        SaveF = False
        Dim SqlCmd As New SqlCommand
        Dim UpdateCmd As New SqlCommand
        Dim SqlCnn As New SqlConnection(Common.AP_Code.CNN)
        Dim _Da As New SqlDataAdapter
        Dim _dt, _dtChange As DataTable
        Dim i As Integer
        Try
            ' Commits the cell being edited so its value is in _dtF before states and row numbers
            ' are set.
            dgvF.CommitEdit(DataGridViewDataErrorContexts.Commit)
            ' Unchanged rows are marked Added so that GetChanges sends every live row. iRow is the
            ' table index plus 1, and deleted rows still use up an index: with rows Added,
            ' Deleted, Modified, the iRow values are 1 and 3.
            For i = 0 To _dtF.Rows.Count - 1
                If _dtF.Rows(i).RowState = DataRowState.Deleted Then
                    Continue For
                End If
                If _dtF.Rows(i).RowState = DataRowState.Unchanged Then
                    _dtF.Rows(i).SetAdded()
                End If
                _dtF.Rows(i)("iRow") = i + 1
                _dtF.Rows(i).EndEdit()
            Next

            If Not SqlCnn.State = ConnectionState.Open Then SqlCnn.Open()


            _Da.InsertCommand = UpdateCmd
            With _Da.InsertCommand
                .Connection = SqlCnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()

                .CommandText = "PM_spProductionFinishedFTmp_Save"


                ' Each parameter takes its value from the named column of every row. The DataTable
                ' column "RowID" feeds @SRowID, which is different from the form's RowID.
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")

                .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")

                .Parameters.Add("@PPMRowID", SqlDbType.VarChar, 50, "PPMRowID")
                .Parameters.Add("@PMMRowID", SqlDbType.VarChar, 50, "PMMRowID")
                .Parameters.Add("@PMFRowID", SqlDbType.VarChar, 50, "PMFRowID")

                .Parameters.Add("@FItemID", SqlDbType.VarChar, 30, "FItemID")
                .Parameters.Add("@FColorID", SqlDbType.VarChar, 30, "FColorID")
                .Parameters.Add("@FItemSize", SqlDbType.Int, 20, "FItemSize")

                .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                .Parameters.Add("@LocationID", SqlDbType.VarChar, 30, "LocationID")
                .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                .Parameters.Add("@PkgQty", SqlDbType.Decimal, 20, "PkgQty")
                .Parameters.Add("@InvCost", SqlDbType.Decimal, 20, "InvCost")
                .Parameters.Add("@VolCost", SqlDbType.Decimal, 20, "VolCost")
                .Parameters.Add("@CostAmt", SqlDbType.Decimal, 20, "CostAmt")

                .Parameters.Add("@InvUnit", SqlDbType.Decimal, 20, "InvUnit")
                .Parameters.Add("@VolUnit", SqlDbType.Decimal, 20, "VolUnit")

                .Parameters.Add("@VATID", SqlDbType.VarChar, 30, "VATID")
                .Parameters.Add("@BaseAmtBefVAT", SqlDbType.Decimal, 20, "BaseAmtBefVAT")
                .Parameters.Add("@BaseAmtVAT", SqlDbType.Decimal, 20, "BaseAmtVAT")

                .Parameters.Add("@ExpAcctID", SqlDbType.VarChar, 30, "ExpAcctID")
                .Parameters.Add("@InvAcctID", SqlDbType.VarChar, 30, "InvAcctID")
                .Parameters.Add("@OffAcctID", SqlDbType.VarChar, 30, "OffAcctID")

                .Parameters.Add("@IsScrap", SqlDbType.Bit, 20, "IsScrap")
                .Parameters.Add("@IsWrap", SqlDbType.Bit, 20, "IsWrap")

                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")

                ' This fixed value is sent with every row, so all rows are written under the
                ' current session.
                .Parameters.AddWithValue("@SessionID", RowID)
            End With
            ' Added and Modified rows run the same procedure, because the update command is the
            ' same object as the insert command.
            _Da.UpdateCommand = _Da.InsertCommand

            ' GetChanges returns a copy, so the AcceptChanges that Update performs leaves the row
            ' states in _dtF as they were. A later call therefore resends the rows.
            _dtChange = _dtF.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If Not _dtChange Is Nothing Then
                _Da.Update(_dtChange)
            End If

            SaveF = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SqlCnn.Close()
            SqlCnn.Dispose()
        End Try
    End Function
#End Region


End Class
