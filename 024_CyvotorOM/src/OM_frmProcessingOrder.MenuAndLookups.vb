' Handles the processing-order form's detail-grid context menu, the toolbar actions behind it, and
' the loading of finished rows from a production plan or a material quotation. Most loaders fill
' _dtF and rebuild the finished and secondary grids through LoadDetailF and LoadDetailS. They then
' recalculate quantities row by row while _IsCalculating is raised, and finish with LockCell and a
' tab switch. The menu and the BOM and Scrap buttons share one dispatch by code string, so each
' action runs its guards whichever way it is started. Material rows are produced by a stored
' procedure keyed on RowID, which is also the session ID used for the stock-balance printout.
Imports Cyvotor.Libs

Partial Public Class OM_frmProcessingOrder
    Inherits Libs.JS_Form

#Region "Menu"
    ''' <summary>
    ''' Builds five context-menu items for dgvF. Each item's Tag is copied from its Name, so the
    ''' click handler can dispatch on the short code alone. The material-change item is shown only
    ''' when _OM.IsAllowOMChangeM is set.
    ''' </summary>
    Private Sub MenuAdd()
        Dim mnu As New ContextMenuStrip
        For i As Integer = 1 To 5
            'Add
            Dim mnuAdd As New ToolStripMenuItem
            Select Case i
                Case 1
                    mnuAdd.Image = My.Resources.Add
                    mnuAdd.Text = "Kiểm tra số dư tồn kho"
                    mnuAdd.Name = "IVB"
                Case 2
                    mnuAdd.Image = My.Resources.Tag
                    mnuAdd.Text = "Kiểm tra Định mức"
                    mnuAdd.Name = "PNC"
                Case 3
                    mnuAdd.Image = My.Resources.Edit
                    mnuAdd.Text = "Mở xem Định mức"
                    mnuAdd.Name = "PNO"
                Case 4
                    mnuAdd.Image = My.Resources.Edit
                    mnuAdd.Text = "Thay đổi Nguyên vật liệu"
                    mnuAdd.Name = "PNE"
                    mnuAdd.Visible = _OM.IsAllowOMChangeM
                Case 5
                    mnuAdd.Image = My.Resources.Edit
                    mnuAdd.Text = "Phế liệu có thể thu hồi"
                    mnuAdd.Name = "PMS"
            End Select
            mnuAdd.Tag = mnuAdd.Name
            AddHandler mnuAdd.Click, AddressOf mnu_Click
            mnu.Items.Add(mnuAdd)
        Next
        dgvF.Menu(mnu)

        dgvF.IsUsedID = False
    End Sub

    ''' <summary>
    ''' Forwards the clicked item's Tag, read late-bound from sender, to the string overload.
    ''' </summary>
    Private Sub mnu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        mnu_Click(sender.Tag)
    End Sub

    ''' <summary>
    ''' Central dispatcher keyed on a menu code. btnBOM_Click and btnScrap_Click call it directly
    ''' with "PNE" and "PMS", so menu visibility alone does not protect those paths. That is why PNE
    ''' re-checks the permission.
    ''' </summary>
    Private Sub mnu_Click(ByVal _Tag As String)
        Select Case _Tag
            Case "IVB"
                btnIVB_Click(btnIVB, New System.EventArgs())
            Case "PNC"
                ' Hands the grid and the item, colour and size column names to the BOM checker,
                ' which reads the rows itself.
                Dim d As New Cyvotor.ALL.PM_BOMCheck
                With d
                    .Grid = dgvF
                    .FItemID = "FItemID"
                    .FColorID = "FColorID"
                    .FItemSize = "FItemSize"
                    .Check()
                End With
            Case "PNO"
                ' Without a current cell there is no row to take FItemID from, so nothing is
                ' opened.
                If dgvF.CurrentCell Is Nothing Then Exit Sub
                Dim moudle As New JS_MenuRun
                With moudle
                    .ModuleID = "PM"
                    .MenuID = "PN"
                    .EntryID = dgvF("FItemID", dgvF.CurrentCell.RowIndex).Value ' roi do moi FItemID dua vao man hinh menu
                    .IsThrilldown = True
                End With
                ALL.MenuAll.JS_TransOpen(moudle)
            Case "PNE"
                ' A set CloseButton or a missing permission ends the action before any table is
                ' touched.
                If Me.CloseButton OrElse _OM.IsAllowOMChangeM = False Then Exit Sub
                ' Rows with an empty FItemID are removed first; if none remain there is nothing to
                ' edit.
                Subs.JS_sDelNone(_dtF, "FItemID")
                If dgvF.RowCount <= 0 Then Exit Sub
                ' Accepting here sets a baseline, so the RejectChanges on cancel undoes only the
                ' dialog's edits to _dtM, not earlier unsaved ones.
                _dtM.AcceptChanges()
                Dim frm As New OM_frmProcessingOrderBOM
                With frm
                    .StoreID = Funs.JS_fIsNull(cmbProfileID.ColValue("StoreID2"), "") ' Lay Kho
                    .DataF = _dtF
                    .DataM = _dtM
                    .MenuAllow = MenuAllow
                    If .ShowDialog(Me) = DialogResult.OK Then
                        _dtM.AcceptChanges()
                        _IsFChange = False
                        ' After the dialog, material rows with an empty MItemID are dropped and
                        ' the material tab is shown.
                        Subs.JS_sDelNone(_dtM, "MItemID")
                        sptDetail.SelectedTabIndex = 1
                    Else
                        _dtM.RejectChanges()
                    End If
                End With
            Case "PMS"
                If Me.CloseButton Then Exit Sub
                Subs.JS_sDelNone(_dtF, "FItemID")
                ' Commits _dtF before the dialog so that a cancel rolls back only the scrap edits.
                ' This branch takes the warehouse from StoreID1, while the BOM branch uses
                ' StoreID2.
                _dtF.AcceptChanges()
                Dim frm As New OM_frmProcessingOrderScrap
                With frm
                    .StoreID = Funs.JS_fIsNull(cmbProfileID.ColValue("StoreID1"), "") ' Lay Kho
                    .DataF = _dtF
                    .MenuAllow = MenuAllow
                    If .ShowDialog(Me) = DialogResult.OK Then
                        _dtF.AcceptChanges()
                        ' The dialog may change _dtF, so both dependent grids are rebuilt before
                        ' showing tab 2.
                        LoadDetailF()
                        LoadDetailS()
                        _IsFChange = False
                        Subs.JS_sDelNone(_dtF, "FItemID")
                        sptDetail.SelectedTabIndex = 2
                    Else
                        _dtF.RejectChanges()
                    End If
                End With
        End Select
    End Sub
#End Region

#Region "Plan Production"
    Private Sub btnPP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPP.Click 'Kế hoạch Sản xuất
        ' BefDetail must approve the header before any plan rows may be added.
        If Not BefDetail() Then Exit Sub
        Dim frm As New OM_frmProcessingOrderPP
        With frm
            .MenuAllow = MenuAllow
            If .ShowDialog(Me) = DialogResult.OK Then
                Dim r As DataRow = .RowSelected
                ' RowSelected can be Nothing; the plan document ID is then not shown, but the rows
                ' are still loaded through RowID.
                If Not r Is Nothing Then lblSOID.Text = r("DocumentID")
                LoadPP(.RowID)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Merges plan rows into _dtF rather than replacing it. The grid row counts are taken before
    ''' the merge so that only the appended rows are recalculated. With 3 finished rows and 2 merged
    ''' ones, only indexes 3 and 4 get QtyCalcF.
    ''' </summary>
    Private Sub LoadPP(ByVal _SessionID As String)
        Dim m As Integer = dgvF.RowCount
        Dim mS As Integer = dgvS.RowCount
        Dim dt As New DataTable
        dt = Data.JS_fReturnDataTable("PM_spProductionOrderF_PP", New String() {"@SessionID"}, New Object() {_SessionID}, True)
        ' preserveChanges True keeps the user's pending edits where keys collide, and Ignore drops
        ' result columns that _dtF lacks.
        _dtF.Merge(dt, True, MissingSchemaAction.Ignore)
        LoadDetailF()
        LoadDetailS()

        For i As Integer = m To dgvF.RowCount - 1
            _IsCalculating = True
            QtyCalcF("InvQty", i)
            _IsCalculating = False
        Next i
        For i As Integer = mS To dgvS.RowCount - 1
            _IsCalculating = True
            QtyCalcS("InvQty", i)
            _IsCalculating = False
        Next
        Subs.JS_sDelNone(_dtF, "FItemID")
        LockCell()
        sptDetail.SelectedTabIndex = 0
    End Sub

    ''' <summary>
    ''' Returns False straight away unless _PM.IsDenyPPOverSO is on. Otherwise any row returned for
    ''' this order and session counts as an overrun; the rows are listed to the user and the
    ''' finished tab is shown.
    ''' </summary>
    Private Function IsOverPP(ByVal _SessionID As String) As Boolean
        If Not _PM.IsDenyPPOverSO Then Return False
        Dim IsOver As Boolean = False
        Dim mess As String
        Dim dt As New DataTable
        dt = Data.JS_fReturnDataTable("PM_spProductionOrderF_OverPP", New String() {"@MRowID", "@SessionID"}, New Object() {lblMRowID.Text, _SessionID}, True)
        If dt.Rows.Count > 0 Then
            IsOver = True
            sptDetail.SelectedTabIndex = 0
            mess = "Anh/Chị không được lập Lệnh sản xuất số lượng vượt quá số lượng Kế hoạch SX." & vbCrLf & _
                    "Xem danh sách bên dưới để biết mặt hàng bị vượt quá số lượng KHSX"
            Subs.JS_sErrorList(dt, mess)
        End If
        Return IsOver
    End Function
#End Region

#Region "Calc Material"
    Private Sub btnCalcM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcM.Click 'Tính NVL
        ' A fresh RowID is created before SaveF, and the calculation procedure reads it as the
        ' session ID.
        RowID = Global.Cyvotor.Libs.Funs.JS_NewID()
        If Not BefDetail() Then Exit Sub
        If Not SaveF() Then Exit Sub
        ' _dtM is replaced, not merged, so earlier material rows and their edits are discarded.
        ' The grid and the bar must both be rebound to the new table.
        _dtM = Data.JS_fReturnDataTable("PM_spProductionOrderM_Calc", New String() {"@SessionID"}, New Object() {RowID}, True)
        dgvM.DataSource = _dtM
        JS_GridBarM.Data = _dtM
        For i As Integer = 0 To dgvM.RowCount - 1
            _IsCalculating = True
            QtyCalcM("InvQty", i)
            LockCellM(i)
            ' Each material row takes the profile's StoreID2; when that is null, the row keeps the
            ' store returned by the procedure.
            dgvM("StoreID", i).Value = Funs.JS_fIsNull(cmbProfileID.ColValue("StoreID2"), dgvM("StoreID", i).Value)
            _IsCalculating = False
        Next i
        ' The material list now matches the finished rows, so the change flag is cleared.
        _IsFChange = False
        sptDetail.SelectedTabIndex = 1
    End Sub
#End Region

#Region "Production Order ID"
    Private Sub btnPPID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPPID.Click
        Dim frm As New ALL.JS_frmBarcodeRead
        With frm
            .TransID = "PP"
            If .ShowDialog(Me) = DialogResult.OK Then
                ' Header fields are filled from the plan before its detail rows are loaded.
                PPInfo(frm.EntryID)
                LoadPPID(frm.EntryID)
                lblSOID.Text = frm.EntryID
            End If
        End With
    End Sub

    ''' <summary>
    ''' Unlike LoadPP, this replaces _dtF entirely. Every row in both grids is therefore
    ''' recalculated and restamped with the profile's StoreID1, falling back to its own store.
    ''' </summary>
    Private Sub LoadPPID(ByVal _PPID As String)
        Subs.JS_sWait(True, "Vui lòng đợi . . .")
        _dtF = Data.JS_fReturnDataTable("PM_spProductionOrderF_PPID", New String() {"@PPID"}, New Object() {_PPID}, True)
        LoadDetailF()
        LoadDetailS()
        For i As Integer = 0 To dgvF.RowCount - 1
            _IsCalculating = True
            QtyCalcF("InvQty", i)
            dgvF("StoreID", i).Value = Funs.JS_fIsNull(cmbProfileID.ColValue("StoreID1"), dgvF("StoreID", i).Value)
            _IsCalculating = False
        Next i
        For i As Integer = 0 To dgvS.RowCount - 1
            _IsCalculating = True
            QtyCalcS("InvQty", i)
            dgvS("StoreID", i).Value = Funs.JS_fIsNull(cmbProfileID.ColValue("StoreID1"), dgvS("StoreID", i).Value)
            _IsCalculating = False
        Next
        Subs.JS_sDelNone(_dtF, "FItemID")
        LockCell()
        sptDetail.SelectedTabIndex = 0
        Subs.JS_sWait(False, "")
    End Sub

    Private Sub PPInfo(ByVal _PPID As String)
        ' Parameterised lookup; only the first matching plan row is read.
        Dim s As String = "SELECT * FROM PM_tblProductionPlan WHERE (DocumentID=@PPID)"
        Dim dt As New DataTable
        dt = Data.JS_fReturnDataTable(s, New String() {"@PPID"}, New Object() {_PPID}, False)
        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                cmbExecutorID.Text = Funs.JS_fIsNull(.Item("ExecutorID"), "")
                txtMemoVN.Text = .Item("MemoVN")
            End With
        End If
    End Sub
#End Region

#Region "Material Quotation"
    Private Sub btnOQID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOQID.Click
        ' The action bar stays in its waiting state for as long as the quotation picker is open.
        JS_ActionBar1.Wait(True)
        Dim frm As New OM_frmProcessingOrderOQ
        With frm
            .MenuAllow = MenuAllow
            If .ShowDialog(Me) = DialogResult.OK Then
                MQInfo(frm.EntryID)
                LoadMQ(frm.RowID)
                lblSOID.Text = frm.EntryID
            End If
        End With
        JS_ActionBar1.Wait(False)
    End Sub

    ''' <summary>
    ''' Commits _dtF before merging, so the pending edits become the baseline. Unlike LoadPP, every
    ''' row in both grids is recalculated and restamped, not only the merged ones.
    ''' </summary>
    Private Sub LoadMQ(ByVal _SessionID As String)
        Subs.JS_sWait(True, "Vui lòng đợi . . .")
        _dtF.AcceptChanges()
        Dim dt As New DataTable
        dt = Data.JS_fReturnDataTable("PM_spProductionOrderF_MQ", New String() {"@SessionID"}, New Object() {_SessionID}, True)
        _dtF.Merge(dt, True, MissingSchemaAction.Ignore)
        LoadDetailF()
        LoadDetailS()
        For i As Integer = 0 To dgvF.RowCount - 1
            _IsCalculating = True
            QtyCalcF("InvQty", i)
            dgvF("StoreID", i).Value = Funs.JS_fIsNull(cmbProfileID.ColValue("StoreID1"), dgvF("StoreID", i).Value)
            _IsCalculating = False
        Next i
        For i As Integer = 0 To dgvS.RowCount - 1
            _IsCalculating = True
            QtyCalcS("InvQty", i)
            dgvS("StoreID", i).Value = Funs.JS_fIsNull(cmbProfileID.ColValue("StoreID1"), dgvS("StoreID", i).Value)
            _IsCalculating = False
        Next
        LockCell()
        sptDetail.SelectedTabIndex = 0
        Subs.JS_sWait(False, "")
    End Sub

    Private Sub MQInfo(ByVal _MQID As String)
        ' Restricted to required-production documents of TransID 'OQ'. The customer, executor and
        ' memo are taken from the first match.
        Dim s As String = "SELECT * FROM PM_tblProductionRequired WHERE (DocumentID=@MQID) AND (TransID='OQ')"
        Dim dt As New DataTable
        dt = Data.JS_fReturnDataTable(s, New String() {"@MQID"}, New Object() {_MQID}, False)
        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                cmbObjectID.Text = Funs.JS_fIsNull(.Item("ObjectID"), "")
                cmbExecutorID.Text = Funs.JS_fIsNull(.Item("ExecutorID"), "")
                txtMemoVN.Text = .Item("MemoVN")
            End With
        End If
    End Sub
#End Region

#Region "InvAcctBalance"
    ''' <summary>
    ''' Collects item, colour and size for a stock-balance report from the material grid on tab 1,
    ''' and from the finished grid on any other tab. Rows with an empty item ID are skipped. An
    ''' empty grid exits before anything is saved or printed.
    ''' </summary>
    Private Sub btnIVB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        Dim frm As New ALL.AP_ItemList
        Select Case sptDetail.SelectedTabIndex
            Case 1
                With dgvM
                    If .RowCount <= 0 Then Exit Sub
                    For i As Integer = 0 To .RowCount - 1
                        If "".Equals(Funs.JS_fIsNull(.Item("MItemID", i).Value, "")) Then Continue For
                        ' Account, store and location are left blank and quantities zero, so each
                        ' row is only an item key for the balance lookup.
                        frm.InvAcctID = ""
                        frm.StoreID = ""
                        frm.LocationID = ""
                        frm.ItemID = .Item("MItemID", i).Value
                        frm.ColorID = .Item("MColorID", i).Value
                        frm.ItemSize = .Item("MItemSize", i).Value
                        frm.InvQty = 0
                        frm.VolQty = 0
                        frm.RowAdd()
                    Next
                End With
            Case Else
                With dgvF
                    If .RowCount <= 0 Then Exit Sub
                    For i As Integer = 0 To .RowCount - 1
                        If "".Equals(Funs.JS_fIsNull(.Item("FItemID", i).Value, "")) Then Continue For
                        frm.InvAcctID = ""
                        frm.StoreID = ""
                        frm.LocationID = ""
                        frm.ItemID = .Item("FItemID", i).Value
                        frm.ColorID = .Item("FColorID", i).Value
                        frm.ItemSize = .Item("FItemSize", i).Value
                        frm.InvQty = 0
                        frm.VolQty = 0
                        frm.RowAdd()
                    Next
                End With
        End Select
        ' The report rows are stored under RowID. Del runs before Save so that rows from an
        ' earlier run of the same session are replaced.
        With frm
            .SessionID = RowID
            .iData = 1
            .Del()
            .Save()
            .Print()
        End With
    End Sub
