' Checks the finished-goods grid (dgvF), the material grid (dgvM) and the header analysis combos,
' then saves the document. The save handler runs a fixed chain of steps, and the first failing
' step ends the attempt. Each save click makes a new RowID. That one value is passed as the
' session key to SaveF, SaveM, the over-quantity and location checks, the required-analysis helper
' and the final stored procedure. Failed checks set cell or control errors and switch to the tab
' that holds them.
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Partial Public Class OM_frmProcessingReturn : Inherits Libs.JS_Form
    
    Private Function RequiredSub() As Boolean
        ' AcceptChanges removes rows marked Deleted from _dtF, so the query below needs no
        ' RowState filter. _dtM is not committed here, so its query has to skip Deleted rows
        ' itself, because reading items of a deleted row throws.
        _dtF.AcceptChanges()
        Dim b As Boolean = True
        ' Grouping by the (InvAcctID, OffAcctID) pair keeps one entry per distinct pair. Ten lines
        ' that share 155/621 give one entry. Rows with an empty inventory account are left out.
        Dim lstInv = (From x In _dtF.AsEnumerable _
                      Where Funs.JS_fIsNull(x.Item("InvAcctID"), "") <> "" _
                      Group By Inv = CType(x.Item("InvAcctID"), String) _
                      , Off = CType(x.Item("OffAcctID"), String) Into g = Group Select New With {.InvAcctID = Inv, .OffAcctID = Off})

        Dim lstOff = (From x In _dtM.AsEnumerable _
                      Where x.RowState <> DataRowState.Deleted AndAlso Funs.JS_fIsNull(x.Item("InvAcctID"), "") <> "" _
                      Group By Inv = CType(x.Item("InvAcctID"), String) _
                      , Off = CType(x.Item("OffAcctID"), String) Into g = Group Select New With {.InvAcctID = Inv, .OffAcctID = Off})

        ' Each distinct account pair from both grids is added under the current session. After
        ' Save and Check, the Is* flags say which header analysis codes those accounts require.
        Dim r As New AP_RequireSubAcct
        With r
            .SessionID = RowID
            For i = 0 To lstInv.Count - 1
                .RowAdd(lstInv(i).InvAcctID)
                .RowAdd(lstInv(i).OffAcctID)
            Next

            For i = 0 To lstOff.Count - 1
                .RowAdd(lstOff(i).InvAcctID)
                .RowAdd(lstOff(i).OffAcctID)
            Next

            .Save()
            .Check()
            ' Every required combo is checked, not just the first, so all missing ones get flagged
            ' together. JS_fErrorPro returning True means that combo was flagged.
            If .IsJob Then
                If Funs.JS_fErrorPro(cmbJobID, 2, "") Then b = False
            End If
            If .IsCost Then
                If Funs.JS_fErrorPro(cmbCostID, 2, "") Then b = False
            End If
            If .IsACode1 Then
                If Funs.JS_fErrorPro(cmbACode1ID, 2, "") Then b = False
            End If
            If .IsACode2 Then
                If Funs.JS_fErrorPro(cmbACode2ID, 2, "") Then b = False
            End If
            If .IsACode3 Then
                If Funs.JS_fErrorPro(cmbACode3ID, 2, "") Then b = False
            End If
            If .IsACode4 Then
                If Funs.JS_fErrorPro(cmbACode4ID, 2, "") Then b = False
            End If
            If .IsACode5 Then
                If Funs.JS_fErrorPro(cmbACode5ID, 2, "") Then b = False
            End If
            ' Tab 2 is where these header combos sit, so the user lands on the errors.
            If Not b Then sptCommon.SelectedTabIndex = 2
        End With

        Return b
    End Function

    Private Function RequiredCellF() As Boolean
        Dim b As Boolean = True
        With dgvF
            ' Clears errors from an earlier attempt so only the current problems stay marked.
            .ErrorClear()
            For i = 0 To .RowCount - 1
                If Funs.JS_fIsNull(.Item("StoreID", i).Value, "").Equals("") Then
                    .Item("StoreID", i).ErrorText = "Ô này bắt buộc nhập."
                    b = False
                End If
                If .Item("Factor", i).Value <= 0 Then
                    .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                    b = False
                End If

                ' A factor of 1 is only accepted when the row's units match (IsSameUMF). Otherwise
                ' the hidden Factor column is made visible so the flagged cell can be seen.
                If .Item("Factor", i).Value = 1 AndAlso Not IsSameUMF(i) Then
                    .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("Factor").Visible = True
                    b = False
                End If

                ' Colour and size are only required when the item is flagged for them. A size of 0
                ' counts as missing.
                If Funs.JS_fC01(.Item("IsColor", i).Value) = 1 Then
                    If Funs.JS_fIsNull(.Item("FColorID", i).Value, "").Equals("") Then
                        .Item("FColorID", i).ErrorText = "Ô này bắt buộc nhập."
                        b = False
                    End If
                End If

                If Funs.JS_fC01(.Item("IsSize", i).Value) = 1 Then
                    If .Item("FItemSize", i).Value = 0 Then
                        .Item("FItemSize", i).ErrorText = "Ô này bắt buộc nhập."
                        b = False
                    End If
                End If

                ' Finished-goods quantities must be strictly positive. The material grid below
                ' also accepts zero.
                If .Item("InvQty", i).Value <= 0 Then
                    .Item("InvQty", i).ErrorText = "Ô này bắt buộc nhập."
                    b = False
                End If

                If .Item("VolQty", i).Value <= 0 Then
                    .Item("VolQty", i).ErrorText = "Ô này bắt buộc nhập."
                    b = False
                End If

                If Funs.JS_fIsNull(.Item("InvAcctID", i).Value, "").Equals("") Then
                    .Item("InvAcctID", i).ErrorText = "Ô này bắt buộc nhập."
                    b = False
                End If

                If Funs.JS_fIsNull(.Item("OffAcctID", i).Value, "").Equals("") Then
                    .Item("OffAcctID", i).ErrorText = "Ô này bắt buộc nhập."
                    b = False
                End If

                If Funs.JS_fIsNull(.Item("ExpAcctID", i).Value, "").Equals("") Then
                    .Item("ExpAcctID", i).ErrorText = "Ô này bắt buộc nhập."
                    b = False
                End If

                ' This is not only a check: when the units match but the two quantities differ,
                ' QtyCalcF recalculates the row during validation.
                If .Item("InvQty", i).Value <> .Item("VolQty", i).Value AndAlso IsSameUMF(i) Then
                    QtyCalcF("InvQty", i)
                End If

                ' If quantity × unit price differs from BaseAmtBefVAT by 10 or more, the amount is
                ' recalculated. For example, 3 × 1000.5 = 3001.5 against a base of 2990 differs by
                ' 11.5, so it is recalculated. Against 3000 it differs by 1.5, so it is kept. Rows
                ' with zero quantity are skipped.
                If .Item("InvQty", i).Value <> 0 Then
                    If Funs.JS_fABS(CDec((.Item("InvQty", i).Value * .Item("InvUnit", i).Value) - .Item("BaseAmtBefVAT", i).Value)) >= 10 Then
                        AmtCalcGC("InvUnit", i)
                    End If
                End If
            Next
        End With
        ' Tab 0 holds the finished-goods grid.
        If Not b Then sptDetail.SelectedTabIndex = 0
        Return b
    End Function

    ''' <summary>
    ''' Mirrors RequiredCellF for material rows: negative quantities are rejected but zero is
    ''' allowed. It does not check the expense account or recalculate amounts.
    ''' </summary>
    Private Function RequiredCellM() As Boolean
        Dim b As Boolean = True
        With dgvM
            .ErrorClear()
            For i = 0 To .RowCount - 1
                If Funs.JS_fIsNull(.Item("StoreID", i).Value, "").Equals("") Then
                    .Item("StoreID", i).ErrorText = "Ô này bắt buộc nhập."
                    b = False
                End If
                If .Item("Factor", i).Value <= 0 Then
                    .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                    b = False
                End If

                If .Item("Factor", i).Value = 1 AndAlso Not IsSameUMM(i) Then
                    .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("Factor").Visible = True
                    b = False
                End If

                If Funs.JS_fC01(.Item("IsColor", i).Value) = 1 Then
                    If Funs.JS_fIsNull(.Item("MColorID", i).Value, "").Equals("") Then
                        .Item("MColorID", i).ErrorText = "Ô này bắt buộc nhập."
                        b = False
                    End If
                End If

                If Funs.JS_fC01(.Item("IsSize", i).Value) = 1 Then
                    If .Item("MItemSize", i).Value = 0 Then
                        .Item("MItemSize", i).ErrorText = "Ô này bắt buộc nhập."
                        b = False
                    End If
                End If

                If .Item("InvQty", i).Value < 0 Then
                    .Item("InvQty", i).ErrorText = "Ô này bắt buộc nhập."
                    b = False
                End If

                If .Item("VolQty", i).Value < 0 Then
                    .Item("VolQty", i).ErrorText = "Ô này bắt buộc nhập."
                    b = False
                End If

                If Funs.JS_fIsNull(.Item("InvAcctID", i).Value, "").Equals("") Then
                    .Item("InvAcctID", i).ErrorText = "Ô này bắt buộc nhập."
                    b = False
                End If

                If Funs.JS_fIsNull(.Item("OffAcctID", i).Value, "").Equals("") Then
                    .Item("OffAcctID", i).ErrorText = "Ô này bắt buộc nhập."
                    b = False
                End If

                ' Keeps quantities in step when the units match, as for finished goods, using
                ' QtyCalcM.
                If .Item("InvQty", i).Value <> .Item("VolQty", i).Value AndAlso IsSameUMM(i) Then
                    QtyCalcM("InvQty", i)
                End If
            Next
        End With
        ' Tab 1 holds the material grid.
        If Not b Then sptDetail.SelectedTabIndex = 1
        Return b
    End Function

    ''' <summary>
    ''' Returns True when there is a problem: at least one non-scrap finished good has no material
    ''' line whose PFFRowID matches its RowID. Every such row is marked, not only the first.
    ''' </summary>
    Private Function IsNoneMaterial() As Boolean
        ' Committing both tables drops deleted rows, so a deleted material line can no longer
        ' count as the material for a finished good.
        _dtF.AcceptChanges()
        _dtM.AcceptChanges()
        Dim b = False
        With dgvF
            For i = 0 To .RowCount - 1
                ' Scrap lines need no material and are skipped.
                If Funs.JS_fC01(.Item("IsScrap", i).Value) = 1 Then Continue For
                Dim sFGoodsID = CType(.Item("RowID", i).Value, String)
                ' PFFRowID is compared as text with the finished good's RowID.
                Dim dr = From x In _dtM.AsEnumerable _
                         Where x.Item("PFFRowID").ToString = sFGoodsID _
                         Select x
                If dr.Count <= 0 Then
                    b = True
                    .Rows(i).ErrorText = "Sản phẩm này không có NVL để trừ kho. Vui lòng kiểm tra lại."
                End If
            Next
        End With
        Return b
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' A new id is taken on every click, so each attempt uses its own session key. The same
        ' value is later sent to Save as @SessionID.
        RowID = Funs.JS_NewID
        If Not BefSave() Then Exit Sub
        ' The order is fixed: finished goods are saved and checked for over-quantity, then
        ' materials, then the location check, the material over-quantity check, numbering and the
        ' duplicate test. Any failure stops the chain before the final Save.
        If Not SaveF(RowID) Then Exit Sub
        If IsOverOFF(RowID) Then Exit Sub
        If Not SaveM(RowID) Then Exit Sub
        If Not Funs.JS_fCheckLocation(TransID, RowID) Then Exit Sub
        If IsOverOFM(RowID) Then Exit Sub
        If Not AutoID() Then Exit Sub
        ' The document number must be unique within this TransID, with the current record
        ' (lblMRowID) excluded from the test.
        If Funs.JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            Common.AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If

        ' Status is read before Save, LoadDetail and LockEdit run. The audit entry then records
        ' the mode the save was made in: 2 logs "Add", and anything else logs "Edit".
        Dim eStatus As Byte = Status
        If Not Save() Then Exit Sub
        ' Reloads the saved document from the database and returns the form to read-only.
        LoadDetail(lblMRowID.Text)
        LockEdit()
        Subs.JS_sAuditLog(MenuID, IIf(eStatus = 2, "Add", "Edit"), txtDocumentID.Text, 0)
    End Sub

    ''' <summary>
    ''' Writes the header through PM_spProductionFinished_Save in one transaction. It returns True
    ''' only after a commit, and False after any exception, which is reported to the user.
    ''' </summary>
    Private Function Save() As Boolean
        Dim b = False
        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(Common.AP_Code.CNN)
        Dim tnx As SqlClient.SqlTransaction = Nothing
        Try
            cnn.Open()
            tnx = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                ' A CommandTimeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Transaction = tnx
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
                ' These parameters have fixed values on this form: no factory or payment, an empty
                ' invoice mode, and IsOT set to 1.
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
                ' The invoice number text comes from the numeric invoice value through JS_fInvNo.
                ' The raw number is also sent as @InvValue.
                .Parameters.AddWithValue("@InvNo", Funs.JS_fInvNo(nudInvValue.Value))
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
                .Parameters.AddWithValue("@IsOT", 1)
                .Parameters.AddWithValue("@IsNoneVAT", chkIsNoneVAT.Checked)
                .Parameters.AddWithValue("@IsPost", chkIsPost.Checked)
                .Parameters.AddWithValue("@IsFixedCostF", chkIsFixedCostF.Checked)
                .Parameters.AddWithValue("@IsFixedCostM", chkIsFixedCostM.Checked)
                ' The Tag of the document-number box is sent as the automatic numbering text, or
                ' an empty string when it is null.
                .Parameters.AddWithValue("@AutomaticText", Funs.JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", Common.JS_UserID)
                ' @iSave carries the form's Status. @SessionID links this header to the rows
                ' written earlier under the same RowID.
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            tnx.Commit()
            ' The binding source edit is only ended after the commit succeeds.
            bds.EndEdit()
            b = True
        Catch ex As Exception
            ' The rollback has its own Try because tnx is still Nothing if Open or
            ' BeginTransaction failed. The original error is shown either way.
            Try
                tnx.Rollback()
            Catch ex1 As Exception

            End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are released on both success and failure.
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return b
    End Function

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' RejectChanges undoes pending edits in the list table. The detail is then reloaded from
        ' the database for the current document, with editing locked.
        _dtList.RejectChanges()
        LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub

End Class
