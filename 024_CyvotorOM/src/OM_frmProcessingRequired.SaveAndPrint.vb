' Validates, saves, renumbers, copies and prints a production-required document whose detail rows
' live in the dgvF grid and the _dtF table. A save runs in a fixed order. SaveClick makes a new
' RowID. SaveF stages every live detail row through a temporary-save procedure under that RowID.
' IsOverPP, AutoID and the duplicate-number check then run. Save finally sends the header with the
' same RowID as @SessionID inside a transaction. StatusChanged rebuilds the _AP and _Trans
' settings read by AutoID and SaveClick, and QtyCalcF keeps InvQty, VolQty and Factor consistent
' for a grid row.
Imports Cyvotor.Libs

Partial Public Class OM_frmProcessingRequired
    Inherits Cyvotor.Libs.JS_Form


#Region " KHAI BÁO GRID VÀ PHÂN QUYỀN DL "

#Region " HÀM KIỂM TRA DỮ LIỆU TRÊN GRID LƯU "
    ''' <summary>
    ''' Walks every row of dgvF, clears old errors, puts an ErrorText on each failing cell and
    ''' returns False if any row fails; it never stops at the first error, so all problems show at
    ''' once.
    ''' </summary>
    Private Function RequiredCellF() As Boolean
        Dim bOK As Boolean = True
        With dgvF
            Dim i As Integer
            .ErrorClear()
            For i = 0 To .RowCount - 1
                ' A last row with no FItemID is treated as the blank entry row and skipped; an
                ' empty FItemID on any other row is an error.
                If JS_fIsNull(.Item("FItemID", i).Value, "").Equals("") AndAlso i = .RowCount - 1 Then
                Else
                    If JS_fIsNull(.Item("FItemID", i).Value, "").Equals("") Then
                        .Item("FItemID", i).ErrorText = "Ô này bắt buộc nhập."
                        bOK = False
                    End If

                    If .Item("Factor", i).Value <= 0 Then
                        .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                        bOK = False
                    End If

                    ' A Factor of exactly 1 between different units is read as never entered, and
                    ' the column is made visible so the error can be seen.
                    If .Item("Factor", i).Value = 1 AndAlso IsSameUMF(i) = False Then
                        .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("Factor").Visible = True
                        bOK = False
                    End If

                    If JS_fC01(.Item("IsColor", i).Value) = 1 Then
                        If JS_fIsNull(.Item("FColorID", i).Value, "").Equals("") Then
                            .Item("FColorID", i).ErrorText = "Ô này bắt buộc nhập."
                            bOK = False
                        End If
                    End If
                    If JS_fC01(.Item("IsSize", i).Value) = 1 Then
                        If .Item("FItemSize", i).Value = 0 Then
                            .Item("FItemSize", i).ErrorText = "Ô này bắt buộc nhập."
                            bOK = False
                        End If
                    End If

                    ' Scrap rows (IsScrap = 1) may keep zero or negative quantities; the same
                    ' exemption applies to VolQty below.
                    If .Item("InvQty", i).Value <= 0 AndAlso JS_fC01(.Item("IsScrap", i).Value) = 0 Then
                        .Item("InvQty", i).ErrorText = "Ô này bắt buộc nhập."
                        bOK = False
                    End If

                    If .Item("VolQty", i).Value <= 0 AndAlso JS_fC01(.Item("IsScrap", i).Value) = 0 Then
                        .Item("VolQty", i).ErrorText = "Ô này bắt buộc nhập."
                        bOK = False

                    End If

                    ' DateDiff counts days from Date1 to Date2, so Date1 on the 10th and Date2 on
                    ' the 8th give -2 and flag the row.
                    If DateDiff(DateInterval.Day, CDate(.Item("Date1", i).Value), CDate(.Item("Date2", i).Value)) < 0 Then
                        .Item("Date1", i).ErrorText = "Từ ngày phải <= đến ngày."
                        bOK = False
                    End If
                    ' A schedule starting before the document date is marked both on the cell and
                    ' on the document date picker through AP_Err.
                    If DateDiff(DateInterval.Day, cldDocumentDate.Value, CDate(.Item("Date1", i).Value)) < 0 Then
                        .Item("Date1", i).ErrorText = "Lịch SX phải sau ngày Ngày lập LSX"
                        AP_Err.SetError(Me.cldDocumentDate, .Item("Date1", i).ErrorText)
                        bOK = False
                    End If
                    ' This does not fail validation: with the same unit on both sides, mismatched
                    ' quantities are quietly rebuilt from InvQty by QtyCalcF.
                    If .Item("InvQty", i).Value <> .Item("VolQty", i).Value AndAlso IsSameUMF(i) = True Then
                        QtyCalcF("InvQty", i)
                    End If
                End If
            Next i
        End With

        ' Switches to the first detail tab so the marked cells are in view.
        If Not bOK Then sptDetail.SelectedTabIndex = 0
        Return bOK
    End Function
#End Region

#Region " HÀM LƯU THÔNG TIN "
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' One new ID per save attempt links the temp rows from SaveF to the header save, which
        ' passes it as @SessionID.
        RowID = JS_NewID

        If Not BefSave() Then Exit Sub
        ' Detail rows must be staged before the checks below, which are given this same session
        ' ID.
        If Not SaveF(RowID) Then Exit Sub 'Kiem tra lai

        ' Returns True to stop the save.
        If IsOverPP(RowID) Then Exit Sub 'Kiem tra ton su dang tao moi
        If Not AutoID() Then Exit Sub 'Kiem tra cap ID
        ' Checks the number against TransID and the current MRowID; a clash marks the field and
        ' stops before anything is written.
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.") : txtDocumentID.Focus() : Exit Sub ' Kiam tra ID
        End If

        ' Status is captured before the reload and lock so the audit entry reads Add for status 2
        ' and Edit otherwise.
        Dim StatusOK As Byte = Status

        If Save() Then
            LoadDetail(lblMRowID.Text) 'Load lai du lieu khi luu
            LockEdit()
            JS_sAuditLog(MenuID, IIf(StatusOK = 2, "Add", "Edit"), txtDocumentID.Text)
            If _Trans.IsMsg Then ButtonStatus("MSG") 'Thong bao luu thanh cong
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Sends the header fields to PM_spProductionRequired_Save in one transaction and returns True
    ''' only after commit; any error rolls back and shows the message.
    ''' </summary>
    Private Function Save() As Boolean

        Dim bOK As Boolean = False
        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim tnX As SqlClient.SqlTransaction = Nothing
        Try
            cnn.Open()
            tnX = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Transaction = tnX
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_spProductionRequired_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@ObjectID", cmbObjectID.Text)
                .Parameters.AddWithValue("@ExecutorID", cmbExecutorID.Text)
                .Parameters.AddWithValue("@FactoryID", cmbFactoryID.Text)
                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@TransID", TransID)
                ' Negative balances are always disallowed from this form.
                .Parameters.AddWithValue("@IsAllowLessZero", 0)
                .Parameters.AddWithValue("@iApp", cmbiApp.ColValue(0))
                .Parameters.AddWithValue("@iStatus", cmbiStatus.ColValue(0))
                ' The Tag holds the automatic-number text set by AutoID; it is empty when numbers
                ' are typed by hand.
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                ' The current action status tells the procedure which kind of save this is.
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With


            tnX.Commit()

            ' Ends the edit on the binding source only after commit, so a failed save leaves it
            ' still in edit.
            bds.EndEdit()
            bOK = True
        Catch ex As Exception
            Try
                ' tnX is still Nothing if the connection or transaction failed to start; rollback
                ' errors are swallowed so the first error's message is the one shown.
                tnX.Rollback()
            Catch ex1 As Exception

            End Try
            JS_sErrShow(ex.Message)
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try

        Return bOK
    End Function
#Region " HÀM HỦY THÔNG TIN "
    ''' <summary>
    ''' Discards unsaved list changes, locks the form and reloads the detail from the saved record.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _dtList.RejectChanges()
        LockEdit()

        LoadDetail(lblMRowID.Text)
    End Sub
#End Region

#Region "HÀM SAO CHÉP CÁT SỐ LIỆU "
    ''' <summary>
    ''' Copy clones the current list row into a new row, switches to add status, resets date and
    ''' status and gives it a new master ID; JS_sDataCopy is then run on _dtF with RowID.
    ''' </summary>
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                Me.SuperTabControl1.SelectedTabIndex = 1
                If Me._dtList.Rows.Count <= 0 Then Exit Sub
                ' A deleted row's values cannot be read through Row(i), so copying stops here.
                If CType(bds.Current, DataRowView).Row.RowState = DataRowState.Deleted Then Exit Sub

                Dim dr As DataRow = Me._dtList.NewRow
                Dim i As Integer

                For i = 0 To Me._dtList.Columns.Count - 1
                    dr(i) = CType(bds.Current, DataRowView).Row(i)
                Next i
                Me._dtList.Rows.Add(dr)
                ' Moves the binding source to the new row's index in its view so the form shows
                ' the copy.
                Me.bds.Position = Libs.JS_fViewIndex(Me.bds, dr)
                JS_ActionBar1.Status = 2

                Me.cldDocumentDate.Value = Today
                Me.cmbiStatus.SelectedValue = 0
                Me.txtDocumentID.Focus()
                ' A fresh MRowID means the copy is saved under its own key, not over the source
                ' document.
                lblMRowID.Text = JS_NewID

                JS_sDataCopy(Me._dtF, "RowID")

        End Select
    End Sub
#End Region
#End Region

#Region " HÀM TẠO ID TỰ ĐỘNG "
    ''' <summary>
    ''' Runs on every action-status change; settings are rebuilt each time so IsAuto and the message
    ''' flag match the current TransID.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        _AP = New JS_APSetup
        _Trans = New JS_Trans(Me.TransID)

        _Entry.ActionStatus = Me.Status

        If Status > 1 Then Me.SuperTabControl1.SelectedTabIndex = 1
        ' CloseButton drives the rule: the list is usable only when CloseButton is set, and the
        ' lookup buttons only when it is not.
        dgvList.Enabled = CloseButton
        dgvF.AllowUserToAddRows = False
        btnPPID.Enabled = Not CloseButton
        btnSOID.Enabled = Not CloseButton
        btnSMP.Enabled = Not CloseButton
        mnuDelZero.Enabled = Not CloseButton

        btnAlloF.Enabled = IIf(Status = 0, False, True)
        ' Renumbering is allowed in status 1 only with CanEdit, always in status 2 and never
        ' otherwise.
        btnID.Enabled = CBool(IIf(Status = 1, CanEdit, IIf(Status = 2, True, False)))
        JS_GridBar1.Enabled = IIf(Status > 1, True, False)
        If _Trans.IsAuto Then txtDocumentID.Enabled = False
        ' Status 3 locks the number even for manual numbering.
        If Status = 3 Then txtDocumentID.Enabled = False
    End Sub

    Private Function AutoID() As Boolean
        Dim bOK As Boolean = True

        If Not _Trans.IsAuto Then
            If JS_fErrorPro(txtDocumentID, Status, "") Then Return False Else Return True
        Else
            If Status = 3 Then Return True
            If JS_fErrorPro(cmbObjectID, Status, "") Then Return False

            Dim cls As New JS_Automatic
            With cls
                .BranchID = cmbBranchID.Text
                .iData = 1
                .TransID = TransID
                .ObjectID = cmbObjectID.Text
                .TransDate = cldDocumentDate.Value

                If .CreateID Then
                    Me.txtDocumentID.Text = .DocumentID
                    txtDocumentID.Tag = .AutomaticText
                Else
                    ' On failure both text and Tag are cleared so no stale number is saved.
                    Me.txtDocumentID.Text = ""
                    txtDocumentID.Tag = ""
                    bOK = False
                End If
            End With

            Return bOK
        End If
    End Function