#End Region

#Region "Delete Zero Rows"
    Private Sub mnuDelZero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelZero.Click
        ' Removes finished rows by their InvQty column, leaving the material rows untouched.
        Subs.JS_sDelZero(_dtF, "InvQty")
    End Sub
#End Region

#Region "Actions"
    Private Sub btnBOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBOM.Click
        mnu_Click("PNE")
    End Sub

    Private Sub btnScrap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScrap.Click
        mnu_Click("PMS")
    End Sub

    ''' <summary>
    ''' Reprices every finished row, then recomputes amounts from InvUnit. This also happens for
    ''' rows that OMPrice priced by volume.
    ''' </summary>
    Private Sub btnPrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrice.Click
        With dgvF
            For i As Integer = 0 To .RowCount - 1
                OMPrice(i)
                AmtCalcF("InvUnit", i)
            Next i
        End With
    End Sub

    ''' <summary>
    ''' Runs the finished-price procedure for this order on a dedicated connection inside a
    ''' transaction. CommandTimeout 0 lets it run without a time limit.
    ''' </summary>
    Private Sub btnPriceOF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPriceOF.Click
        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(Common.AP_Code.CNN())
        Dim tran As SqlClient.SqlTransaction = Nothing
        Try
            cnn.Open()
            tran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                .CommandTimeout = 0
                .Transaction = tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "OM_spProcessingFinished_Price"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .ExecuteNonQuery()
            End With
            tran.Commit()
        Catch ex As Exception
            ' tran is still Nothing when Open or BeginTransaction failed, and Rollback can itself
            ' throw, so its errors are swallowed and the original message is the one shown.
            Try
                tran.Rollback()
            Catch ex2 As Exception
            End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing unless _OM.IsOMPrice is set. Looks up a price from the header's customer,
    ''' branch and date plus the row's item, colour, size and quantity. The volume price is written
    ''' when the lookup marks the item as volume-priced, otherwise the inventory price.
    ''' </summary>
    Private Sub OMPrice(ByVal _iRow As Integer)
        If Not _OM.IsOMPrice Then Exit Sub
        Dim c As New OMPrice
        With c
            .ObjectID = cmbObjectID.Text
            .BranchID = cmbBranchID.Text
            .OMDate = cldDocumentDate.Value
        End With
        With dgvF
            c.FItemID = .Item("FItemID", _iRow).Value
            c.FColorID = .Item("FColorID", _iRow).Value
            c.FItemSize = .Item("FItemSize", _iRow).Value
            c.InvQty = .Item("InvQty", _iRow).Value
            c.Load()
            ' The previous flag is restored rather than cleared, so a caller that already raised
            ' _IsCalculating keeps it raised after this row.
            Dim _WasCalculating As Boolean = _IsCalculating
            _IsCalculating = True
            If c.IsVolPrice Then
                .Item("VolUnit", _iRow).Value = c.VolCost
                AmtCalcF("VolUnit", _iRow)
            Else
                .Item("InvUnit", _iRow).Value = c.InvCost
                AmtCalcF("InvUnit", _iRow)
            End If
            _IsCalculating = _WasCalculating
        End With
    End Sub
#End Region

End Class
