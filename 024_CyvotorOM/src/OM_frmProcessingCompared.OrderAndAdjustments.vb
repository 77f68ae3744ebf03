Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common

''' <summary>
''' The reconciliation's order (PMID: its header, finished goods and materials over Date1..Date2),
''' its adjustment lines (dgvDetail), save, print and the header combos.
''' </summary>
Partial Public Class OM_frmProcessingCompared
    Inherits JS_Form

    ''' <summary>TransID of the orders reconciled: OM processing orders, PM production orders.</summary>
    Protected OrderTransID As String = "OM"

#Region "Order"
    ''' <summary>
    ''' Opens the entry dialog for orders of OrderTransID and loads the chosen order. It does
    ''' nothing while Status is 1 or below, the same guard the adjustment-line handlers use.
    ''' </summary>
    Private Sub btnPMID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPMID.Click
        If Status <= 1 Then Exit Sub
        With New ALL.JS_frmBarcodeRead
            .TransID = OrderTransID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then LoadPMID(.EntryID)
        End With
    End Sub

    ''' <summary>
    ''' While adding or editing, the order's header fills the order fields; its finished goods and
    ''' materials for Date1..Date2 are read in every status.
    ''' </summary>
    Private Sub LoadPMID(ByVal _PMID As String)
        ' The order header is read only when Status is above 1. Otherwise the header fields keep
        ' their values, and only the finished-goods and materials grids are reloaded for the order
        ' already in lblPMMrowID.
        If Status > 1 Then
            Dim _dt As DataTable = JS_fReturnDataTable("PM_spProductionCompared_PMID", New String() {"@PMID", "@TransID"}, New Object() {_PMID, OrderTransID}, True)
            ' When no order matches, the method exits before the grids are refreshed, so dgvF and
            ' dgvM keep their previous rows. An empty ID exits silently; any other ID that is not
            ' found also shows the alert.
            If _dt.Rows.Count <= 0 Then
                If Not _PMID.Equals("") Then JS_sShowAlert("Anh/Chị nhập số LGC sai, hoặc LGC này Chưa Duyệt hoặc Đã Đóng.", "Thông báo")
                Exit Sub
            End If
            With _dt.Rows(0)
                lblPMMrowID.Text = JS_fIsNull(.Item("MRowID"), "")
                txtPMID.Text = JS_fIsNull(.Item("DocumentID"), "")
                cldPMDate.Value = .Item("DocumentDate")
                cmbPMBranchID.Text = JS_fIsNull(.Item("BranchID"), "")
                cmbObjectID.Text = JS_fIsNull(.Item("ObjectID"), "")
                txtPMMemoVN.Text = JS_fIsNull(.Item("MemoVN"), "")
                txtPMMemoEG.Text = JS_fIsNull(.Item("MemoEG"), "")
                cmbiPMStatus.Text = JS_fIsNull(.Item("iStatus"), "").ToString
                cmbiPMApp.Text = JS_fIsNull(.Item("iApp"), "").ToString
                cmbExecutorID.Text = JS_fIsNull(.Item("ExecutorID"), "")
                chkIsAllowLessZero.Checked = JS_fC01(.Item("IsAllowLessZero")) = 1
            End With
            ' The order's Vietnamese memo is copied only into an empty memo, so text the user has
            ' already typed is kept.
            If txtMemoVN.Text.Equals("") Then txtMemoVN.Text = txtPMMemoVN.Text
        End If
        ' Both loads share one parameter set: the order's row ID and the Date1..Date2 range
        ' currently on the form.
        Dim _Paras() As String = {"@PMMRowID", "@Date1", "@Date2"}
        Dim _Values() As Object = {lblPMMrowID.Text, cldDate1.Value, cldDate2.Value}
        _dtF = JS_fReturnDataTable("PM_spProductionComparedF_Load", _Paras, _Values, True)
        _dtM = JS_fReturnDataTable("PM_spProductionComparedM_Load", _Paras, _Values, True)
        dgvF.DataSource = _dtF
        dgvM.DataSource = _dtM
    End Sub

    ''' <summary>
    ''' Recalculates the order's figures and the adjustment lines from them.
    ''' </summary>
    Private Sub btnCalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCalc.Click
        ' BefDetail must pass first. The order is then reloaded from txtPMID so dgvF and dgvM
        ' match the calculation. The calculate procedure returns a new table of adjustment lines,
        ' which replaces the bound one.
        If Not BefDetail() Then Exit Sub
        LoadPMID(txtPMID.Text)
        _dtDetail = JS_fReturnDataTable("PM_spProductionComparedDetail_Calc", New String() {"@MRowID", "@PMMRowID", "@Date1", "@Date2"}, _
                                        New Object() {lblMRowID.Text, lblPMMrowID.Text, cldDate1.Value, cldDate2.Value}, True)
        dgvDetail.DataSource = _dtDetail
        With dgvDetail
            ' Each row's before-VAT amount is rebuilt from quantity times unit price, and then its
            ' VAT. _IsCalculating is set around each call so the CellValueChanged events raised by
            ' these writes return at once instead of recalculating again.
            For i As Integer = 0 To .RowCount - 1
                _IsCalculating = True
                AmtCalcD("InvUnit", i)
                _IsCalculating = False
            Next
            ' The current cell's editor was opened on the value read before the calculation; it takes the calculated one, so
            ' the commit at save does not write the old one back.
            .RefreshEdit()
        End With
        SuperTabControl3.SelectedTabIndex = 1
    End Sub

    Private Sub btnIVB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        Dim _ItemList As New ALL.AP_ItemList
        With dgvM
            ' An empty materials grid stops here. Otherwise each row with a material item ID
            ' becomes one list entry with a blank account, store and location and zero quantities,
            ' so only the item, color and size are carried.
            If .RowCount <= 0 Then Exit Sub
            For i As Integer = 0 To .RowCount - 1
                If JS_fIsNull(.Item("MItemID", i).Value, "").Equals("") Then Continue For
                _ItemList.InvAcctID = ""
                _ItemList.StoreID = ""
                _ItemList.LocationID = ""
                _ItemList.ItemID = .Item("MItemID", i).Value
                _ItemList.ColorID = .Item("MColorID", i).Value
                _ItemList.ItemSize = .Item("MItemSize", i).Value
                _ItemList.InvQty = 0
                _ItemList.VolQty = 0
                _ItemList.RowAdd()
            Next
        End With
        ' The list uses this form's RowID as its session: Del runs on that session before Save,
        ' and Print then runs on it.
        With _ItemList
            .SessionID = RowID
            .iData = 1
            .Del()
            .Save()
            .Print()
        End With
    End Sub

    ''' <summary>
    ''' Builds a one-item context menu for the materials grid; its click runs the same stock-balance
    ''' check as btnIVB, and the item's Name "IVB" is also its Tag.
    ''' </summary>
    Private Sub MenuAdd()
        Dim _Menu As New ContextMenuStrip
        Dim _Item As New ToolStripMenuItem
        With _Item
            .Image = Global.Cyvotor.OM.My.Resources.Resources.Add
            .Text = "Kiểm tra số dư tồn kho"
            .Name = "IVB" : .Tag = .Name
        End With
        AddHandler _Item.Click, AddressOf btnIVB_Click
        _Menu.Items.Add(_Item)
        dgvM.Menu(_Menu)
        dgvM.IsUsedID = False
    End Sub
