Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data
Partial Public Class OM_frmProcessingFinished
    Inherits Cyvotor.Libs.JS_Form

#Region "Fields"

#End Region

#Region "Required"
    ''' <summary>
    ''' Checks every row of dgvF rather than stopping at the first failure, so the user sees all bad
    ''' cells at once; bIsCheck only ever goes from True to False.
    ''' </summary>
    Private Function RequiredCellF() As Boolean
        Dim bIsCheck As Boolean = True
        With dgvF
            ' Old error marks are cleared first so cells fixed since the last check no longer show
            ' an error.
            .ErrorClear()
            For i As Integer = 0 To .RowCount - 1
                If JS_fIsNull(.Item("StoreID", i).Value, "").Equals("") Then
                    .Item("StoreID", i).ErrorText = "Ô này bắt buộc nhập."
                    bIsCheck = False
                End If
                ' For this grid a Factor of zero or less is an error; InvQty and VolQty below
                ' follow the same rule.
                If .Item("Factor", i).Value <= 0 Then
                    .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                    bIsCheck = False
                End If
                ' A Factor of exactly 1 is rejected when IsSameUMF(i) is False. The Factor column
                ' is also made visible so the flagged cell can be seen.
                If .Item("Factor", i).Value = 1 AndAlso Not IsSameUMF(i) Then
                    .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("Factor").Visible = True
                    bIsCheck = False
                End If
                ' Colour and size are only required when the row's IsColor/IsSize flag converts to
                ' 1 through JS_fC01.
                If JS_fC01(.Item("IsColor", i).Value) = 1 Then
                    If JS_fIsNull(.Item("FColorID", i).Value, "").Equals("") Then
                        .Item("FColorID", i).ErrorText = "Ô này bắt buộc nhập."
                        bIsCheck = False
                    End If
                End If
                If JS_fC01(.Item("IsSize", i).Value) = 1 Then
                    If .Item("FItemSize", i).Value = 0 Then
                        .Item("FItemSize", i).ErrorText = "Ô này bắt buộc nhập."
                        bIsCheck = False
                    End If
                End If
                If .Item("InvQty", i).Value <= 0 Then
                    .Item("InvQty", i).ErrorText = "Ô này bắt buộc nhập."
                    bIsCheck = False
                End If
                If .Item("VolQty", i).Value <= 0 Then
                    .Item("VolQty", i).ErrorText = "Ô này bắt buộc nhập."
                    bIsCheck = False
                End If
                If JS_fIsNull(.Item("InvAcctID", i).Value, "").Equals("") Then
                    .Item("InvAcctID", i).ErrorText = "Ô này bắt buộc nhập."
                    bIsCheck = False
                End If
                If JS_fIsNull(.Item("OffAcctID", i).Value, "").Equals("") Then
                    .Item("OffAcctID", i).ErrorText = "Ô này bắt buộc nhập."
                    bIsCheck = False
                End If
                If JS_fIsNull(.Item("ExpAcctID", i).Value, "").Equals("") Then
                    .Item("ExpAcctID", i).ErrorText = "Ô này bắt buộc nhập."
                    bIsCheck = False
                End If
                ' These recalculations run even when the row has failed a check above. They change
                ' values rather than flag errors.
                If .Item("InvQty", i).Value <> .Item("VolQty", i).Value AndAlso IsSameUMF(i) Then
                    QtyCalcF("InvQty", i)
                End If
                ' Tolerance example: with InvQty 10, Factor 2.5 and VolQty 24, |25 − 24| = 1 is
                ' not above 1, so nothing changes. With VolQty 23 the gap is 2, so QtyCalcF is
                ' called.
                If .Item("IsFixedFactor", i).Value AndAlso
                    JS_fABS(.Item("InvQty", i).Value * .Item("Factor", i).Value - .Item("VolQty", i).Value) > 1 Then
                    QtyCalcF("InvQty", i)
                End If

                If .Item("InvQty", i).Value <> 0 Then
                    ' The amount is rebuilt only when it is 10 or more away from quantity × unit
                    ' price. For InvQty 5 and InvUnit 1000, a BaseAmtBefVAT of 4995 (gap 5) is
                    ' kept, but 4980 (gap 20) triggers AmtCalcGC. Rows with zero InvQty are
                    ' skipped.
                    If JS_fABS(.Item("InvQty", i).Value * .Item("InvUnit", i).Value - .Item("BaseAmtBefVAT", i).Value) >= 10 Then
                        AmtCalcGC("InvUnit", i)
                    End If

                End If

            Next

        End With
        ' Switches to the tab holding the failing grid: dgvF is tab 0, dgvM is tab 1 and dgvS is
        ' tab 2.
        If bIsCheck = False Then sptDetail.SelectedTabIndex = 0
        Return bIsCheck
    End Function

    ''' <summary>
    ''' Same checks as RequiredCellF applied to dgvS, using IsSameUMS and QtyCalcS. It has no check
    ''' that InvQty or VolQty is positive.
    ''' </summary>
    Private Function RequiredCellS() As Boolean
        Dim bIsCheck As Boolean = True
        With dgvS
            .ErrorClear()
            For i As Integer = 0 To .RowCount - 1
                If JS_fIsNull(.Item("StoreID", i).Value, "").Equals("") Then
                    .Item("StoreID", i).ErrorText = "Ô này bắt buộc nhập."
                    bIsCheck = False
                End If
                If .Item("Factor", i).Value <= 0 Then
                    .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                    bIsCheck = False
                End If
                If .Item("Factor", i).Value = 1 AndAlso Not IsSameUMS(i) Then
                    .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("Factor").Visible = True
                    bIsCheck = False
                End If
                If JS_fC01(.Item("IsColor", i).Value) = 1 Then
                    If JS_fIsNull(.Item("FColorID", i).Value, "").Equals("") Then
                        .Item("FColorID", i).ErrorText = "Ô này bắt buộc nhập."
                        bIsCheck = False
                    End If
                End If
                If JS_fC01(.Item("IsSize", i).Value) = 1 Then
                    If .Item("FItemSize", i).Value = 0 Then
                        .Item("FItemSize", i).ErrorText = "Ô này bắt buộc nhập."
                        bIsCheck = False
                    End If
                End If
                If JS_fIsNull(.Item("InvAcctID", i).Value, "").Equals("") Then
                    .Item("InvAcctID", i).ErrorText = "Ô này bắt buộc nhập."
                    bIsCheck = False
                End If
                If JS_fIsNull(.Item("OffAcctID", i).Value, "").Equals("") Then
                    .Item("OffAcctID", i).ErrorText = "Ô này bắt buộc nhập."
                    bIsCheck = False
                End If
                If JS_fIsNull(.Item("ExpAcctID", i).Value, "").Equals("") Then
                    .Item("ExpAcctID", i).ErrorText = "Ô này bắt buộc nhập."
                    bIsCheck = False
                End If
                If .Item("InvQty", i).Value <> .Item("VolQty", i).Value AndAlso IsSameUMS(i) Then
                    QtyCalcS("InvQty", i)
                End If
                If .Item("IsFixedFactor", i).Value AndAlso
                    JS_fABS(.Item("InvQty", i).Value * .Item("Factor", i).Value - .Item("VolQty", i).Value) > 1 Then
                    QtyCalcS("InvQty", i)
                End If
                ' Unlike dgvF, the amount here is recalculated only when it is exactly zero while
                ' both quantity and unit price are non-zero. A drifted non-zero amount is left
                ' alone.
                If .Item("InvQty", i).Value <> 0 AndAlso .Item("InvUnit", i).Value <> 0 AndAlso .Item("BaseAmtBefVAT", i).Value = 0 Then
                    AmtCalcS("InvUnit", i)
                End If
            Next
        End With
        If bIsCheck = False Then sptDetail.SelectedTabIndex = 2
        Return bIsCheck
    End Function

    ''' <summary>
    ''' Same pattern for dgvM, using MColorID/MItemSize and IsSameUMM. There is no ExpAcctID check
    ''' and no amount recalculation.
    ''' </summary>
    Private Function RequiredCellM() As Boolean
        Dim bIsCheck As Boolean = True
        With dgvM
            .ErrorClear()
            For i As Integer = 0 To .RowCount - 1
                If JS_fIsNull(.Item("StoreID", i).Value, "").Equals("") Then
                    .Item("StoreID", i).ErrorText = "Ô này bắt buộc nhập."
                    bIsCheck = False
                End If
                If .Item("Factor", i).Value <= 0 Then
                    .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                    bIsCheck = False
                End If
                If .Item("Factor", i).Value = 1 AndAlso Not IsSameUMM(i) Then
                    .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("Factor").Visible = True
                    bIsCheck = False
                End If
                If JS_fC01(.Item("IsColor", i).Value) = 1 Then
                    If JS_fIsNull(.Item("MColorID", i).Value, "").Equals("") Then
                        .Item("MColorID", i).ErrorText = "Ô này bắt buộc nhập."
                        bIsCheck = False
                    End If
                End If
                If JS_fC01(.Item("IsSize", i).Value) = 1 Then
                    If .Item("MItemSize", i).Value = 0 Then
                        .Item("MItemSize", i).ErrorText = "Ô này bắt buộc nhập."
                        bIsCheck = False
                    End If
                End If
                ' Material quantities may be zero; only negative values are flagged.
                If .Item("InvQty", i).Value < 0 Then
                    .Item("InvQty", i).ErrorText = "Ô này bắt buộc nhập."
                    bIsCheck = False
                End If
                If .Item("VolQty", i).Value < 0 Then
                    .Item("VolQty", i).ErrorText = "Ô này bắt buộc nhập."
                    bIsCheck = False
                End If
                If JS_fIsNull(.Item("InvAcctID", i).Value, "").Equals("") Then
                    .Item("InvAcctID", i).ErrorText = "Ô này bắt buộc nhập."
                    bIsCheck = False
                End If
                If JS_fIsNull(.Item("OffAcctID", i).Value, "").Equals("") Then
                    .Item("OffAcctID", i).ErrorText = "Ô này bắt buộc nhập."
                    bIsCheck = False
                End If
                If .Item("InvQty", i).Value <> .Item("VolQty", i).Value AndAlso IsSameUMM(i) Then
                    QtyCalcM("InvQty", i)
                End If
                If .Item("IsFixedFactor", i).Value AndAlso
                    JS_fABS(.Item("InvQty", i).Value * .Item("Factor", i).Value - .Item("VolQty", i).Value) > 1 Then
                    QtyCalcM("InvQty", i)
                End If
            Next
        End With
        ' Any failure here brings the user to tab 1, where dgvM is shown.
        If bIsCheck = False Then sptDetail.SelectedTabIndex = 1
        Return bIsCheck
    End Function


    ''' <summary>
    ''' Flags each non-scrap product line that no material line points to through PFFRowID. It
    ''' returns True if at least one product has no materials.
    ''' </summary>
    Private Function IsNoneMaterial() As Boolean
        Dim bIs As Boolean = False
        Dim row As String = ""
        ' AcceptChanges removes rows marked Deleted from the tables. Deleted material rows are
        ' therefore neither counted nor read by the query below.
        _dtF.AcceptChanges()
        _dtM.AcceptChanges()
        With dgvF
            For j As Integer = 0 To .RowCount - 1
                If JS_fC01(.Item("IsScrap", j).Value) = 1 Then Continue For
                row = .Item("RowID", j).Value
                ' The query is deferred, so Count runs it once per product row. That is a full
                ' scan of _dtM for each row of dgvF.
                Dim query = From p In _dtM Where p("PFFRowID") = row

                If query.Count <= 0 Then
                    bIs = True
                    ' The message goes on the whole row, not on a cell, and no earlier errors on
                    ' dgvF are cleared here.
                    .Rows(j).ErrorText = "Sản phẩm này không có NVL để trừ kho. Vui lòng kiểm tra lại."
                End If

            Next
        End With
        Return bIs
    End Function

    ''' <summary>
    ''' Returns True if any dgvM row has the same FItemID and MItemID, and marks both cells on every
    ''' such row.
    ''' </summary>
    Private Function IsKillItselft() As Boolean
        Dim bIs As Boolean = False
        With dgvM
            ' This clears all dgvM error marks, including any left by RequiredCellM, so afterwards
            ' only the self-reference marks remain.
            .ErrorClear()
            For k As Integer = 0 To .RowCount - 1
                ' Both IDs pass through JS_fIsNull before the string comparison, so a missing
                ' value is compared as the default it yields.
                If JS_fIsNull(.Item("FItemID", k).Value, "").Equals(JS_fIsNull(.Item("MItemID", k).Value, "")) Then
                    .Item("FItemID", k).ErrorText = "Một sản phẩm không thể là NVL của chính nó được."
                    .Item("MItemID", k).ErrorText = "Một sản phẩm không thể là NVL của chính nó được."
                    bIs = True
                End If
            Next

        End With
        Return bIs
    End Function
