Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
''' <summary>
''' Kiểm kê/điều chỉnh (IST): a stock count of one store. Each line holds the book balance read on
''' the count date and the counted quantity; the documents are later picked by IV_frmTransferItemIST
''' to book their differences.
''' </summary>
Public Class IV_frmStockTaking
    ''' <summary>
    ''' This setup supplies OpenListID and PeriodID, which choose the list's default condition in
    ''' Grid.
    ''' </summary>
    Private _AP As New JS_APSetup
    ''' <summary>
    ''' The stamp is rebuilt in Me_Load with TransID. LoadDetail reads it and BefSave compares
    ''' against it.
    ''' </summary>
    Private _Stamp As New JS_Stamp(MenuID)
    ''' <summary>
    ''' _dt holds the document list behind bds.
    ''' </summary>
    Private _dt As New DataTable
    ''' <summary>
    ''' _dtD holds the lines of the document currently shown in dgvDetail.
    ''' </summary>
    Private _dtD As New DataTable
    ''' <summary>
    ''' Moving bds changes the bound lblMRowID. Its TextChanged handler then loads the new
    ''' document's lines.
    ''' </summary>
    Private WithEvents bds As New BindingSource

#Region "Create form"
    Private Sub Grid()
        Dim _Col As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            ' OpenListID picks the default list: 01 shows today's documents, 02 the current
            ' period, and any other value uses an empty DocumentID condition.
            Select Case _AP.OpenListID
                Case "01" : .SQLNoRow = "(V.DocumentDate=" & JS_fCDate(Today) & ")"
                ' Quotes in the period are doubled so the value stays one SQL literal.
                Case "02" : .SQLNoRow = "(V.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
                Case Else : .SQLNoRow = "(V.DocumentID='')"
            End Select
            ' Users whose iPri is above 1 see only the documents they created.
            If iPri > 1 Then .SQLException = "(V.CreatorID='" & Replace(JS_UserID, "'", "''") & "')"
        End With
    End Sub

    Private Sub GridDetail()
        Dim _Col As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
        ' The item lookup also feeds ItemName and InvUMID in dgvDetail_CellValueChanged through
        ' ColValue.
        DataLoad.JS_sItemList(CType(dgvDetail.Columns("ItemID"), JS_GridColComboEx), 4)
        ComboCF.JS_sCFColorList(CType(dgvDetail.Columns("ColorID"), JS_GridColComboEx), "", True)
    End Sub

    ''' <summary>
    ''' Header controls follow the current row of bds, so navigating the list refills them.
    ''' </summary>
    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        lblStampID.DataBindings.Add(New Binding("Text", bds, "StampID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbStoreID.DataBindings.Add(New Binding("Text", bds, "StoreID", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
    End Sub

    Private Sub LockEdit()
        ' The action bar goes to status 1 when the list has rows and to 0 when it is empty.
        If bds.Count > 0 Then JS_ActionBar1.Status = 1 Else JS_ActionBar1.Status = 0
    End Sub
#End Region

#Region "Load"
    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' This replaces the stamp created from MenuID with one keyed on TransID.
        _Stamp = New JS_Stamp(TransID)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboCF.JS_sCFStoreList(cmbStoreID, "", True, True, True)
        Grid()
        GridDetail()
        dgvList.Find()
        Bind()
    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' While adding or editing, choosing the list tab snaps back to the detail tab. Opening the
        ' detail tab while viewing reloads the current document's lines and stamp.
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        If SuperTabControl1.SelectedTabIndex = 1 AndAlso Status <= 1 Then LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lblMRowID.TextChanged
        ' Lines reload only while viewing with the detail tab shown. AddClick sets Status 2 before
        ' changing lblMRowID, so that change is ignored here and AddClick loads the lines itself.
        If Status > 1 OrElse SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.FindClick
        ' Clearing the label first ensures the first row's MRowID counts as a change, even if it
        ' equals the old value.
        lblMRowID.Text = ""
        Dim _Session As New JS_Session
        With _Session
            .CFID = "BranchID" : .SessionID = RowID : .CodeID = "%" : .iAllow = 1
            If Not .Save12() Then Exit Sub
        End With
        ' The same RowID is used as the session for the branch filter just saved.
        _dt = JS_fReturnDataTable("IV_spStockTaking_Find", {"@SessionID", "@Where", "@OutputName"}, {RowID, dgvList.SQLWhere, JS_OutputName}, True)
        bds.DataSource = _dt
        ' bds feeds both the list grid and the action bar's navigation.
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    Private Sub LoadDetail(ByVal _MRowID As String)
        ' The lines and the stamp are read together. lblStampID then holds the value BefSave later
        ' compares with.
        _dtD = JS_fReturnDataTable("IV_spStockTakingDetail_Load", {"@MRowID"}, {_MRowID}, True)
        dgvDetail.DataSource = _dtD
        _Stamp.MRowID = _MRowID
        lblStampID.Text = _Stamp.StampGet()
    End Sub
#End Region

#Region "ActionBar"
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.AddClick
        _dt.Rows.Add()
        ' JS_fViewIndex finds the new row's position in the view, which can differ from its table
        ' index when the list is sorted.
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        ' Status 2 is set before lblMRowID changes, so the TextChanged handler does not reload
        ' over the new document.
        JS_ActionBar1.Status = 2
        lblMRowID.Text = JS_NewID()
        cldDocumentDate.Value = Today
        cmbBranchID.Text = JS_BranchID
        txtDocumentID.Focus()
        ' This loads the lines for the new id, replacing the previous document's lines in the
        ' grid.
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.EditClick
        ' The tab switch happens while Status is still 1, then the lines and stamp are read again.
        ' BefSave therefore compares against the stamp as it was when editing began.
        SuperTabControl1.SelectedTabIndex = 1
        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.DeleteClick
        ' DocumentID is taken before the row is removed, for the audit log.
        Dim _DocID As String = txtDocumentID.Text
        ' The database delete comes first. The list row is removed only if it succeeds.
        If Not Data.JS_fExecuteNonQuery("IV_spStockTaking_Del", {"@MRowID"}, {lblMRowID.Text}, True) Then Exit Sub
        bds.RemoveCurrent()
        ' AcceptChanges drops the deleted row for good, so a later Undo's RejectChanges cannot
        ' bring it back.
        _dt.AcceptChanges()
        LockEdit()
        JS_sAuditLog(MenuID, "Delete", _DocID, 0)
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.UndoClick
        ' RejectChanges removes an unsaved added row and restores edited header values. The lines
        ' are then reread from the database.
        _dt.RejectChanges()
        LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Adding or editing forces the detail tab. Rows are added by the grid handlers, not the
        ' new-row line. The balance button works only while editing, and DocumentID is editable
        ' only when adding.
        If Status > 1 Then SuperTabControl1.SelectedTabIndex = 1
        dgvList.Enabled = CloseButton
        dgvDetail.AllowUserToAddRows = False
        btnBal.Enabled = Status > 1
        txtDocumentID.Enabled = Status = 2
    End Sub

    Private Function BefSave() As Boolean
        AP_Err.Clear()
        ' All three checks run before being combined, so every empty required field is marked, not
        ' only the first one.
        Dim b1 As Boolean = JS_fErrorPro(txtDocumentID, Status, "")
        Dim b2 As Boolean = JS_fErrorPro(cmbBranchID, Status, "")
        Dim b3 As Boolean = JS_fErrorPro(cmbStoreID, Status, "")
        If b1 OrElse b2 OrElse b3 Then Return False
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then Return False
        ' A DocumentID already used by another document of this TransID is refused.
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            Return False
        End If
        ' When editing, the stamp is read again. If it differs from the one loaded at edit start,
        ' the document was saved elsewhere meanwhile, and saving is refused.
        If Status = 3 Then
            _Stamp.MRowID = lblMRowID.Text
            If String.Compare(_Stamp.StampGet(), lblStampID.Text) <> 0 Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If
        Return ControlRequire()
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.SaveClick
        ' A new RowID keys the staged lines of this save and is passed to IV_spStockTaking_Save.
        RowID = JS_NewID()
        If Not BefSave() Then Exit Sub
        ' Status is kept because LockEdit resets the action bar after the save, and the audit log
        ' needs to know Add or Edit.
        Dim _Status As Byte = Status
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Dim tran As SqlTransaction = Nothing
        Try
            cnn.Open()
            ' All staged lines and the header are written in one transaction, so a failure in any
            ' call rolls back all of them.
            tran = cnn.BeginTransaction("A")
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Dim _iRow As Integer = 0
            For Each dr As DataRow In _dtD.Rows
                If dr.RowState = DataRowState.Deleted OrElse JS_fIsNull(dr("ItemID"), "").Equals("") Then Continue For
                ' _iRow numbers only the saved lines, in grid order. For example, lines A, blank,
                ' B are sent as 1 and 2.
                _iRow += 1
                Using cmd As New SqlCommand("IV_spStockTakingDetailTmp_Save", cnn, tran)
                    cmd.CommandType = CommandType.StoredProcedure
                    ' An existing line sends its RowID, and a new line sends an empty string.
                    cmd.Parameters.AddWithValue("@SRowID", JS_fIsNull(dr("RowID"), ""))
                    cmd.Parameters.AddWithValue("@ItemID", dr("ItemID"))
                    cmd.Parameters.AddWithValue("@ColorID", JS_fIsNull(dr("ColorID"), ""))
                    cmd.Parameters.AddWithValue("@ItemSize", JS_fIsNull(dr("ItemSize"), 0))
                    cmd.Parameters.AddWithValue("@LocationID", JS_fIsNull(dr("LocationID"), ""))
                    cmd.Parameters.AddWithValue("@InvQtyBal", JS_fIsNull(dr("InvQtyBal"), 0))
                    cmd.Parameters.AddWithValue("@InvQty", JS_fIsNull(dr("InvQty"), 0))
                    cmd.Parameters.AddWithValue("@Remarks", JS_fIsNull(dr("Remarks"), ""))
                    cmd.Parameters.AddWithValue("@iRow", _iRow)
                    cmd.Parameters.AddWithValue("@SessionID", RowID)
                    cmd.ExecuteNonQuery()
                End Using
            Next
            Using cmd As New SqlCommand("IV_spStockTaking_Save", cnn, tran)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                cmd.Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                cmd.Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                cmd.Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                cmd.Parameters.AddWithValue("@StoreID", cmbStoreID.Text)
                cmd.Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                cmd.Parameters.AddWithValue("@TransID", TransID)
                cmd.Parameters.AddWithValue("@CreatorID", JS_UserID)
                ' @iSave receives the status: 2 for add, 3 for edit.
                cmd.Parameters.AddWithValue("@iSave", Status)
                cmd.Parameters.AddWithValue("@SessionID", RowID)
                cmd.ExecuteNonQuery()
            End Using
            tran.Commit()
            ' EndEdit commits the bound header values into the list row once the database has
            ' them.
            bds.EndEdit()
        Catch ex As Exception
            ' Rollback has its own Try, because tran is Nothing if opening or BeginTransaction
            ' failed.
            Try : tran.Rollback() : Catch : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Exit Sub
        Finally
            cnn.Close()
        End Try
        ' After a save, the lines and the stamp are reread, so the next edit compares against the
        ' new stamp.
        LoadDetail(lblMRowID.Text)
        LockEdit()
        JS_sAuditLog(MenuID, IIf(_Status = 2, "Add", "Edit"), txtDocumentID.Text, 0)
    End Sub

    ''' <summary>
    ''' The count prints its lines on the layout of its menu (IST).
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ModuleID = "IV" : .ReportID = TransID : .MenuID = TransID
            .EntryID = lblMRowID.Text : .CanPrt = CanPrt
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_IV_tmpStockTakingDoc]"
        End With
        ' The procedure first fills z<OutputName>_IV_tmpStockTakingDoc for this document. The
        ' report opens only if that succeeds, reading the same table.
        If Data.JS_fExecuteNonQuery("IV_spStockTaking_Prt", {"@MRowID", "@OutputName"}, {lblMRowID.Text, JS_OutputName}, True) Then FR.MenuFR.JS_MenuFR(_FR)
    End Sub
#End Region

#Region "Chi tiết"
    ''' <summary>
    ''' Fills the lines with the book balance of every item in the store on the count date; the
    ''' counted quantity starts equal to it.
    ''' </summary>
    Private Sub btnBal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBal.Click
        ' Or, not OrElse, runs both checks so both empty fields get marked.
        If JS_fErrorPro(cmbBranchID, Status, "") Or JS_fErrorPro(cmbStoreID, Status, "") Then Exit Sub
        ' The whole line table is replaced, discarding lines already typed. The balance is taken
        ' on the document date.
        _dtD = JS_fReturnDataTable("IV_spStockTakingDetail_Bal", {"@BranchID", "@StoreID", "@DateBal"}, {cmbBranchID.Text, cmbStoreID.Text, cldDocumentDate.Value}, True)
        dgvDetail.DataSource = _dtD
    End Sub

    ''' <summary>
    ''' Rows are added as on the other document screens: the first when the empty grid is entered, the next once the last
    ''' row has its item.
    ''' </summary>
    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles dgvDetail.Enter, dgvDetail.Click
        ' While adding or editing, entering or clicking an empty grid creates its first row.
        If Status > 1 AndAlso dgvDetail.RowCount = 0 Then JS_sDataAddRow(_dtD)
    End Sub

    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        ' Only the last row can add another. For example, in a grid of 3 rows, validating row
        ' index 2 with an item filled adds a fourth row.
        If Status <= 1 OrElse e.RowIndex < dgvDetail.RowCount - 1 Then Exit Sub
        If Not JS_fIsNull(dgvDetail.Item("ItemID", e.RowIndex).Value, "").Equals("") Then JS_sDataAddRow(_dtD)
    End Sub

    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        ' Header cells and view mode are ignored.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse Status <= 1 Then Exit Sub
        With dgvDetail
            Select Case .Columns(e.ColumnIndex).Name
                Case "ItemID"
                    Dim _cbo As JS_GridColComboEx = .Columns(e.ColumnIndex)
                    ' A typed value that matches no item copies nothing.
                    If _cbo.SelectedIndex < 0 Then Exit Sub
                    .Item("ItemName", e.RowIndex).Value = _cbo.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = _cbo.ColValue("InvUMID")
                Case "InvQty", "InvQtyBal"
                    ' The difference is counted minus book, with empty cells as 0. For example, 8
                    ' counted against 10 on the books gives −2.
                    .Item("InvQtyDiff", e.RowIndex).Value = JS_fIsNull(.Item("InvQty", e.RowIndex).Value, 0) - JS_fIsNull(.Item("InvQtyBal", e.RowIndex).Value, 0)
            End Select
        End With
    End Sub
#End Region
End Class