#End Region

#Region "Adjustment lines"
    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        ' Header cells, a Status of 1 or below, and a missing current cell (as while the grid is
        ' being bound) are ignored.
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub
        With dgvDetail
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _ColName As String = .Columns(e.ColumnIndex).Name
            Select Case _ColName
                Case "InvQty", "InvUnit", "BaseAmtBefVAT", "VATID", "BaseAmtVAT"
                    ' AmtCalcD and VATCalcD write into these same columns, which raises this event
                    ' again. The flag turns those nested calls away, and Finally clears it even
                    ' when a calculation throws, so later edits are not blocked.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        Select Case _ColName
                            ' A quantity change keeps the unit price and recomputes the amount. A
                            ' change to the VAT code or VAT amount goes to VATCalcD, and a change
                            ' to the unit price or amount goes to AmtCalcD for that column.
                            Case "InvQty" : AmtCalcD("InvUnit", e.RowIndex)
                            Case "VATID", "BaseAmtVAT" : VATCalcD(_ColName, e.RowIndex)
                            Case Else : AmtCalcD(_ColName, e.RowIndex)
                        End Select
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Keeps amount = quantity × unit price in whichever direction the edited column needs, then
    ''' always passes the amount on to VATCalcD.
    ''' </summary>
    Private Sub AmtCalcD(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "InvUnit"
                    ' Decimal.Round rounds a half to the even digit at _AP.DecBase places; for
                    ' example, quantity 1 and unit price 2.5 with DecBase 0 give 2, not 3.
                    .Item("BaseAmtBefVAT", _iRow).Value = Decimal.Round(CDec(.Item("InvQty", _iRow).Value * .Item("InvUnit", _iRow).Value), _AP.DecBase)
                Case "BaseAmtBefVAT"
                    ' The derived unit price is not rounded: an amount of 100 over quantity 3
                    ' gives 33.333…. A quantity of zero sets the price to 0 instead of dividing by
                    ' zero.
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("InvUnit", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value / .Item("InvQty", _iRow).Value
                    Else
                        .Item("InvUnit", _iRow).Value = 0
                    End If
            End Select
        End With
        VATCalcD("BaseAmtBefVAT", _iRow)
    End Sub

    Private Sub VATCalcD(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                ' For a new VAT code or amount, JS_VATCalc gets the code (empty when the cell is
                ' null) and the before-VAT amount with IsOrgl False. All three amounts are taken
                ' from its result, the before-VAT amount included.
                Case "VATID", "BaseAmtBefVAT"
                    Dim _VATCalc As New JS_VATCalc
                    _VATCalc.VATID = JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    _VATCalc.AmtCalcVAT = CDec(.Item("BaseAmtBefVAT", _iRow).Value)
                    _VATCalc.IsOrgl = False
                    _VATCalc.Calc()
                    .Item("BaseAmtBefVAT", _iRow).Value = _VATCalc.AmtBefVAT
                    .Item("BaseAmtVAT", _iRow).Value = _VATCalc.AmtVAT
                    .Item("BaseAmtAftVAT", _iRow).Value = _VATCalc.AmtAftVAT
                Case "BaseAmtVAT"
                    ' A typed VAT amount is kept as entered, and only the total follows it; for
                    ' example, 1,000 before VAT plus 80 VAT gives 1,080.
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + .Item("BaseAmtVAT", _iRow).Value
            End Select
        End With
    End Sub

    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If Status <= 1 Then Exit Sub
        With dgvDetail
            ' AllowUserToAddRows is off, so new lines come from here. Leaving a cell in the last
            ' row, once that row has an ItemID, appends a blank row, so there is always an empty
            ' line to type into.
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If JS_fIsNull(.Item("ItemID", e.RowIndex).Value, "").Equals("") Then Exit Sub
            DataAddRowD()
        End With
    End Sub

    Private Sub dgvDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Click, dgvDetail.Enter
        ' Clicking or entering an empty grid creates its first line, but only when Status is above
        ' 1 and BefDetail passes.
        If Status <= 1 Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRowD()
    End Sub

    Private Sub DataAddRowD()
        JS_sDataAddRow(_dtDetail)
        With _dtDetail.Rows(_dtDetail.Rows.Count - 1)
            ' Each new line is tied to the current order row ID, which SaveDetail sends as
            ' @PMMRowID.
            .Item("PMMRowID") = lblPMMrowID.Text
        End With
    End Sub
#End Region

#Region "Save"
    Private Function SaveDetail(ByVal _SessionID As String) As Boolean
        Dim bOK As Boolean = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN())
        Dim da As New SqlDataAdapter
        Try
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            ' The empty lines are dropped from a copy: deleting them under the bound grid leaves its current cell on a
            ' row that is gone, and the grid fails when the saved lines are bound again.
            Dim _dt As DataTable = _dtDetail.Copy()
            JS_sDelNone(_dt, "ItemID")
            Dim dr As DataRow
            For i As Integer = 0 To _dt.Rows.Count - 1
                dr = _dt.Rows(i)
                ' Deleted lines are skipped. Unchanged lines are marked Added, so every remaining
                ' line is sent, not only the edited ones. iRow records grid order; because i also
                ' counts the skipped rows, the numbers can have gaps.
                If dr.RowState = DataRowState.Deleted Then Continue For
                If dr.RowState = DataRowState.Unchanged Then dr.SetAdded()
                dr("iRow") = i : dr.EndEdit()
            Next
            cnn.Open()
            da.InsertCommand = cmd
            With da.InsertCommand
                .Connection = cnn : .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_spProductionComparedDetailTmp_Save"
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@PMMRowID", SqlDbType.VarChar, 50, "PMMRowID")
                .Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "ItemID")
                .Parameters.Add("@ColorID", SqlDbType.VarChar, 30, "ColorID")
                .Parameters.Add("@ItemSize", SqlDbType.Int, 20, "ItemSize")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                .Parameters.Add("@InvUnit", SqlDbType.Decimal, 20, "InvUnit")
                .Parameters.Add("@BaseAmtBefVAT", SqlDbType.Decimal, 20, "BaseAmtBefVAT")
                .Parameters.Add("@VATID", SqlDbType.VarChar, 30, "VATID")
                .Parameters.Add("@BaseAmtVAT", SqlDbType.Decimal, 20, "BaseAmtVAT")
                .Parameters.Add("@BaseAmtAftVAT", SqlDbType.Decimal, 20, "BaseAmtAftVAT")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 20, "iRow")
                .Parameters.AddWithValue("@SessionID", _SessionID)
            End With
            ' Added and Modified rows go to the same procedure with the same column mapping, and
            ' @SessionID is one fixed value for all of them. GetChanges returns Nothing when no
            ' row qualifies, and then nothing is sent.
            da.UpdateCommand = da.InsertCommand
            Dim _Changed As DataTable = _dt.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If Not _Changed Is Nothing Then da.Update(_Changed)
            bOK = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
        Return bOK
    End Function

    Private Function Save() As Boolean
        Dim bOK As Boolean = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN())
        Dim tran As SqlTransaction = Nothing
        Try
            cnn.Open()
            ' The header save runs in one transaction. @iSave carries the current Status and
            ' @SessionID the form's RowID; @iApp falls back to 1 when no approval value is
            ' selected.
            tran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn : .CommandTimeout = 0 : .Transaction = tran
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_spProductionCompared_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@InvNo", txtInvNo.Text)
                .Parameters.AddWithValue("@Date1", cldDate1.Value)
                .Parameters.AddWithValue("@Date2", cldDate2.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@PMMRowID", lblPMMrowID.Text)
                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@iApp", JS_fIsNull(cmbiApp.SelectedValue, 1))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            tran.Commit()
            bds.EndEdit()
            bOK = True
        Catch ex As Exception
            ' tran is still Nothing when the connection fails to open, so Rollback has its own
            ' Try; the original error is then the one shown.
            Try : tran.Rollback() : Catch ex2 As Exception : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
        Return bOK
    End Function

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo discards the list's changes, locks the fields and reloads the detail lines of the
        ' current document.
        _dtList.RejectChanges() : LockEdit() : LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Setup and transaction settings are reloaded on each status change, so a changed
        ' auto-numbering flag takes effect. The list is usable only when CloseButton is set, and
        ' the order and calculate buttons only when it is not.
        _AP = New JS_APSetup
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        If Status > 1 Then SuperTabControl1.SelectedTabIndex = 1
        dgvList.Enabled = CloseButton
        dgvDetail.AllowUserToAddRows = False
        btnPMID.Enabled = Not CloseButton
        btnCalc.Enabled = Not CloseButton
        ' The document-number button follows the status: status 1 needs edit rights, status 2
        ' always enables it, and any other status disables it.
        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))
        If _Trans.IsAuto OrElse Status = 3 Then txtDocumentID.Enabled = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' Printing goes through a document list saved under a new session that holds only this
        ' document's row ID; the report is chosen by TransID under module OM.
        Dim _DL As New ALL.AP_DocumentList
        With _DL
            .SessionID = JS_NewID()
            .RowAdd(lblMRowID.Text) : .Save()
        End With
        Dim _Print As New JS_MenuRun
        With _Print
            .ModuleID = "OM" : .MenuID = TransID : .ReportID = TransID
            .EntryID = lblMRowID.Text : .SessionID = _DL.SessionID
            .CanPrt = CanPrt
        End With
        CZ.MenuCZ.JS_PrintCZ(_Print)
    End Sub