#End Region

#Region "JS_ActionBar"
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' A fresh RowID is generated on every click, before any check runs. JS_fCheckLocation
        ' below is given this new value.
        RowID = JS_NewID()
        ' Status is captured before the save steps so the audit log can record Add when it was 2
        ' and Edit otherwise.
        Dim sStatus As Byte = Status
        ' Each guard exits the handler on failure, and nothing later runs. The order is: details,
        ' header, the F part with the PM check after it, the M part with the ME check after it,
        ' then location and AutoID.
        If Not BefDetail() Then Exit Sub

        If Not BefSave() Then Exit Sub
        '' Phần Finished Goods
        If Not SaveF() Then Exit Sub
        ''check PM
        If IsOverPM() Then Exit Sub
        'Phần Materials
        If Not SaveM() Then Exit Sub
        'check ME
        If IsOverME() Then Exit Sub

        If Not JS_fCheckLocation(TransID, RowID) Then Exit Sub
        If Not AutoID() Then Exit Sub

        ' This runs after AutoID, so it checks the document number as it stands after that step.
        ' On a duplicate the error is attached to txtDocumentID, focus moves there, and Save is
        ' never called.
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            Common.AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If
        ' Only a successful Save reloads the record by lblMRowID.Text, locks editing and writes
        ' the audit entry. If Save fails, the form stays editable.
        If Save() Then
            LoadDetail(lblMRowID.Text)
            LockEdit()

            JS_sAuditLog(MenuID, IIf(sStatus = 2, "Add", "Edit"), txtDocumentID.Text, 0)
            ' When the transaction setting IsMsg is on, the action bar is switched to its "MSG"
            ' button state after saving.
            If _Trans.IsMsg Then ButtonStatus("MSG")
        End If

    End Sub
#End Region


End Class
