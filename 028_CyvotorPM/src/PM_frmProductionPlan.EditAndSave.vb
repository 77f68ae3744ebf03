' Deletes, edits, validates and saves a production plan document that has a header and three
' detail grids (dgvF, dgvP, dgvM, backed by _dtF, _dtP and _dtM). A save runs in a fixed order: it
' takes a new RowID, validates the header and grids, runs SaveF, then IsOverSO, then SaveP and
' SaveM, then assigns the document number and checks it for duplicates, and finally writes the
' header in a transaction. Status is shared state: 3 is set on edit and turns on the concurrency
' stamp check, and the audit log records 2 as "Add". The list binding source bds, _dtList and
' lblMRowID identify the current document for delete, edit, undo and reload.
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Funs
Imports DevComponents.DotNetBar

Partial Public Class PM_frmProductionPlan
    Inherits Cyvotor.Libs.JS_Form


#Region "Members"

#End Region


#Region "Delete"

    ''' <summary>
    ''' Runs the delete procedure for the document in lblMRowID. The list row is removed only if the
    ''' procedure reports success, so a failed call leaves the list unchanged.
    ''' </summary>
    Private Function Del() As Boolean
        Dim oReturn As Boolean = False
        Dim StoreProduce, sPrefix As String
        StoreProduce = "PM_spProductionPlan_Del"
        sPrefix = "@MRowID"

        Dim oPara() As SqlClient.SqlParameter = New SqlClient.SqlParameter(0) {}
        oPara(0) = New SqlClient.SqlParameter
        oPara(0).ParameterName = sPrefix
        oPara(0).Value = lblMRowID.Text
        ' The position is read before the call because RemoveAt needs the index of the row being
        ' deleted.
        Dim Pos As Integer = bds.Position
        If JS_fExecuteNonQuery(StoreProduce, oPara, True) = True Then
            oReturn = True
            bds.RemoveAt(Pos)
            ' Commits the removal in _dtList so that the deleted row is not left as a pending
            ' change that a later RejectChanges, such as the one in Undo, could restore.
            _dtList.AcceptChanges()
            ' Repositioning examples: with 5 rows and the last one (Pos 4) deleted, Count becomes
            ' 4, which equals Pos, so the position moves to 3. Deleting Pos 2 keeps position 2,
            ' which is now the next row. Deleting the only row gives Pos 0 = Count 0, so the
            ' position is set to -1. Pos 0 with rows remaining takes neither branch.
            If Pos = bds.Count Then
                bds.Position = Pos - 1
            ElseIf Pos > 0 Then
                bds.Position = Pos
            End If
        End If
        Return oReturn
    End Function
#End Region