#End Region

#Region "Document number"
    Private Sub btnID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnID.Click
        ' In status 1 the change dialog starts with the old and new numbers equal, and only the
        ' new one is taken on OK. In status 2 with auto numbering, a number is generated from the
        ' branch, object and document date, and its AutomaticText is kept in the text box's Tag.
        If Status = 1 Then
            With New ALL.JS_frmEntryIDChange
                .TransID = TransID
                .TransName = Me.Text
                .RowID = lblMRowID.Text
                .EntryID1 = txtDocumentID.Text : .EntryID2 = txtDocumentID.Text
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then txtDocumentID.Text = .EntryID2
            End With
        ElseIf _Trans.IsAuto AndAlso Status = 2 Then
            With New JS_Automatic
                .BranchID = cmbBranchID.Text
                .iData = 1
                .TransID = TransID
                .ObjectID = cmbObjectID.Text
                .TransDate = cldDocumentDate.Value
                If .CreateID Then
                    txtDocumentID.Text = .DocumentID
                    txtDocumentID.Tag = .AutomaticText
                End If
            End With
        End If
    End Sub
#End Region

#Region "Combos"
    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        ' Each combo's change shows column 1 of the selected row in the matching name box.
        txtObjectName.Text = cmbObjectID.ColValue(1)
    End Sub

    Private Sub cmbiApp_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbiApp.SelectedIndexChanged
        txtiAppName.Text = cmbiApp.ColValue(1)
    End Sub

    Private Sub cmbiPMApp_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbiPMApp.SelectedIndexChanged
        txtiPMAppName.Text = cmbiPMApp.ColValue(1)
    End Sub

    Private Sub cmbiPMStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbiPMStatus.SelectedIndexChanged
        txtiPMStatusName.Text = cmbiPMStatus.ColValue(1)
    End Sub
#End Region

End Class
