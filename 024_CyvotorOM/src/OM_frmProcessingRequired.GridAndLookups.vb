' Drives the detail grid dgvF of the processing-requirement form and the lookups around it. Rows
' live in the shared table _dtF and are added by hand or by loaders for a production plan, a sales
' order or an SMP pick. Each loader fills _dtF, recomputes every row through QtyCalcF with
' _IsCalculating raised, then calls LockCell and shows the first detail tab. The grid's editing
' handlers do nothing unless Status is above 1. Once lblSOID holds a source document, DataAddRowF
' stops adding blank rows.
Imports System.Windows.Forms
Partial Public Class OM_frmProcessingRequired
    Inherits Cyvotor.Libs.JS_Form

#Region "Gõ qua của người dùng và event của dgvF"

    ''' <summary>
    ''' Header and row-header events (negative ColumnIndex) are ignored. Each real column is handled
    ''' by its name.
    ''' </summary>
    Private Sub dgvF_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvF.CellValueChanged
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub

        With dgvF
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _Column As String = .Columns(e.ColumnIndex).Name
            Select Case _Column
                Case "FItemID"
                    ' The item combo exposes the chosen item's attributes through ColValue. When
                    ' no item is selected (SelectedIndex below 0), the row is left untouched.
                    Dim _ColItemID As Libs.JS_GridColComboEx = CType(.Columns(e.ColumnIndex), Libs.JS_GridColComboEx)
                    If _ColItemID.SelectedIndex < 0 Then Exit Sub
                    Dim _FRowID As String = ""
                    If .Item("RowID", e.RowIndex).Value IsNot Nothing Then _FRowID = .Item("RowID", e.RowIndex).Value.ToString

                    .Item("ItemName", e.RowIndex).Value = _ColItemID.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = _ColItemID.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = _ColItemID.ColValue("VolUMID")
                    ' The store comes from the item only when the profile has no StoreID1.
                    ' Otherwise the row keeps the profile store that DataAddRowF set.
                    If cmbProfileID.ColValue("StoreID1").Equals("") Then
                        .Item("StoreID", e.RowIndex).Value = _ColItemID.ColValue("StoreID")
                    End If

                    .Item("iItem", e.RowIndex).Value = _ColItemID.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = _ColItemID.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = _ColItemID.ColValue("IsSize")
                    .Item("IsFixedFactor", e.RowIndex).Value = _ColItemID.ColValue("IsFixedFactor")
                    ' An item whose iFGood is 3 is flagged as scrap (IsScrap 1). Any other value
                    ' gives 0.
                    If _ColItemID.ColValue("iFGood") = 3 Then
                        .Item("IsScrap", e.RowIndex).Value = 1
                    Else
                        .Item("IsScrap", e.RowIndex).Value = 0
                    End If
                    ' Factor is copied from the item and then made read-only when the item has a
                    ' fixed factor or IsSameUMF returns True for this row. Otherwise the user may
                    ' edit it.
                    .Item("Factor", e.RowIndex).Value = _ColItemID.ColValue("Factor")
                    '16/05/2013
                    .Item("Factor", e.RowIndex).ReadOnly = If(CBool(.Item("IsFixedFactor", e.RowIndex).Value) OrElse IsSameUMF(e.RowIndex), True, False)
                Case "Factor", "InvQty", "VolQty"
                    ' Any value written into Factor, InvQty or VolQty while QtyCalcF runs raises
                    ' this event again. The flag makes those nested calls return at once, and
                    ' Finally clears it even if QtyCalcF throws.
                    If _IsCalculating Then Return
                    _IsCalculating = True
                    Try
                        QtyCalcF(_Column, e.RowIndex)
                    Finally
                        _IsCalculating = False
                    End Try

                Case "Date1"
                    ' Keeps the range ordered by whole days. For example, Date1 = the 10th and
                    ' Date2 = the 8th gives -2, so Date2 becomes the 10th.
                    If DateDiff(DateInterval.Day, .Item("Date1", e.RowIndex).Value, .Item("Date2", e.RowIndex).Value) < 0 Then
                        .Item("Date2", e.RowIndex).Value = .Item("Date1", e.RowIndex).Value

                    End If
                Case "Date2"
                    ' Mirror of the Date1 case: moving Date2 before Date1 pulls Date1 back to
                    ' Date2.
                    If DateDiff(DateInterval.Day, .Item("Date1", e.RowIndex).Value, .Item("Date2", e.RowIndex).Value) < 0 Then
                        .Item("Date1", e.RowIndex).Value = .Item("Date2", e.RowIndex).Value

                    End If

            End Select

        End With
    End Sub

    Private Sub dgvF_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvF.CellValidated
        If Status <= 1 Then Exit Sub
        With dgvF
            ' Only the last grid row counts. Once its FItemID is filled, a new row is appended, so
            ' a filled grid always ends in one spare row.
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If .Item("FItemID", e.RowIndex).Value Is DBNull.Value OrElse .Item("FItemID", e.RowIndex).Value = "" Then Exit Sub
            DataAddRowF()


        End With
    End Sub

    Private Sub dgvF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvF.Click
        If Status <= 1 Then Exit Sub
        ' Clicking an empty grid seeds its first row, but only if BefDetail allows editing the
        ' detail.
        If dgvF.RowCount >= 1 Then Exit Sub

        If Not BefDetail() Then Exit Sub
        DataAddRowF()

    End Sub

    Private Sub dgvF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvF.Enter
        If Status <= 1 Then Exit Sub
        ' Same seeding as the click handler, for focus entering an empty grid.
        If dgvF.RowCount >= 1 Then Exit Sub

        If Not BefDetail() Then Exit Sub
        DataAddRowF()
    End Sub