#Region "Edit"

    ''' <summary>
    ''' The tab switch and LockEntry run before the EditEnable check, so they happen even when
    ''' editing is refused. Status 3 then marks edit mode for BefSave and the audit log.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        tabList.SelectedTabIndex = 1
        LockEntry()
        If JS_ActionBar1.EditEnable = False Then Exit Sub
        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)
        ' The approval combo gets 1 when _Trans.IsApp is True and 2 otherwise.
        cmbiApp.SelectedValue = IIf(_Trans.IsApp = True, 1, 2)
        ' When AP_DateLocked.Check returns True, the document date stays editable and takes focus.
        ' Otherwise the date is disabled and focus goes to the branch combo.
        If Cyvotor.Libs.Common.AP_DateLocked.Check(cldDocumentDate.Value) = True Then
            cldDocumentDate.Focus()
        Else
            cldDocumentDate.Enabled = False
            cmbBranchID.Focus()
        End If

        LockEditing()
    End Sub

#End Region


    ''' <summary>
    ''' Checks the header before any grid is checked. It stops at the first failing group: the
    ''' required fields, then the date check, then ControlRequire.
    ''' </summary>
    Private Function BefDetail() As Boolean
        AP_Err.Clear()
        Dim bError As Boolean = JS_fErrorPro(txtMemoVN, Status, "")
        ' Or is used here, not OrElse, so every JS_fErrorPro call runs and each failing control
        ' gets its own error mark, not just the first one.
        bError = bError Or JS_fErrorPro(cmbProfileID, Status, "")
        bError = bError Or JS_fErrorPro(cmbBranchID, Status, "")

        If bError = True Then
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If


        If Not JS_fDateVerified(cldDocumentDate, TransID) Then
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If

        If ControlRequire() = False Then
            Return False
        End If

        Return True

    End Function

#Region "Save"

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        RowID = JS_NewID()
        If BefSave() = False Then Exit Sub
        If SaveF() = False Then Exit Sub

        If IsOverSO() = True Then Return

        If SaveP() = False Then Exit Sub
        If SaveM() = False Then Exit Sub


        ' The number is assigned before the duplicate check, so the check tests the number that
        ' will actually be saved.
        If AutoID() = False Then Exit Sub
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) = True Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If

        ' Status is captured before Save, LoadDetail and LockEdit run, so the audit action
        ' reflects the mode the save started in even if those calls change Status.
        Dim oStatus As Byte = Status


        If Save() = True Then
            LoadDetail(lblMRowID.Text)
            LockEdit()
            JS_sAuditLog(MenuID, IIf(oStatus = 2, "Add", "Edit"), txtDocumentID.Text, 0)
            If _Trans.IsMsg = True Then ButtonStatus("MSG")
        End If

    End Sub

    Private Function BefSave() As Boolean
        If BefDetail() = False Then Return False

        ' Marks all current rows in the three detail tables as unchanged before they are
        ' validated.
        _dtF.AcceptChanges()
        _dtP.AcceptChanges()
        _dtM.AcceptChanges()

        ' Each grid must have at least one row. Tabs 0, 1 and 2 hold the F, P and M grids, the
        ' same indices the RequiredCell functions select.
        If dgvF.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            tabDetail.SelectedTabIndex = 0
            Return False
        End If

        If dgvP.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            tabDetail.SelectedTabIndex = 1
            Return False
        End If

        If dgvM.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            tabDetail.SelectedTabIndex = 2
            Return False
        End If


        ' A pending change to the F data means the P and M quantities must be recalculated first,
        ' so the save is refused and tab 1 is shown. A P change in the same way blocks the save
        ' until M is recalculated.
        If _IsFChange = True Then
            JS_sErrShow("Dữ liệu phần sản phẩm yêu cầu đã thay đổi. Bạn cần tính toán lại số lượng sản phẩm cần sản xuất và lượng NVL cần sử dụng cho toàn bộ kế hoạch sản xuất.", "Thông báo lỗi ...")
            tabDetail.SelectedTabIndex = 1
            Return False
        End If

        If _IsPChange = True Then
            JS_sErrShow("Dữ liệu phần kế hoạch sản xuất yêu cầu đã thay đổi. Bạn cần tính toán lại số lượng NVL cần sử dụng cho toàn bộ kế hoạch sản xuất.", "Thông báo lỗi ...")
            tabDetail.SelectedTabIndex = 2
            Return False
        End If


        If IsNoneBOM() = True Then
            tabDetail.SelectedTabIndex = 0
            JS_sShowAlert("1 Số sản phẩm chưa có định mức. Vui lòng kiểm tra lại", "Thông báo")
            Return False
        End If

        If RequiredCellF() = False Then
            Return False
        End If

        If RequiredCellP() = False Then
            Return False
        End If

        If RequiredCellM() = False Then
            Return False
        End If


        ' In edit mode the stamp is read again from the database and compared with lblStampID. Any
        ' difference means someone else saved the document meanwhile, and the save is refused.
        If Me.Status = 3 Then
            _Stamp.MRowID = lblMRowID.Text
            Dim oStamp As String = _Stamp.StampGet()
            If String.Compare(oStamp, lblStampID.Text) <> 0 Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." + vbCrLf + "Để bảo toàn dữ liệu, hệ thống không thể lưu được." + vbCrLf + "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Validates every row and keeps going after a failure, so every bad cell gets its ErrorText.
    ''' Quantities are also silently recalculated where needed, which does not by itself fail
    ''' validation.
    ''' </summary>
    Private Function RequiredCellF() As Boolean
        Dim b As Boolean = True


        With dgvF
            .ErrorClear()
            Dim i As Integer = 0
            For i = 0 To .RowCount - 1

                ' An empty item is ignored only on the last row, treating it as the grid's blank
                ' entry row. An empty item on any other row is an error.
                If JS_fIsNull(.Item("FItemID", i).Value, "").Equals("") = True AndAlso (i = .RowCount - 1) Then Continue For

                If JS_fIsNull(.Item("FItemID", i).Value, "").Equals("") = True Then
                    .Item("FItemID", i).ErrorText = "Ô này bắt buộc nhập."
                    b = False
                End If

                If .Item("Factor", i).Value <= 0 Then
                    .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                    b = False
                End If

                ' A factor of exactly 1 passes only when IsSameUMF is True for the row. If it
                ' fails, the hidden Factor column is made visible so the flagged cell can be seen.
                If .Item("Factor", i).Value = 1 AndAlso IsSameUMF(i) = False Then
                    .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns.Item("Factor").Visible = True
                    b = False
                End If

                'Kiểm tra đã nhập màu
                If JS_fC01(.Item("IsColor", i).Value) = 1 Then
                    If JS_fIsNull(.Item("FColorID", i).Value, "").Equals("") = True Then
                        .Item("FColorID", i).ErrorText = "Ô này bắt buộc nhập."
                        b = False
                    End If
                End If

                'Kiểm tra đã nhập kích thước
                If JS_fC01(.Item("IsSize", i).Value) = 1 Then
                    If .Item("FItemSize", i).Value = 0 Then
                        .Item("FItemSize", i).ErrorText = "Ô này bắt buộc nhập."
                        b = False
                    End If
                End If

                'Kt ngày
                If DateDiff(DateInterval.Day, CDate(.Item("Date1", i).Value), CDate(.Item("Date2", i).Value)) < 0 Then
                    .Item("Date1", i).ErrorText = "Từ ngày phải <= đến ngày."
                    b = False
                End If

                'Kt ngày với header
                If DateDiff(DateInterval.Day, cldDocumentDate.Value, CDate(.Item("Date1", i).Value)) < 0 Then
                    .Item("Date1", i).ErrorText = "Lịch SX phải sau Ngày lập kế hoạch"
                    AP_Err.SetError(cldDocumentDate, .Item("Date1", i).ErrorText)
                    b = False
                End If

                'Kiểm tra số lượng quy đổi đã nhập chưa
                If .Item("InvQty", i).Value = 0 Then
                    .Item("InvQty", i).ErrorText = "Ô này bắt buộc nhập, Nếu không có, hãy xóa dòng này đi."
                    .Columns.Item("InvQty").Visible = True
                    b = False
                End If

                'Hiện số VolQty 
                If .Item("VolQty", i).Value = 0 AndAlso .Item("InvQty", i).Value <> 0 Then
                    .Item("VolQty", i).ErrorText = "Ô này bắt buộc nhập, Nếu không có, hãy xóa dòng này đi."
                    .Columns.Item("VolQty").Visible = True
                    b = False
                End If

                ' When the units match but the quantities differ, QtyCalcF recalculates from
                ' InvQty instead of reporting an error.
                If .Item("InvQty", i).Value <> .Item("VolQty", i).Value AndAlso IsSameUMF(i) = True Then
                    QtyCalcF("InvQty", i)
                End If

                ' With a fixed factor, a gap of up to 1 is tolerated. For example, InvQty 10 ×
                ' Factor 2.5 = 25: a VolQty of 24 (gap 1) is kept, while 23 (gap 2) triggers a
                ' recalculation.
                If .Item("IsFixedFactor", i).Value AndAlso JS_fABS(.Item("InvQty", i).Value * .Item("Factor", i).Value - .Item("VolQty", i).Value) > 1 Then
                    QtyCalcF("InvQty", i)
                End If

            Next
        End With

        If b = False Then tabDetail.SelectedTabIndex = 0

        Return b

    End Function

    ''' <summary>
    ''' Applies the same checks as RequiredCellF to the P grid, except that there is no empty-item
    ''' skip and no zero InvQty or VolQty checks.
    ''' </summary>
    Private Function RequiredCellP() As Boolean
        Dim b As Boolean = True
        With dgvP
            .ErrorClear()
            Dim i As Integer = 0
            For i = 0 To .RowCount - 1

                If .Item("Factor", i).Value <= 0 Then
                    .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                    b = False
                End If

                If .Item("Factor", i).Value = 1 AndAlso IsSameUMP(i) = False Then
                    .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns.Item("Factor").Visible = True
                    b = False
                End If

                'Kiểm tra đã nhập màu
                If JS_fC01(.Item("IsColor", i).Value) = 1 Then
                    ' OrElse means the comparison with "" runs only when the value is not DBNull.
                    If .Item("FColorID", i).Value Is DBNull.Value OrElse .Item("FColorID", i).Value = "" Then
                        .Item("FColorID", i).ErrorText = "Ô này bắt buộc nhập."
                        b = False
                    End If
                End If

                'Kiểm tra đã nhập kích thước
                If JS_fC01(.Item("IsSize", i).Value) = 1 Then
                    If .Item("FItemSize", i).Value = 0 Then
                        .Item("FItemSize", i).ErrorText = "Ô này bắt buộc nhập."
                        b = False
                    End If
                End If

                'Kt ngày
                If DateDiff(DateInterval.Day, CDate(.Item("Date1", i).Value), CDate(.Item("Date2", i).Value)) < 0 Then
                    .Item("Date1", i).ErrorText = "Từ ngày phải <= đến ngày."
                    b = False
                End If

                'Kt ngày với header
                If DateDiff(DateInterval.Day, cldDocumentDate.Value, CDate(.Item("Date1", i).Value)) < 0 Then
                    .Item("Date1", i).ErrorText = "Lịch SX phải sau Ngày lập kế hoạch"
                    AP_Err.SetError(cldDocumentDate, .Item("Date1", i).ErrorText)
                    b = False
                End If

                ' Same recalculation rule as in the F grid, using IsSameUMP and QtyCalcP.
                If .Item("InvQty", i).Value <> .Item("VolQty", i).Value AndAlso IsSameUMP(i) = True Then QtyCalcP("InvQty", i)

                If .Item("IsFixedFactor", i).Value AndAlso JS_fABS(.Item("InvQty", i).Value * .Item("Factor", i).Value - .Item("VolQty", i).Value) > 1 Then
                    QtyCalcP("InvQty", i)
                End If

            Next
        End With

        If b = False Then tabDetail.SelectedTabIndex = 1

        Return b
    End Function

    ''' <summary>
    ''' The M grid gets the factor, color, size and quantity recalculation checks, but no date
    ''' checks, and its color and size columns are named MColorID and MItemSize.
    ''' </summary>
    Private Function RequiredCellM() As Boolean
        Dim b As Boolean = True

        With dgvM
            .ErrorClear()
            Dim i As Integer = 0
            For i = 0 To .RowCount - 1

                If .Item("Factor", i).Value <= 0 Then
                    .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                    b = False
                End If

                If .Item("Factor", i).Value = 1 AndAlso IsSameUMM(i) = False Then
                    .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns.Item("Factor").Visible = True
                    b = False
                End If

                'Kiểm tra đã nhập màu
                If JS_fC01(.Item("IsColor", i).Value) = 1 Then
                    If .Item("MColorID", i).Value Is DBNull.Value OrElse .Item("MColorID", i).Value = "" Then
                        .Item("MColorID", i).ErrorText = "Ô này bắt buộc nhập."
                        b = False
                    End If
                End If

                'Kiểm tra đã nhập kích thước
                If JS_fC01(.Item("IsSize", i).Value) = 1 Then
                    If .Item("MItemSize", i).Value = 0 Then
                        .Item("MItemSize", i).ErrorText = "Ô này bắt buộc nhập."
                        b = False
                    End If
                End If


                If .Item("InvQty", i).Value <> .Item("VolQty", i).Value AndAlso IsSameUMM(i) = True Then QtyCalcM("InvQty", i)

                If .Item("IsFixedFactor", i).Value AndAlso JS_fABS(.Item("InvQty", i).Value * .Item("Factor", i).Value - .Item("VolQty", i).Value) > 1 Then
                    QtyCalcM("InvQty", i)
                End If

            Next
        End With

        If b = False Then tabDetail.SelectedTabIndex = 2

        Return b
    End Function

    Private Function Save() As Boolean
        Dim oReturn As Boolean = False
        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(AP_Code.CNN())
        Dim oTrans As SqlClient.SqlTransaction = Nothing
        Try
            cnn.Open()
            oTrans = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                ' A CommandTimeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Transaction = oTrans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_spProductionPlan_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@ObjectID", cmbObjectID.Text)
                .Parameters.AddWithValue("@ExecutorID", cmbExecutorID.Text)
                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@iApp", cmbiApp.ColValue(0))
                .Parameters.AddWithValue("@iStatus", cmbiStatus.ColValue(0))
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            oTrans.Commit()
            ' Pending binding-source edits are ended only after a successful commit.
            bds.EndEdit()
            oReturn = True
        Catch ex As Exception
            ' Any error from Rollback, including oTrans still being Nothing when Open failed, is
            ' swallowed so that the original error message is the one shown.
            Try
                oTrans.Rollback()
            Catch ex2 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return oReturn
    End Function


    ''' <summary>
    ''' Discards the uncommitted changes in _dtList, returns the form to locked mode and reloads the
    ''' current document's details.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.UndoClick
        _dtList.RejectChanges()
        LockEdit()
        LoadDetail(lblMRowID.Text)

    End Sub

#End Region

End Class
