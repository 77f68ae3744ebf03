' Form logic for confirming stock documents: it lists confirmation records, edits one record's
' header and detail lines, then validates and saves them, and also deletes, undoes and prints. The
' list table _dt goes through bds to the list grid and the action bar, so both share one current
' position. The detail table _dtD is reloaded by LoadDetail for the ID in lblMRowID. RowID is the
' session key shared by Find, CheckItemBal, IsDiffIV, Save, Print and btnIVB. On save the order is
' BefSave, SaveDetail, IsDiffIV, a location check and Save, and any failing step stops the rest.
Partial Public Class IM_frmExportConfirm
    Inherits Libs.JS_Form

    Private Sub dgvList_FindClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        ' The grid's own filter text is passed straight to the stored procedure as its @Where
        ' parameter.
        Find(dgvList.SQLWhere)
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    Private Sub Find(ByVal _Where As String)
        ' The current-row label is cleared first; if Save12 returns False, the grid keeps its old
        ' data.
        lblMRowID.Text = ""
        Dim _Session As New Libs.JS_Session()
        With _Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If .Save12 = False Then Exit Sub
        End With

        ' Parameter names and values are paired by array index, so both arrays must stay the same
        ' length and in the same order.
        Dim p(2) As String
        p(0) = "@SessionID"
        p(1) = "@Where"
        p(2) = "@OutputName"
        Dim o(2) As Object
        o(0) = RowID
        o(1) = _Where
        o(2) = Libs.JS_OutputName

        ' The returned table replaces _dt and is rebound through bds, so the action bar and list
        ' grid move together.
        _dt = Libs.JS_fReturnDataTable("IV_spIEConfirm_Find", p, o, True)

        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds

        dgvList.DataSource = bds
        LockEdit()
    End Sub

    Private Sub LoadDetail(ByVal _MRowID As String)
        ' Detail rows are fetched for one master row ID and the form's _IsImport flag; the grid
        ' and grid bar share the same table.
        _dtD = Libs.JS_fReturnDataTable("IV_spIEConfirmDetail_Load", New String() {"@MRowID", "@IsImport"}, New Object() {_MRowID, _IsImport}, True)

        dgvDetail.DataSource = _dtD
        JS_GridBar1.Data = _dtD
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' The new row is appended to the table, but bds may be sorted or filtered, so its view
        ' index is looked up before moving the position.
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        ' Status 2 marks add mode; SaveClick later reads it to log Add rather than Edit.
        JS_ActionBar1.Status = 2
        ' The fresh ID becomes the key that LoadDetail, Del, CheckItemBal and Save all read from
        ' the label.
        lblMRowID.Text = Libs.JS_NewID
        cldDocumentDate.Value = Today()
        cmbBranchID.Text = Libs.JS_BranchID
        nudiStatus.Value = 0
        nudiData.Value = 1
        If txtDocumentID.Enabled = True Then
            txtDocumentID.Focus()
        Else
            Me.cldDocumentDate.Focus()
            Me.cldDocumentDate.SelectAll()
        End If
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The document ID is read before Del removes the row, because afterwards the bound
        ' controls show another record.
        Dim _ID As String = txtDocumentID.Text
        If Del() = True Then
            Libs.JS_sAuditLog(MenuID, "Delete", _ID, 0)
            LockEdit()
        End If
    End Sub

    Private Function Del() As Boolean
        Del = False
        Dim p(0) As String
        p(0) = "@MRowID"
        Dim o(0) As Object
        o(0) = lblMRowID.Text
        ' The position is saved before RemoveAt, so the cursor can be placed again after the count
        ' drops.
        Dim _CurrentPos As Integer = bds.Position

        If Libs.JS_fExecuteNonQuery("IV_spIEConfirm_Del", p, o, True) = True Then
            Del = True
            bds.RemoveAt(_CurrentPos)
            _dt.AcceptChanges()
            ' With 3 rows and position 2 deleted, Count becomes 2, which equals 2, so the position
            ' goes to 1. Deleting position 1 sets 1, the row that moved up. Deleting position 0
            ' changes nothing explicitly.
            If _CurrentPos = bds.Count Then bds.Position = _CurrentPos - 1 Else If _CurrentPos > 0 Then bds.Position = _CurrentPos
        End If
    End Function

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        SuperTabControl1.SelectedTabIndex = 1
        ' The tab switch happens even when editing is not allowed.
        If JS_ActionBar1.EditEnable = False Then Exit Sub
        JS_ActionBar1.Status = 3

        LoadDetail(lblMRowID.Text)
        ' When AP_DateLocked.Check returns True the date stays editable and gets focus; otherwise
        ' the date is disabled and focus moves to the branch.
        If Libs.AP_DateLocked.Check(cldDocumentDate.Value) = True Then
            cldDocumentDate.Focus()
        Else
            cldDocumentDate.Enabled = False
            cmbBranchID.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only clears AP_Err and always returns True.
    ''' </summary>
    Private Function BefDetail() As Boolean
        Libs.AP_Err.Clear()
        BefDetail = True

    End Function

    Private Function CheckItemBal() As Boolean
        ' A read-only detail grid skips the balance check and passes.
        If dgvDetail.ReadOnly = True Then Return True

        CheckItemBal = True

        If dgvDetail.RowCount <= 0 Then Return CheckItemBal

        Dim ItemBal As New ALL.AP_ItemDetailBal

        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                ' Null location, lot and serial values become empty strings before each row is
                ' added.
                ItemBal.RowAdd(.Item("ItemID", i).Value, .Item("ColorID", i).Value, .Item("ItemSize", i).Value, .Item("StoreID", i).Value, CStr(Libs.JS_fIsNull(.Item("LocationID", i).Value, "")),
                               CStr(Libs.JS_fIsNull(.Item("LotID", i).Value, "")), CStr(Libs.JS_fIsNull(.Item("ItemSeri", i).Value, "")), .Item("InvQty", i).Value, .Item("VolQty", i).Value)
            Next
        End With

        With ItemBal
            .SessionID = RowID
            .BranchID = cmbBranchID.Text
            .MRowID = lblMRowID.Text
            .iData = nudiData.Value

            ' The calls run in the order Del, Save, BalCheck; the result is False only when
            ' BalCheck returns False.
            .Del()
            .Save()

            If .BalCheck() = False Then CheckItemBal = False
        End With
    End Function

    Private Function BefSave() As Boolean
        ' Exit Function here returns the default False.
        If BefDetail() = False Then Exit Function
        If dgvDetail.RowCount <= 0 Then
            Libs.JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            Return False
        End If

        ' Pending detail edits are committed to _dtD before the cell checks and the balance rows
        ' read them.
        _dtD.AcceptChanges()

        If RequiredCell() = False Then Return False
        If CheckItemBal() = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Checks every row without stopping, sets error text on each failing cell and unhides its
    ''' column, so all problems show at once; returns False if any check failed.
    ''' </summary>
    Private Function RequiredCell() As Boolean
        RequiredCell = True
        Dim _Grid As Libs.JS_GridX = dgvDetail
        _Grid.ErrorClear()

        For R As Integer = 0 To _Grid.RowCount - 1
            ' Serial-tracked rows need a serial, a quantity of exactly 1, and a quantity equal to
            ' InvQtyIV. Both quantity checks write the same cell, so the later message wins when
            ' both fail.
            If Libs.JS_fC01(_Grid.Item("IsSeri", R).Value) = 1 Then
                If Libs.JS_fIsNull(_Grid.Item("ItemSeri", R).Value, "").Equals("") Then
                    _Grid.Item("ItemSeri", R).ErrorText = "Ô này bắt buộc nhập."
                    _Grid.Columns("ItemSeri").Visible = True
                    RequiredCell = False
                End If

                If _Grid.Item("InvQty", R).Value <> 1 Then
                    _Grid.Item("InvQty", R).ErrorText = "Sản phẩm quản lý theo số Seri/Imei thì Số lượng luôn bằng 1."
                    _Grid.Columns("InvQty").Visible = True
                    RequiredCell = False
                End If

                If _Grid.Item("InvQty", R).Value <> _Grid.Item("InvQtyIV", R).Value Then
                    _Grid.Item("InvQty", R).ErrorText = "Số lượng xác nhận phải = số lượng nhập xuất."
                    _Grid.Columns("InvQty").Visible = True
                    RequiredCell = False
                End If
            End If

            If Libs.JS_fC01(_Grid.Item("IsLot", R).Value) = 1 Then
                If Libs.JS_fIsNull(_Grid.Item("LotID", R).Value, "").Equals("") Then
                    _Grid.Item("LotID", R).ErrorText = "Ô này bắt buộc nhập."
                    _Grid.Columns("LotID").Visible = True
                    RequiredCell = False
                End If
            End If

            If Libs.JS_fC01(_Grid.Item("IsLocation", R).Value) = 1 Then
                If Libs.JS_fIsNull(_Grid.Item("LocationID", R).Value, "").Equals("") Then
                    _Grid.Item("LocationID", R).ErrorText = "Ô này bắt buộc nhập."
                    _Grid.Columns("LocationID").Visible = True
                    RequiredCell = False
                End If
            End If

            If Libs.JS_fC01(_Grid.Item("IsLocation", R).Value) = 1 Then
                If Libs.JS_fIsNull(_Grid.Item("LocationID", R).Value, "").Equals("") Then
                    _Grid.Item("LocationID", R).ErrorText = "Ô này bắt buộc nhập."
                    _Grid.Columns("LocationID").Visible = True
                    RequiredCell = False
                End If
            End If

            ' These recalculations do not change the result. With a fixed factor, InvQty 3, Factor
            ' 12 and VolQty 34 give |36-34| = 2 > 1, so QtyCalc runs; VolQty 35 gives 1 and is
            ' left alone.
            If _Grid.Item("InvQty", R).Value <> _Grid.Item("VolQty", R).Value AndAlso IsSameUM(R) = True Then QtyCalc("InvQty", R)

            If CBool(_Grid.Item("IsFixedFactor", R).Value) AndAlso Libs.JS_fABS((_Grid.Item("InvQty", R).Value * _Grid.Item("Factor", R).Value) - _Grid.Item("VolQty", R).Value) > 1 Then QtyCalc("InvQty", R)

        Next

    End Function


    ''' <summary>
    ''' Asks the diff procedure, with IsImport 0 and the current session, for lines that differ; any
    ''' returned row is listed with a message and blocks the save.
    ''' </summary>
    Private Function IsDiffIV() As Boolean
        IsDiffIV = False
        ' This local _dt shadows the form field, so the list table is not touched.
        Dim _dt As DataTable
        Dim p(2) As String
        p(0) = "@MRowID"
        p(1) = "@IsImport"
        p(2) = "@SessionID"

        Dim o(2) As Object
        o(0) = lblMRowID.Text
        o(1) = 0
        o(2) = RowID

        _dt = New DataTable
        _dt = Libs.JS_fReturnDataTable("IV_spIEConfirmDetail_Diff", p, o, True)

        If _dt.Rows.Count > 0 Then
            IsDiffIV = True
            Dim _msg As String = "Số lượng xác nhận phải bằng (=) số lượng phiếu xuất."
            Libs.JS_sErrorList(_dt, _msg)
        End If
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' A new session ID is made for each save, so every session-keyed step of this save uses
        ' one key.
        RowID = Libs.JS_NewID()
        If BefSave() = False Then Exit Sub
        If SaveDetail() = False Then Exit Sub
        If IsDiffIV() = True Then Exit Sub
        If Libs.JS_fCheckLocation(TransID, RowID) = False Then Exit Sub


        ' Status is captured before Save and LockEdit, so the audit entry records the mode at
        ' click time: 2 logs Add, anything else Edit.
        Dim s As Byte = Status
        If Save() = True Then
            LoadDetail(lblMRowID.Text)
            LockEdit()
            Libs.JS_sAuditLog(MenuID, IIf(s = 2, "Add", "Edit"), txtDocumentID.Text, 0)
        End If
    End Sub

    ''' <summary>
    ''' Saves the header with one stored-procedure call inside its own transaction on a new
    ''' connection. On success it commits and ends the binding edit. On any exception it rolls back,
    ''' shows the message and returns False.
    ''' </summary>
    Private Function Save() As Boolean
        Save = False
        Dim cnn As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN)
        Dim cmd As New SqlClient.SqlCommand()
        Dim trans As SqlClient.SqlTransaction = Nothing
        Try
            cnn.Open()
            trans = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                ' A CommandTimeout of 0 lets the call run without a time limit.
                .CommandTimeout = 0
                .Transaction = trans

                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_spIEConfirm_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@ConfirmDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@DevNumber", txtDevNumber.Text)
                .Parameters.AddWithValue("@DevName", txtDevName.Text)
                .Parameters.AddWithValue("@DevAddress", txtDevAddress.Text)
                .Parameters.AddWithValue("@DevShipper", txtDevShipper.Text)
                .Parameters.AddWithValue("@DevReceiver", txtDevReceiver.Text)
                .Parameters.AddWithValue("@DevDriver", txtDevDriver.Text)
                .Parameters.AddWithValue("@DevTruck", txtDevTruck.Text)
                .Parameters.AddWithValue("@DevMobile", txtDevMobile.Text)
                .Parameters.AddWithValue("@DevLicense", txtDevLicense.Text)
                .Parameters.AddWithValue("@IsFixedCost", chkIsFixedCost.Checked)
                .Parameters.AddWithValue("@MenuID", MenuID)
                .Parameters.AddWithValue("@CreatorID", Libs.JS_UserID)

                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With

            trans.Commit()
            bds.EndEdit()
            Return True
        Catch ex As Exception
            Try
                ' trans is still Nothing if Open or BeginTransaction failed; the inner Try
                ' swallows that error so the original message is shown.
                trans.Rollback()
            Catch ex1 As Exception
            End Try
            Libs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Discards uncommitted list-row changes, such as an added row, then relocks and reloads
        ' the detail.
        _dt.RejectChanges()
        LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Status above 1 means add or edit here (2 or 3), so the detail tab is shown and the grid
        ' bar enabled. btnAllo is disabled only in status 0.
        If Status > 1 Then SuperTabControl1.SelectedTabIndex = 1
        _AP = New Libs.JS_APSetup
        dgvList.Enabled = Me.CloseButton
        dgvDetail.AllowUserToAddRows = False
        dgvDetail.EnterMode = Libs.JS_Grid.EnterModeValue.MoveNext
        btnBC.Enabled = Not Me.CloseButton
        btnAllo.Enabled = IIf(Status = 0, False, True)
        If Status = 3 Then txtDocumentID.Enabled = False
        JS_GridBar1.Enabled = IIf(Status > 1, True, False)

    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub

    ''' <summary>
    ''' On the detail tab only the current record is printed. On the list tab each selected cell in
    ''' the DocumentID column adds that row's MRowID, and cells in other columns add nothing. The
    ''' list is saved under RowID, printed, then deleted.
    ''' </summary>
    Private Sub Print(ByVal _PrintID As String)
        Dim _DL As New ALL.AP_DocumentList
        _DL.SessionID = RowID

        If SuperTabControl1.SelectedTabIndex = 1 Then
            _DL.RowAdd(lblMRowID.Text)
        Else
            With dgvList
                For i As Integer = 0 To dgvList.SelectedCells.Count - 1
                    If .Columns(.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") = True Then _DL.RowAdd(.Item("MRowID", .SelectedCells(i).RowIndex).Value)
                Next
            End With
        End If

        _DL.Save()

        Dim _Run As New Libs.JS_MenuRun()
        With _Run
            .MenuID = _PrintID
            .SessionID = _DL.SessionID
            .CanPrt = CanPrt
            .EntryID = lblMRowID.Text
        End With
        CZ.MenuCZ.JS_PrintCZ(_Run)
        _DL.Del()
    End Sub

    ''' <summary>
    ''' Rows with a blank ItemID are skipped. Account, store and location are blank and quantities
    ''' are 0, so only item, color and size are sent before saving under RowID and printing.
    ''' </summary>
    Private Sub btnIVB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        If dgvDetail.RowCount <= 0 Then Exit Sub

        Dim _ItemList As New ALL.AP_ItemList
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                If Libs.JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") = True Then Continue For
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

            .Del()
            .Save()

            .Print()
        End With
    End Sub
End Class