#End Region

    Private Sub DataAddRowF()
        ' Blank rows are added only in OMNonePP mode and only when no source document is loaded.
        If _PM.IsOMNonePP = False Then Exit Sub

        If lblSOID.Text <> "" Then Exit Sub
        ' The new row is the last one in _dtF. Its link IDs are set to empty strings and its store
        ' defaults to the profile's StoreID1.
        Libs.Subs.JS_sDataAddRow(_dtF)
        With _dtF.Rows(_dtF.Rows.Count - 1)
            .Item("SOMRowID") = ""
            .Item("SODRowID") = ""
            .Item("PPMRowID") = ""
            .Item("PPPRowID") = ""
            .Item("StoreID") = cmbProfileID.ColValue("StoreID1")
        End With

    End Sub

    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        ' Each lookup combo copies its second column (index 1) into the matching name textbox. The
        ' next three handlers do the same.
        txtObjectName.Text = cmbObjectID.ColValue(1)
    End Sub

    Private Sub cmbiApp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbiApp.SelectedIndexChanged
        txtiAppName.Text = cmbiApp.ColValue(1)
    End Sub

    Private Sub cmbiStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbiStatus.SelectedIndexChanged
        txtiStatusName.Text = cmbiStatus.ColValue(1)
    End Sub

    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
    End Sub

#Region "Context Mennu"

    Private Sub MenuAdd()
        Dim _Menu As New System.Windows.Forms.ContextMenuStrip
        Dim _ToolStripItem As ToolStripMenuItem
        ' Builds a two-entry context menu. Each entry's Tag equals its Name, and the shared
        ' mnu_Click dispatches on that Tag.
        For i As Integer = 1 To 2

            _ToolStripItem = New ToolStripMenuItem
            Select Case i - 1
                Case 0
                    _ToolStripItem.Image = Global.Cyvotor.OM.My.Resources.Resources.Add

                    _ToolStripItem.Text = "Kiểm tra số dư tồn kho"
                    _ToolStripItem.Name = "IVB"

                Case 1
                    _ToolStripItem.Image = Global.Cyvotor.OM.My.Resources.Resources.Tag
                    _ToolStripItem.Text = "Kiểm tra Định mức"
                    _ToolStripItem.Name = "PNC"

            End Select

            _ToolStripItem.Tag = _ToolStripItem.Name
            AddHandler _ToolStripItem.Click, AddressOf mnu_Click
            _Menu.Items.Add(_ToolStripItem)
        Next
        dgvF.Menu(_Menu)
        dgvF.IsUsedID = False

    End Sub

    Private Sub mnu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' "IVB" reuses the stock-balance button handler. "PNC" hands the grid and its item, color
        ' and size column names to PM_BOMCheck.
        Select Case CObj(sender.Tag)
            Case "IVB"
                btnIVB_Click(btnIVB, e)

            Case "PNC"
                Dim PBOMCK As New ALL.PM_BOMCheck
                With PBOMCK
                    .Grid = dgvF
                    .FItemID = "FItemID"
                    .FColorID = "FColorID"
                    .FItemSize = "FItemSize"

                    .Check()
                End With
        End Select
    End Sub