#End Region

#Region " HÀM TÍNH TOÁN THÔNG TIN "

    ''' <summary>
    ''' _ColName names the value the user changed; the other two of InvQty, VolQty and Factor are
    ''' derived from it.
    ''' </summary>
    Private Sub QtyCalcF(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvF

            ' The unit factor is reloaded from the item and its two units when InvQty changed or
            ' is still 0.
            If _ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0 Then
                .Item("Factor", _iRow).Value = JS_fUMFactor(.Item("FItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1)
            End If

            Select Case _ColName
                Case "InvQty", "Factor"
                    ' With InvQty 10 and Factor 2.5, VolQty becomes 25, rounded by the rule for
                    ' VolUMID.
                    .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                Case "VolQty"
                    ' With the same unit on both sides, quantities are copied and the factor
                    ' forced to 1.
                    If IsSameUMF(_iRow) Then
                        .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                        .Item("Factor", _iRow).Value = 1
                    Else
                        ' A fixed factor is kept and InvQty derived: VolQty 25 with Factor 2.5
                        ' gives InvQty 10; a Factor of 0 gives InvQty 0 without dividing.
                        If JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                            If .Item("Factor", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = 0
                            Else
                                .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            End If
                        Else
                            ' Without a fixed factor, an empty InvQty is derived from the factor;
                            ' otherwise the factor is recomputed, so VolQty 30 with InvQty 10
                            ' gives Factor 3.
                            If .Item("InvQty", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            Else
                                .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                            End If
                        End If
                    End If
            End Select
        End With
    End Sub
#End Region

#Region " THÔNG TIN PHỤ "
    ''' <summary>
    ''' Stages the detail rows in a temporary save under _SessionID, outside the header transaction;
    ''' returns False and shows the error on any failure.
    ''' </summary>
    Private Function SaveF(ByVal _SessionID As String) As Boolean
        Dim bOK As Boolean = False
        Dim cmd As New SqlClient.SqlCommand
        Dim cmdI As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim da As New SqlClient.SqlDataAdapter

        Try
            ' Pushes any cell still being edited into _dtF before rows are read.
            dgvF.CommitEdit(DataGridViewDataErrorContexts.Commit)

            Dim i As Integer
            For i = 0 To Me._dtF.Rows.Count - 1
                If _dtF.Rows(i).RowState = DataRowState.Deleted Then Continue For
                ' Unchanged rows are marked Added so every live row, not just the edited ones, is
                ' sent to the temp save.
                If _dtF.Rows(i).RowState = DataRowState.Unchanged Then
                    _dtF.Rows(i).SetAdded()
                End If
                ' iRow is the table index, so deleted rows still use up a number and gaps can
                ' appear.
                _dtF.Rows(i)("iRow") = i
                Me._dtF.Rows(i).EndEdit()
            Next

            If cnn.State <> ConnectionState.Open Then cnn.Open()

            da.InsertCommand = cmd
            With da.InsertCommand
                .Connection = cnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "PM_spProductionRequiredFTmp_Save"
                ' Each parameter is bound to a source column, so the adapter fills it from every
                ' row it sends.
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                .Parameters.Add("@SODRowID", SqlDbType.VarChar, 50, "SODRowID")
                .Parameters.Add("@PPMRowID", SqlDbType.VarChar, 50, "PPMRowID")
                .Parameters.Add("@PPPRowID", SqlDbType.VarChar, 50, "PPPRowID")
                .Parameters.Add("@FItemID", SqlDbType.VarChar, 30, "FItemID")
                .Parameters.Add("@FColorID", SqlDbType.VarChar, 30, "FColorID")
                .Parameters.Add("@FItemSize", SqlDbType.Int, 20, "FItemSize")
                .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                .Parameters.Add("@Date1", SqlDbType.DateTime, 30, "Date1")
                .Parameters.Add("@Date2", SqlDbType.DateTime, 30, "Date2")
                .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                .Parameters.Add("@IsScrap", SqlDbType.Bit, 20, "IsScrap")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                ' The session value is fixed and sent with every row.
                .Parameters.AddWithValue("@SessionID", _SessionID)
            End With
            ' Modified rows go through the same procedure as added ones.
            da.UpdateCommand = da.InsertCommand

            Dim dtTmp As DataTable
            ' Deleted rows are never sent; GetChanges returns Nothing when no row qualifies, and
            ' Update is skipped.
            dtTmp = _dtF.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If dtTmp IsNot Nothing Then da.Update(dtTmp)
            bOK = True
        Catch ex As Exception
            JS_sErrShow(ex.Message)
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try

        Return bOK
    End Function
#End Region

#Region " CÂP ID LẠI "
    ''' <summary>
    ''' In edit status a dialog lets the user change an existing number; in any other status AutoID
    ''' builds a new one.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnID.Click
        If Status = 1 Then
            With New ALL.JS_frmEntryIDChange
                .TransID = TransID
                .TransName = Me.Text
                .RowID = lblMRowID.Text
                .EntryID1 = txtDocumentID.Text : .EntryID2 = txtDocumentID.Text
                If .ShowDialog(Me) = DialogResult.OK Then txtDocumentID.Text = .EntryID2
            End With
        Else
            AutoID()
        End If
    End Sub
#End Region

#Region " In chứng từ "
    ''' <summary>
    ''' Prints the current document through the PM module, using TransID as both menu and report and
    ''' the master RowID as the entry key, with the form's print right passed along.
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim obj As New JS_MenuRun
        With obj
            .ModuleID = "PM"
            .MenuID = Me.TransID
            .ReportID = Me.TransID
            .EntryID = Me.lblMRowID.Text
            .CanPrt = Me.CanPrt
        End With
        Cyvotor.CZ.MenuCZ.JS_PrintCZ(obj)
    End Sub

#End Region

End Class
