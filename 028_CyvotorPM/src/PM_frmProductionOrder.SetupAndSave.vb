Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.ComboAP
Imports Cyvotor.Libs.ComboCF
Imports Cyvotor.Libs.DataLoad

''' <summary>
''' The production order's grids, bindings, start-up, checks, quantities, save, print and numbering, on the
''' pattern of the processing order (OM_frmProcessingOrder), which works on the same PM_spProductionOrder
''' procedures; the job lines (dgvJ) are staged through PM_spProductionOrderJTmp_Save.
''' </summary>
Partial Public Class PM_frmProductionOrder
    Inherits Cyvotor.Libs.JS_Form

#Region "Grids"
    ''' <summary>
    ''' The list filter always limits iPMDue to below 8; only when the colour setting
    ''' (_PM.IsColorPM) is off is it also narrowed to the current period. Every value placed between
    ''' quotes has its apostrophes doubled first, so a period O'X becomes 'O''X' and stays one SQL
    ''' literal.
    ''' </summary>
    Private Sub Grid()
        ListGrid(dgvList, MenuID, If(_PM.IsColorPM, "(P.iPMDue<8)", "(P.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "') AND (P.iPMDue<8)"), _
                 "(P.TransID='" & Replace(TransID, "'", "''") & "')")
        ' When iPri is above 1, the list is narrowed to orders created by the current user. The
        ' condition is appended to dgvList.SQLException, which OpenMRowID later takes as the base
        ' of its WHERE clause.
        If iPri > 1 Then dgvList.SQLException &= " AND (P.CreatorID='" & Replace(JS_UserID, "'", "''") & "')"
    End Sub

    ''' <summary>
    ''' The finished-product grid gets item list argument 3 and store filter (0,6). Its grid bar is
    ''' keyed on RowID, so add and remove in the bar work on RowID.
    ''' </summary>
    Private Sub GridF()
        LineGrid(dgvF, MenuID & "F")
        JS_sItemList(CType(dgvF.Columns("FItemID"), JS_GridColComboEx), 3)
        JS_sCFColorList(CType(dgvF.Columns("FColorID"), JS_GridColComboEx), "", True)
        JS_sCFStoreList(CType(dgvF.Columns("StoreID"), JS_GridColComboEx), "(iStore IN (0,6))", False, True, True)
        JS_GridBarF.DataGrid = dgvF
        JS_GridBarF.PKID = "RowID"
    End Sub

    ''' <summary>
    ''' The scrap grid uses the same layout key (MenuID &amp; "F") and the same FItemID, FColorID
    ''' and StoreID column names as dgvF. It differs only in item list argument 9 and in a store
    ''' filter that also admits 7.
    ''' </summary>
    Private Sub GridS()
        LineGrid(dgvS, MenuID & "F")
        JS_sItemList(CType(dgvS.Columns("FItemID"), JS_GridColComboEx), 9)
        JS_sCFColorList(CType(dgvS.Columns("FColorID"), JS_GridColComboEx), "", True)
        JS_sCFStoreList(CType(dgvS.Columns("StoreID"), JS_GridColComboEx), "(iStore IN (0,6,7))", False, True, True)
        JS_GridBarS.DataGrid = dgvS
        JS_GridBarS.PKID = "RowID"
    End Sub

    Private Sub GridM()
        LineGrid(dgvM, MenuID & "M")
        ' When IsAllowPMChangeM is off, the material item, color and size columns are made
        ' read-only and their headers tagged "T", and no item or color lists are loaded. btnBOM is
        ' disabled under the same setting in JS_ActionBar1_StatusChanged.
        If _PM.IsAllowPMChangeM Then
            JS_sItemList(CType(dgvM.Columns("MItemID"), JS_GridColComboEx), 4)
            JS_sCFColorList(CType(dgvM.Columns("MColorID"), JS_GridColComboEx), "", True)
        Else
            For Each _Name As String In New String() {"MItemID", "MColorID", "MItemSize"}
                dgvM.Columns(_Name).ReadOnly = True
                dgvM.Columns(_Name).HeaderCell.Tag = "T"
            Next
        End If
        JS_sCFStoreList(CType(dgvM.Columns("StoreID"), JS_GridColComboEx), "(iStore IN (0,6,7))", False, True, True)
        JS_GridBarM.DataGrid = dgvM
        JS_GridBarM.PKID = "RowID"
    End Sub

    ''' <summary>
    ''' Stage lines carry only a stage list combo and are checked separately by RequiredCellJ during
    ''' BefSave.
    ''' </summary>
    Private Sub GridJ()
        LineGrid(dgvJ, MenuID & "J")
        JS_sCFStageList(CType(dgvJ.Columns("StageID"), JS_GridColComboEx), "", True)
        JS_GridBarJ.DataGrid = dgvJ
        JS_GridBarJ.PKID = "RowID"
    End Sub

    ''' <summary>
    ''' Every header control is bound to bds with formatting on, so moving the current row of bds
    ''' refreshes them all. lblMRowID's binding is what fires lblMRowID_TextChanged. A null
    ''' DocumentDate shows and writes back as Today, a null iApp as 0 and a null IsAllowLessZero as
    ''' False.
    ''' </summary>
    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        lblStampID.DataBindings.Add(New Binding("Text", bds, "StampID", True))
        lblSOID.DataBindings.Add(New Binding("Text", bds, "SOID", True))
        lblPPID.DataBindings.Add(New Binding("Text", bds, "PPID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True) With {.NullValue = Today, .DataSourceNullValue = Today})
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", bds, "MemoEG", True))
        cmbProfileID.DataBindings.Add(New Binding("Text", bds, "ProfileID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))
        cmbFactoryID.DataBindings.Add(New Binding("Text", bds, "FactoryID", True))
        cmbExecutorID.DataBindings.Add(New Binding("Text", bds, "ExecutorID", True))
        nudiApp.DataBindings.Add(New Binding("Value", bds, "iApp", True) With {.NullValue = 0D, .DataSourceNullValue = 0D})
        cmbiStatus.DataBindings.Add(New Binding("Text", bds, "iStatus", True))
        txtiAppName.DataBindings.Add(New Binding("Text", bds, "iAppName", True))
        txtiStatusName.DataBindings.Add(New Binding("Text", bds, "iStatusName", True))
        txtRemarks.DataBindings.Add(New Binding("Text", bds, "Remarks", True))
        chkIsAllowLessZero.DataBindings.Add(New Binding("Checked", bds, "IsAllowLessZero", True) With {.NullValue = False, .DataSourceNullValue = False})
    End Sub

    ''' <summary>
    ''' The action bar goes to status 1 when bds holds at least one record and to 0 when it is
    ''' empty. Both save and undo call this afterwards.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
#End Region

#Region "Form"
    ''' <summary>
    ''' _Trans, _Entry and _Stamp are built first because ButtonStatus reads _Entry and BefSave
    ''' reads _Stamp. Header combos and all grid columns are set up before the list is searched and
    ''' the header is bound.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)

        JS_sAPProfileList(cmbProfileID, TransID)
        JS_sAPBranchList(cmbBranchID, "", True, True)
        JS_sAPSystemList(cmbiStatus, "iPMStatus", "")
        JS_sAPUserList(cmbExecutorID, "(IsGroup=0)", True)
        JS_sObjectList(cmbObjectID, 0, 2)
        JS_sCFFactoryList(cmbFactoryID, "", True)

        Grid()
        GridF()
        GridS()
        GridM()
        GridJ()

        dgvList.Find()
        Bind()
        ButtonStatus()
        MenuAdd()
        ' Each of the plan, sales order, MQ and SMP source buttons is shown only if the
        ' configuration makes its key visible. The plan key controls two buttons.
        Dim _Config As New AP_clsConfig
        btnPPID.Visible = _Config.IsVisible("PP")
        btnPP.Visible = _Config.IsVisible("PP")
        btnSOID.Visible = _Config.IsVisible("SO")
        btnMQID.Visible = _Config.IsVisible("MQ")
        btnSMP.Visible = _Config.IsVisible("SMP")
    End Sub

    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Only on the first activation is each tab strip switched to its second page and back to
        ' its first. _ControlCreated stops this from repeating.
        If Not _ControlCreated Then
            sptList.SelectedTabIndex = 1
            sptGeneral.SelectedTabIndex = 1
            sptGeneral.SelectedTabIndex = 0
            sptDetail.SelectedTabIndex = 1
            sptDetail.SelectedTabIndex = 0
            sptList.SelectedTabIndex = 0
            _ControlCreated = True
        End If
        ' This runs on every activation, but OpenMRowID does nothing unless a drill-down flag is
        ' pending.
        OpenMRowID()
    End Sub

    ''' <summary>
    ''' A drill-down (MenuRun.IsThrilldown) opens the order MenuRun.RowID in the list.
    ''' </summary>
    Private Sub OpenMRowID()
        ' A drill-down is ignored while adding or editing. Clearing IsThrilldown first makes the
        ' jump happen once per request. FindClear drops earlier search criteria, and the list's
        ' own filter is kept: a filter X with RowID "abc" gives " WHERE X AND (P.MRowID='abc')".
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then Exit Sub
        If Not MenuRun.IsThrilldown Then Exit Sub
        MenuRun.IsThrilldown = False
        dgvList.FindClear()
        Dim _Where As String = dgvList.SQLException
        If _Where.Equals("") Then
            _Where = " WHERE (P.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
        Else
            _Where = " WHERE " & _Where & " AND (P.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
        End If
        Find(_Where, "")
    End Sub

    ''' <summary>
    ''' While adding or editing (Status &gt; 1) the list tab cannot stay selected and is forced back
    ''' to the detail tab. Details are loaded whenever the detail tab is shown outside editing.
    ''' </summary>
    Private Sub sptList_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles sptList.SelectedTabChanged
        If Status > 1 AndAlso sptList.SelectedTabIndex = 0 Then sptList.SelectedTabIndex = 1
        If sptList.SelectedTabIndex = 1 AndAlso Status <= 1 Then LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' LockEntry runs on every row change outside editing. Details are loaded only when the detail
    ''' tab is showing, so moving through the list tab does not reload the grids.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub
        LockEntry()
        If sptList.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' The status button is added as an extra tab of sptList. Both an item click and an expand
    ''' change go to the same ButtonStatus_Click handler.
    ''' </summary>
    Private Sub ButtonStatus()
        btnStatus = New JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        sptList.Tabs.Add(btnStatus)
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub
#End Region

#Region "Checks"
    ''' <summary>
    ''' Or, not OrElse, is used, so all three JS_fErrorPro calls run and every faulty header field
    ''' can be flagged in one pass. On any failure the General tab is shown and later checks are
    ''' skipped.
    ''' </summary>
    Private Function BefDetail() As Boolean
        AP_Err.Clear()
        If JS_fErrorPro(txtMemoVN, Status) Or _
           JS_fErrorPro(cmbProfileID, Status) Or _
           JS_fErrorPro(cmbBranchID, Status) Then
            sptGeneral.SelectedTabIndex = 0
            Return False
        End If
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then
            sptGeneral.SelectedTabIndex = 0
            Return False
        End If
        Return ControlRequire()
    End Function

    ''' <summary>
    ''' The header checks run first. Each detail table then goes through JS_sDelNone on its key
    ''' column, and its changes are accepted, so the row count and cell checks that follow work on
    ''' the pruned tables. Each failing grid check switches to its own tab: 0 for finished products,
    ''' 1 for materials and 2 for scrap. The stamp comparison runs only when Status is 3.
    ''' </summary>
    Private Function BefSave() As Boolean
        If Not BefDetail() Then Return False
        JS_sDelNone(_dtF, "FItemID")
        JS_sDelNone(_dtM, "MItemID")
        JS_sDelNone(_dtJ, "StageID")
        _dtF.AcceptChanges() : _dtM.AcceptChanges() : _dtJ.AcceptChanges()
        If dgvF.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            sptDetail.SelectedTabIndex = 0 : Return False
        End If
        ' _IsFChange is set by btnAlloF_Click and cleared only by a successful btnAlloM_Click, so
        ' a finished-product allocation blocks saving until materials are reallocated.
        If _IsFChange Then
            JS_sErrShow("Dữ liệu phần sản phẩm yêu cầu đã thay đổi. Bạn cần tính toán lại số lượng NVL cần sử dụng cho toàn bộ lệnh sản xuất.", "Thông báo lỗi ...")
            sptDetail.SelectedTabIndex = 1 : Return False
        End If
        If Not RequiredCell(dgvF, "FItemID", "FColorID", "FItemSize", True) Then sptDetail.SelectedTabIndex = 0 : Return False
        If Not RequiredCell(dgvS, "FItemID", "FColorID", "FItemSize", False) Then sptDetail.SelectedTabIndex = 2 : Return False
        If Not RequiredCell(dgvM, "MItemID", "MColorID", "MItemSize", True) Then sptDetail.SelectedTabIndex = 1 : Return False
        If Not RequiredCellJ() Then Return False
        If Not JS_fCheckStoreAllow(dgvF, "StoreID") Then Return False
        If Not JS_fCheckStoreAllow(dgvS, "StoreID") Then Return False
        If Not JS_fCheckStoreAllow(dgvM, "StoreID") Then Return False
        If IsWrapNoneWrap() Then Return False
        If Status = 3 AndAlso IsStampChanged(_Stamp, lblMRowID.Text, lblStampID.Text) Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Item, factor, color, size, quantity (when _IsQty and not an administrator; scrap lines are
    ''' exempt) and dates of every line but a blank last one.
    ''' </summary>
    Private Function RequiredCell(ByVal _Grid As JS_GridX, ByVal _ItemID As String, ByVal _ColorID As String, ByVal _ItemSize As String, ByVal _IsQty As Boolean) As Boolean
        ' Each failed rule sets that cell's ErrorText and turns aReturn False, but the loop goes
        ' on. Every bad cell in the grid is therefore marked before the function returns.
        Dim aReturn As Boolean = True
        With _Grid : .ErrorClear()
            For R As Integer = 0 To .RowCount - 1
                If JS_fIsNull(.Item(_ItemID, R).Value, "").Equals("") Then
                    If R = .RowCount - 1 Then Continue For
                    .Item(_ItemID, R).ErrorText = "Ô này bắt buộc nhập." : aReturn = False
                End If
                ' Factor must be above zero on every checked row. A size of 0 counts as missing
                ' only when the row's IsSize is 1.
                If .Item("Factor", R).Value <= 0 Then .Item("Factor", R).ErrorText = "Ô này bắt buộc nhập." : aReturn = False
                If JS_fC01(.Item("IsColor", R).Value) = 1 AndAlso JS_fIsNull(.Item(_ColorID, R).Value, "").Equals("") Then
                    .Item(_ColorID, R).ErrorText = "Ô này bắt buộc nhập." : aReturn = False
                End If
                If JS_fC01(.Item("IsSize", R).Value) = 1 AndAlso .Item(_ItemSize, R).Value = 0 Then
                    .Item(_ItemSize, R).ErrorText = "Ô này bắt buộc nhập." : aReturn = False
                End If
                If _IsQty AndAlso Not JS_IsAdmin AndAlso .Item("InvQty", R).Value <= 0 Then
                    If Not .Columns.Contains("IsScrap") OrElse JS_fC01(.Item("IsScrap", R).Value) = 0 Then
                        .Item("InvQty", R).ErrorText = "Ô này bắt buộc nhập." : aReturn = False
                    End If
                End If
                ' The start date must not fall after the end date, counted in days. Date1 must
                ' also not be earlier than the document date: with a document date of the 10th, a
                ' Date1 of the 9th gives -1 and fails. The second failure is also shown on
                ' cldDocumentDate.
                If DateDiff(DateInterval.Day, CDate(.Item("Date1", R).Value), CDate(.Item("Date2", R).Value)) < 0 Then
                    .Item("Date1", R).ErrorText = "Từ ngày phải <= đến ngày." : aReturn = False
                End If
                If DateDiff(DateInterval.Day, cldDocumentDate.Value, CDate(.Item("Date1", R).Value)) < 0 Then
                    .Item("Date1", R).ErrorText = "Lịch SX phải sau ngày Ngày lập LSX"
                    AP_Err.SetError(cldDocumentDate, .Item("Date1", R).ErrorText)
                    aReturn = False
                End If
            Next
        End With
        Return aReturn
    End Function
#End Region

#Region "Quantities"
    ''' <summary>
    ''' dgvF and dgvS both pass FItemID as the item column to the shared QtyCalc. LoadSO calls these
    ''' wrappers with "InvQty" on every row after a merge.
    ''' </summary>
    Private Sub QtyCalcF(ByVal _ColName As String, ByVal _iRow As Integer)
        QtyCalc(dgvF, "FItemID", _ColName, _iRow)
    End Sub

    Private Sub QtyCalcS(ByVal _ColName As String, ByVal _iRow As Integer)
        QtyCalc(dgvS, "FItemID", _ColName, _iRow)
    End Sub

    Private Sub QtyCalcM(ByVal _ColName As String, ByVal _iRow As Integer)
        QtyCalc(dgvM, "MItemID", _ColName, _iRow)
    End Sub
#End Region

#Region "Save"
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        RowID = JS_NewID()
        If Not BefSave() Then Exit Sub
        If Not SaveF() Then Exit Sub
        If IsOverPP() Then Exit Sub
        If Not SaveM() Then Exit Sub
        If Not SaveJ() Then Exit Sub
        If Not AutoID() Then Exit Sub
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If
        ' Status is captured before Save, LoadDetail and LockEdit run, because LockEdit resets the
        ' action bar status. The audit entry reads "Add" when the captured status was 2 and "Edit"
        ' otherwise.
        Dim _Status As Byte = Status
        If Not Save() Then Exit Sub
        LoadDetail(lblMRowID.Text) : LockEdit()
        JS_sAuditLog(MenuID, IIf(_Status = 2, "Add", "Edit"), txtDocumentID.Text, 0D)
        If _Trans.IsMsg Then ButtonStatus("MSG")
    End Sub

    ''' <summary>
    ''' The header is written by one stored procedure inside a transaction, and bds.EndEdit runs
    ''' only after the commit. On any exception a rollback is attempted, its own error is swallowed,
    ''' and the message is shown. That inner Try also covers an open failure where tran is still
    ''' Nothing. Finally closes and disposes the connection and command on every path.
    ''' </summary>
    Private Function Save() As Boolean
        Dim bOK As Boolean = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN())
        Dim tran As SqlTransaction = Nothing
        Try
            cnn.Open()
            tran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn : .CommandTimeout = 0 : .Transaction = tran
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_spProductionOrder_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@Remarks", txtRemarks.Text)
                .Parameters.AddWithValue("@ObjectID", cmbObjectID.Text)
                .Parameters.AddWithValue("@ExecutorID", cmbExecutorID.Text)
                .Parameters.AddWithValue("@FactoryID", cmbFactoryID.Text)
                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@DevAddress", "")
                .Parameters.AddWithValue("@DevReceiver", "")
                .Parameters.AddWithValue("@DevShipper", "")
                .Parameters.AddWithValue("@DevPayment", "")
                .Parameters.AddWithValue("@IsAllowLessZero", chkIsAllowLessZero.Checked)
                .Parameters.AddWithValue("@iApp", nudiApp.Value)
                ' @iStatus takes the first column of the selected status row, and @AutomaticText
                ' sends an empty string when txtDocumentID.Tag is null.
                .Parameters.AddWithValue("@iStatus", cmbiStatus.ColValue(0))
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            tran.Commit()
            bds.EndEdit()
            bOK = True
        Catch ex As Exception
            Try : tran.Rollback() : Catch ex2 As Exception : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
        Return bOK
    End Function

    ''' <summary>
    ''' Pending cell edits in all four grids are committed, so a value still being typed reaches its
    ''' table before staging.
    ''' </summary>
    Private Sub CommitGrids()
        dgvF.CommitEdit(DataGridViewDataErrorContexts.Commit) : dgvS.CommitEdit(DataGridViewDataErrorContexts.Commit)
        dgvM.CommitEdit(DataGridViewDataErrorContexts.Commit) : dgvJ.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    ''' <summary>
    ''' Only the listed columns are sent to the staging procedure under the session RowID. A new
    ''' detail column must be added here to be saved.
    ''' </summary>
    Private Function SaveF() As Boolean
        CommitGrids()
        Return SaveTmp(_dtF, "PM_spProductionOrderFTmp_Save", New String() {"SOMRowID", "SODRowID", "PPMRowID", "PPPRowID", "MQMRowID", "MQDRowID", _
            "FItemID", "FColorID", "FItemSize", "StoreID", "Date1", "Date2", "Factor", "ScrapPer", "InvQty", "VolQty", "IsScrap", "IsWrap", "Remarks"}, RowID)
    End Function

    Private Function SaveM() As Boolean
        CommitGrids()
        Return SaveTmp(_dtM, "PM_spProductionOrderMTmp_Save", New String() {"SOMRowID", "PPMRowID", "PMFRowID", _
            "MItemID", "MColorID", "MItemSize", "StoreID", "Date1", "Date2", "Factor", "LossPer", "InvQty", "VolQty", "IsWrap", "Remarks"}, RowID)
    End Function

    Private Function SaveJ() As Boolean
        CommitGrids()
        Return SaveTmp(_dtJ, "PM_spProductionOrderJTmp_Save", New String() {"StageID", "Date1", "Date2", "InvQty", "InvUnit", "Amount", "Remarks"}, RowID)
    End Function

    ''' <summary>
    ''' Undo rejects list changes, resets the action bar status, and reloads the detail grids of the
    ''' current order.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _dtList.RejectChanges() : LockEdit() : LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Setup and transaction settings are re-read on every status change, so later period filters
    ''' and automatic numbering see current values. dgvList is enabled exactly when CloseButton is
    ''' true, and the source buttons are enabled exactly when it is false.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        _AP = New JS_APSetup()
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        If Status > 1 Then sptList.SelectedTabIndex = 1
        dgvList.Enabled = CloseButton
        dgvF.AllowUserToAddRows = False
        For Each _Button As DevComponents.DotNetBar.ButtonItem In New DevComponents.DotNetBar.ButtonItem() _
                {btnCalcM, btnCalcJ, btnPP, btnPPID, btnMQID, btnSOID, btnSMP, btnCFI, btnScrap, mnuDelZero}
            _Button.Enabled = Not CloseButton
        Next
        btnBOM.Enabled = Not CloseButton AndAlso _PM.IsAllowPMChangeM
        btnAlloF.Enabled = Status <> 0
        btnAlloM.Enabled = Status <> 0
        ' btnText needs status 1 plus CanEdit. btnID is available in status 1 with CanEdit or in
        ' status 2. Grid bars work only while adding or editing.
        btnText.Enabled = IIf(Status = 1, CanEdit, False)
        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))
        JS_GridBarF.Enabled = Status > 1
        JS_GridBarS.Enabled = Status > 1
        JS_GridBarM.Enabled = Status > 1
        JS_GridBarJ.Enabled = Status > 1
        ' The document number is locked under automatic numbering or in status 3, and nothing in
        ' this method re-enables it.
        If _Trans.IsAuto OrElse Status = 3 Then txtDocumentID.Enabled = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        PrintEntry(Me, lblMRowID.Text)
    End Sub
#End Region

#Region "Document number"
    ''' <summary>
    ''' In status 1 the existing number is changed through ChangeID; in any other status a new
    ''' automatic number is generated.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnID.Click
        If Status = 1 Then ChangeID(Me, lblMRowID.Text, txtDocumentID) Else AutoID()
    End Sub

    ''' <summary>
    ''' The number is derived from branch, object and document date, so these must be set before
    ''' calling. Saving calls this after staging and then checks the result for duplicates.
    ''' </summary>
    Private Function AutoID() As Boolean
        Return PM_Entry.AutoID(Me, _Trans, txtDocumentID, cmbBranchID.Text, cmbObjectID.Text, cldDocumentDate.Value)
    End Function
#End Region

End Class