#End Region


    Private Function IsOverPP(ByVal _SessionID As String) As Boolean
        ' The stored procedure returns one row per line that exceeds the plan for this MRowID and
        ' session. An empty result returns False. Any rows are shown in an error list with the
        ' first detail tab selected.
        IsOverPP = False
        Dim DtC As New DataTable
        DtC = Libs.Data.JS_fReturnDataTable("PM_spProductionRequiredF_OverPP", New String() {"@MRowID", "@SessionID"}, New Object() {lblMRowID.Text, _SessionID}, True)
        If DtC.Rows.Count > 0 Then
            IsOverPP = True
            sptDetail.SelectedTabIndex = 0
            Dim _slnh1 As String = "Anh/Chị không được lập Yêu cầu sản xuất số lượng vượt quá số lượng Kế hoạch SX." & vbCrLf & "Xem danh sách bên dưới để biết mặt hàng bị vượt quá số lượng KHSX"
            Libs.Subs.JS_sErrorList(DtC, _slnh1)
        End If
    End Function

    Private Sub btnPPID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPPID.Click
        Dim _frm As New ALL.JS_frmBarcodeRead
        With _frm
            .TransID = "PP"
            ' A cancelled dialog changes nothing. Otherwise the header is filled from the plan,
            ' the grid is replaced, and the plan ID goes into lblSOID, which blocks DataAddRowF.
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            PPInfo(.EntryID)
            LoadPPID(.EntryID)
            lblSOID.Text = .EntryID
        End With
    End Sub

    Private Sub LoadPPID(ByVal _PPID As String)
        Libs.Subs.JS_sWait(True, "Vui lòng đợi . . .")

        ' Unlike LoadSO and LoadSMP, this replaces _dtF outright instead of merging, so any rows
        ' entered earlier are dropped.
        _dtF = Libs.Data.JS_fReturnDataTable("PM_spProductionRequiredF_PPID", New String() {"@PPID"}, New Object() {_PPID}, True)
        dgvF.DataSource = _dtF

        For i As Integer = 0 To dgvF.RowCount - 1
            ' The flag is raised around each QtyCalcF call so that CellValueChanged does not start
            ' a second recalculation part-way through.
            _IsCalculating = True
            QtyCalcF("InvQty", i)
            _IsCalculating = False
        Next
        LockCell()
        sptDetail.SelectedTabIndex = 0
        Libs.Subs.JS_sWait(False, "")
    End Sub

    Private Sub PPInfo(ByVal _PPID As String)
        ' A parameterized lookup of the plan header. Only its first row is used. A null ExecutorID
        ' becomes an empty string.
        Dim _sCMD As String = "SELECT * FROM PM_tblProductionPlan WHERE (DocumentID=@PPID)"
        Dim _Dt As New DataTable
        _Dt = Libs.Data.JS_fReturnDataTable(_sCMD, New String() {"@PPID"}, New Object() {_PPID}, False)
        If _Dt.Rows.Count > 0 Then
            With _Dt.Rows(0)
                cmbExecutorID.Text = Libs.Funs.JS_fIsNull(.Item("ExecutorID"), "")
                txtMemoVN.Text = .Item("MemoVN")
            End With
        End If
    End Sub

    Private Sub btnSOID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSOID.Click
        Dim _frm As New OM_frmProcessingRequiredSO

        With _frm
            .MenuAllow = MenuAllow
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            LoadSO(.RowID)
            lblSOID.Text = .RowID
        End With
    End Sub

    Private Sub LoadSO(ByVal _SessionID As String)

        Dim Dt As New DataTable
        Dt = Libs.Data.JS_fReturnDataTable("PM_spProductionRequiredF_SO", New String() {"@SessionID"}, New Object() {_SessionID}, True)
        ' Sales-order rows are appended to the existing rows, with preserveChanges True. Source
        ' columns that _dtF lacks are ignored.
        _dtF.Merge(Dt, True, MissingSchemaAction.Ignore)
        ' Clearing DataSource before rebinding makes the grid rebuild from the merged table.
        dgvF.DataSource = Nothing
        dgvF.DataSource = _dtF
        For i As Integer = 0 To dgvF.RowCount - 1
            _IsCalculating = True
            QtyCalcF("InvQty", i)
            _IsCalculating = False
        Next
        LockCell()
        sptDetail.SelectedTabIndex = 0
    End Sub

    Private Sub btnSMP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSMP.Click
        Dim _frm As New OM_frmProcessingRequiredSMP

        With _frm
            .MenuAllow = MenuAllow
            .BranchID = cmbBranchID.Text
            .ObjectID = cmbObjectID.Text
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            LoadSMP(.RowID)
            lblSOID.Text = .RowID
        End With
    End Sub

    Private Sub LoadSMP(ByVal _SessionID As String)

        Dim Dt As New DataTable
        ' Uses the same stored procedure as LoadSO, keyed by the SMP dialog's RowID, and merges
        ' the same way.
        Dt = Libs.Data.JS_fReturnDataTable("PM_spProductionRequiredF_SO", New String() {"@SessionID"}, New Object() {_SessionID}, True)
        _dtF.Merge(Dt, True, MissingSchemaAction.Ignore)
        dgvF.DataSource = _dtF
        For i As Integer = 0 To dgvF.RowCount - 1
            _IsCalculating = True
            QtyCalcF("InvQty", i)
            _IsCalculating = False
        Next
        LockCell()
        sptDetail.SelectedTabIndex = 0
    End Sub

    Private Sub btnIVB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        Dim _AP_ItemList As New ALL.AP_ItemList
        With dgvF
            If .RowCount <= 0 Then Exit Sub
            For KRow As Integer = 0 To .RowCount - 1
                ' Rows without an item are skipped. Each other row is queued with its item, color
                ' and size, a blank account, store and location, and zero quantities.
                If Libs.Funs.JS_fIsNull(.Item("FItemID", KRow).Value, "").Equals("") Then Continue For
                _AP_ItemList.InvAcctID = ""
                _AP_ItemList.StoreID = ""
                _AP_ItemList.LocationID = ""
                _AP_ItemList.ItemID = .Item("FItemID", KRow).Value
                _AP_ItemList.ColorID = .Item("FColorID", KRow).Value
                _AP_ItemList.ItemSize = .Item("FItemSize", KRow).Value
                _AP_ItemList.InvQty = 0
                _AP_ItemList.VolQty = 0
                _AP_ItemList.RowAdd()

            Next
            With _AP_ItemList
                ' The list is keyed by this form's RowID with iData 1. Earlier entries for it are
                ' deleted before the new ones are saved and printed.
                .SessionID = RowID
                .iData = 1
                .Del()
                .Save()
                .Print()
            End With
        End With
    End Sub

    Private Sub mnuDelZero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelZero.Click
        ' Accepting changes first means the loop starts from a committed table.
        _dtF.AcceptChanges()
        Dim IsTT As Boolean = False
Sub2:
        IsTT = True
        ' Removes the first row whose InvQty is 0, then restarts the scan, and stops after a full
        ' pass finds none. For InvQty 0,5,0: pass one leaves 5,0, pass two leaves 5, and pass
        ' three ends. An empty table ends at once because IsTT is already True.
        For i As Integer = 0 To _dtF.Rows.Count - 1
            If _dtF.Rows(i).Item("InvQty") = 0 Then
                _dtF.Rows.RemoveAt(i)
                _dtF.AcceptChanges()
                IsTT = False
                Exit For
            Else
                IsTT = True
            End If
        Next
        If IsTT = False Then GoTo Sub2
    End Sub

#Region "Form Item Sum"
    Private Sub btnAlloF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlloF.Click
        Dim _frm As New ALL.AP_frmItemSum
        With _frm
            .MenuAllow = MenuAllow
            .ItemID = "FItemID"
            .ItemName = "ItemName"
            .ColorID = "FColorID"
            .ItemSize = "FItemSize"
            .iStatus = Status

            ' The item-sum dialog works on _dtF through the given column names and receives the
            ' form's Status. The grid summary is refreshed only when the dialog returns OK.
            .Data = _dtF
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                dgvF.Summary()
            End If
        End With
    End Sub
#End Region

    Private Sub JS_GridBar1_AftClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_GridBar1.AftRemoveClick, JS_GridBar1.AftAddClick
        ' Adding or removing rows from the grid bar can change which cells should be editable, so
        ' LockCell is applied again.
        LockCell()
    End Sub

End Class
