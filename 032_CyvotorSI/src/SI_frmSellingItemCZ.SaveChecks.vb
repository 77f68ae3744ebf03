' Validates a sales document before it is saved, then runs the save sequence from the action bar's
' Save button. RequiredCellD checks each row of the item grid dgvItem and recalculates quantities
' and amounts that have drifted. RequiredCellA checks the four account columns of dgvAcct, and
' RequiredSub checks the job, cost and analysis codes that the document's accounts call for.
' IsEarlyDue and IsOverDue compare the document date with the schedule dates in _dtD. Each check
' marks the offending cells or controls and switches to the tab that shows them. The save handler
' stops at the first failed step.
Imports Cyvotor.Libs

Partial Public Class SI_frmSellingItemCZ
    Inherits Cyvotor.Libs.JS_Form

#Region "Variables"
#End Region

#Region "Required"

    ''' <summary>
    ''' Returns False if any row fails. It does not stop at the first failure, so every bad cell in
    ''' the grid gets its own ErrorText. A failing check can also make a hidden column visible so
    ''' the error can be seen.
    ''' </summary>
    Private Function RequiredCellD() As Boolean
        RequiredCellD = True
        Dim r As Integer

        With dgvItem
            .ErrorClear()

            For r = 0 To .RowCount - 1
                ' A last row with a blank ItemID is treated as the grid's empty entry row and is
                ' skipped. A blank ItemID on any other row is reported below.
                If JS_fIsNull(.Item("ItemID", r).Value, "").Equals("") AndAlso r = dgvItem.RowCount - 1 Then
                    'Nếu là dòng cuối của lưới thì không cần kiểm tra

                Else
                    If JS_fIsNull(.Item("ItemID", r).Value, "").Equals("") Then
                        .Item("ItemID", r).ErrorText = "Ô này bắt buộc nhập."
                        RequiredCellD = False
                    End If

                    If .Item("Factor", r).Value <= 0 Then
                        .Item("Factor", r).ErrorText = "Ô này bắt buộc nhập."
                        RequiredCellD = False
                    End If

                    ' A Factor of 1 is rejected when IsSameUM(r) is False, so rows whose units
                    ' differ must have a real conversion factor.
                    If .Item("Factor", r).Value = 1 AndAlso IsSameUM(r) = False Then
                        .Item("Factor", r).ErrorText = "Ô này bắt buộc nhập."
                        dgvItem.Columns.Item("Factor").Visible = True
                        RequiredCellD = False
                    End If

                    If JS_fIsNull(.Item("StoreID", r).Value, "").Equals("") Then
                        .Item("StoreID", r).ErrorText = "Ô này bắt buộc nhập."
                        dgvItem.Columns.Item("StoreID").Visible = True
                        RequiredCellD = False
                    End If

                    ' When IsColor is set, Length and Width must both be positive, Length must be
                    ' at least Width, and ColorID is required. For example, Length 2 with Width 3
                    ' marks both cells.
                    If JS_fC01(.Item("IsColor", r).Value) = 1 Then
                        If .Item("Length", r).Value <= 0 Then
                            .Item("Length", r).ErrorText = "Ô này bắt buộc nhập."
                            .Columns("Length").Visible = True
                            RequiredCellD = False
                        End If

                        If .Item("Width", r).Value <= 0 Then
                            .Item("Width", r).ErrorText = "Ô này bắt buộc nhập."
                            .Columns("Width").Visible = True
                            RequiredCellD = False
                        End If

                        If .Item("Length", r).Value < .Item("Width", r).Value Then
                            .Item("Length", r).ErrorText = "Dài phải LỚN HƠN (>=) Rộng."
                            .Item("Width", r).ErrorText = "Rộng phải NHỎ HƠN (<=) Dài."
                            .Columns("Length").Visible = True
                            .Columns("Width").Visible = True
                            RequiredCellD = False
                        End If

                        If JS_fIsNull(.Item("ColorID", r).Value, "").Equals("") Then
                            .Item("ColorID", r).ErrorText = "Ô này bắt buộc nhập."
                            .Columns("ColorID").Visible = True
                            RequiredCellD = False
                        End If

                    Else
                        ' For a non-colour item, ColorID must be blank or "ZZZ". Any other code is
                        ' rejected.
                        If Not JS_fIsNull(.Item("ColorID", r).Value, "").Equals("") AndAlso Not JS_fIsNull(.Item("ColorID", r).Value, "").Equals("ZZZ") Then
                            .Item("ColorID", r).ErrorText = "Mã này KHÔNG quản lý Mã Màu. Anh/Chị vui lòng kiểm tra lại."
                            .Columns("ColorID").Visible = True
                            RequiredCellD = False
                        End If

                    End If

                    If JS_fIsNull(.Item("VATID", r).Value, "").Equals("") Then
                        .Item("VATID", r).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("VATID").Visible = True
                        RequiredCellD = False
                    End If

                    ' A VolQty of zero is only an error when InvQty is non-zero, so a row with
                    ' both at zero passes this check.
                    If .Item("VolQty", r).Value = 0 AndAlso .Item("InvQty", r).Value <> 0 Then
                        .Item("VolQty", r).ErrorText = "Ô này bắt buộc nhập, Nếu không có, hãy xóa dòng này đi."
                        .Columns("VolQty").Visible = True
                        RequiredCellD = False
                    End If


                    'kiểm tra nếu nhập chênh lệnh do và thực
                    If .Item("InvQty", r).Value <> .Item("VolQty", r).Value AndAlso IsSameUM(r) = True Then
                        ' When the units match, the two quantities are expected to be equal, so
                        ' any difference triggers a recalculation through QtyCalc on InvQty.
                        QtyCalc("InvQty", r)
                    End If

                    'phần thập phân từ 0.5 thì làm tròn lên
                    If JS_fABS(.Item("InvQty", r).Value * .Item("Factor", r).Value - .Item("VolQty", r).Value) > 0.5 Then
                        QtyCalc("InvQty", r)
                    End If


                    ' For example, InvQty 4 at InvUnit 2,500 gives 10,000. Against an
                    ' OrglAmtBefDisc of 10,012 the gap is 12, which is at least 10, so AmtCalc
                    ' recomputes from InvUnit. A gap of 5 would be left alone.
                    If .Item("InvQty", r).Value <> 0 AndAlso JS_fABS(.Item("InvQty", r).Value * .Item("InvUnit", r).Value - .Item("OrglAmtBefDisc", r).Value) >= 10 Then
                        AmtCalc("InvUnit", r)
                    End If
                End If
            Next

        End With

        If RequiredCellD = False Then sptDetail.SelectedTabIndex = 0

    End Function

    ''' <summary>
    ''' Collects every account the document posts to and asks AP_RequireSubAcct which sub-codes
    ''' those accounts require. Each required code must then pass JS_fErrorPro on its combo box.
    ''' </summary>
    Private Function RequiredSub() As Boolean
        RequiredSub = True

        ' Distinct combinations of the four detail accounts, taken from _dtD rows with a non-blank
        ' InvAcctID. Under VB string comparison a Nothing InvAcctID also equals "", so those rows
        ' are excluded too.
        Dim qr = From c In _dtD _
                 Let InvAcctID = c.Field(Of String)("InvAcctID") _
                 Let CostAcctID = c.Field(Of String)("CostAcctID") _
                 Let SaleAcctID = c.Field(Of String)("SaleAcctID") _
                 Let DiscAcctID = c.Field(Of String)("DiscAcctID") _
                 Where InvAcctID <> "" _
                 Group c By InvAcctID, CostAcctID, SaleAcctID, DiscAcctID Into Group _
                 Select InvAcctID, CostAcctID, SaleAcctID, DiscAcctID

        Dim oSub As New Cyvotor.ALL.AP_RequireSubAcct
        With oSub
            ' The rows are keyed by RowID, which the save handler renews on every click, so each
            ' save attempt checks its own set.
            .SessionID = RowID
            .RowAdd(cmbDebtAcctID.Text)
            .RowAdd(cmbVATAcctID.Text)
            ' The VAT cost account is included only when chkIsVATCost is ticked.
            If chkIsVATCost.Checked Then .RowAdd(cmbVATCostAcctID.Text)

            For i As Integer = 0 To qr.Count - 1
                .RowAdd(qr(i).InvAcctID)
                .RowAdd(qr(i).CostAcctID)
                .RowAdd(qr(i).SaleAcctID)
                .RowAdd(qr(i).DiscAcctID)
            Next

            ' Rows are saved before Check runs. The Is* flags are read only after Check.
            .Save()
            .Check()

            If .IsJob Then
                ' A True result from JS_fErrorPro on a required code marks the check as failed.
                ' All the flags are still examined, so every missing code gets marked.
                If JS_fErrorPro(cmbJobID, 2, "") Then RequiredSub = False
            End If
            If .IsCost Then
                If JS_fErrorPro(cmbCostID, 2, "") Then RequiredSub = False
            End If
            If .IsACode1 Then
                If JS_fErrorPro(cmbACode1ID, 2, "") Then RequiredSub = False
            End If
            If .IsACode2 Then
                If JS_fErrorPro(cmbACode2ID, 2, "") Then RequiredSub = False
            End If
            If .IsACode3 Then
                If JS_fErrorPro(cmbACode3ID, 2, "") Then RequiredSub = False
            End If
            If .IsACode4 Then
                If JS_fErrorPro(cmbACode4ID, 2, "") Then RequiredSub = False
            End If
            If .IsACode5 Then
                If JS_fErrorPro(cmbACode5ID, 2, "") Then RequiredSub = False
            End If

            If RequiredSub = False Then sptDocument.SelectedTabIndex = 3
        End With

    End Function

    ''' <summary>
    ''' Applies the same last-row skip as RequiredCellD, keyed on ItemID, and requires all four
    ''' account columns on every other row.
    ''' </summary>
    Private Function RequiredCellA() As Boolean
        RequiredCellA = True
        Dim r As Integer

        With dgvAcct
            .ErrorClear()

            For r = 0 To .RowCount - 1
                If JS_fIsNull(.Item("ItemID", r).Value, "").Equals("") AndAlso r = dgvAcct.RowCount - 1 Then
                    'Nếu là dòng cuối của lưới thì không cần kiểm tra

                Else
                    If JS_fIsNull(.Item("InvAcctID", r).Value, "").Equals("") Then
                        .Item("InvAcctID", r).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("InvAcctID").Visible = True
                        RequiredCellA = False
                    End If

                    If JS_fIsNull(.Item("CostAcctID", r).Value, "").Equals("") Then
                        .Item("CostAcctID", r).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("CostAcctID").Visible = True
                        RequiredCellA = False
                    End If

                    If JS_fIsNull(.Item("SaleAcctID", r).Value, "").Equals("") Then
                        .Item("SaleAcctID", r).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("SaleAcctID").Visible = True
                        RequiredCellA = False
                    End If

                    If JS_fIsNull(.Item("DiscAcctID", r).Value, "").Equals("") Then
                        .Item("DiscAcctID", r).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("DiscAcctID").Visible = True
                        RequiredCellA = False
                    End If
                End If
            Next

        End With

        If RequiredCellA = False Then sptDetail.SelectedTabIndex = 1

    End Function

#End Region

#Region "Field Validating"

    

#End Region

#Region "Auto reduce stock"
#End Region

#Region "Date Check"

    ''' <summary>
    ''' Returns True when iDenyEarlyDay is zero or negative, or when _dtD has no Date1 column.
    ''' Otherwise it fails on the first distinct Date1 that lies at least iDenyEarlyDay days after
    ''' the document date.
    ''' </summary>
    Private Function IsEarlyDue() As Boolean
        If _SI.iDenyEarlyDay <= 0 Then Return True
        If Not _dtD.Columns.Contains("Date1") Then Return True

        ' GetValueOrDefault turns a null Date1 into Date.MinValue, which equals Nothing, so rows
        ' without a date are dropped. Grouping leaves one entry per date.
        Dim qr = From c In _dtD _
                 Let dDate1 = c.Field(Of Date?)("Date1").GetValueOrDefault() _
                 Where dDate1 <> Nothing _
                 Group c By dDate1 Into Group _
                 Select dDate1

        If qr.Count <= 0 Then Return True

        For i As Integer = 0 To qr.Count - 1
            Dim dDate1 As Date = qr(i)
            ' This is positive when Date1 is later than the document date. For example, document
            ' date the 1st, Date1 the 11th and iDenyEarlyDay 7 give 10, which is at least 7, so an
            ' error is shown.
            Dim iDaySpace As Integer = DateDiff(DateInterval.Day, cldDocumentDate.Value, dDate1)
            If iDaySpace > 0 AndAlso iDaySpace >= _SI.iDenyEarlyDay Then
                Libs.JS_sErrShow("Không được giao hàng TRƯỚC HẠN lịch giao hàng " & _SI.iDenyEarlyDay.ToString & " ngày." & vbCrLf & "Ngày lịch giao hàng: " & dDate1.ToShortDateString, "Thông báo lỗi ...")
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Works like IsEarlyDue but uses Date2 and iDenyOverDay, measuring how far the document date
    ''' runs past the scheduled date.
    ''' </summary>
    Private Function IsOverDue() As Boolean
        If _SI.iDenyOverDay <= 0 Then Return True
        If Not _dtD.Columns.Contains("Date2") Then Return True

        Dim qr = From c In _dtD _
                Let dDate2 = c.Field(Of Date?)("Date2").GetValueOrDefault() _
                Where dDate2 <> Nothing _
                Group c By dDate2 Into Group _
                Select dDate2

        If qr.Count <= 0 Then Return True

        For i As Integer = 0 To qr.Count - 1
            Dim dDate2 As Date = qr(i)
            ' The arguments are reversed from IsEarlyDue. For example, Date2 the 1st, document
            ' date the 6th and iDenyOverDay 3 give 5, which is at least 3, so the save is refused.
            Dim iDaySpace As Integer = DateDiff(DateInterval.Day, dDate2, cldDocumentDate.Value)
            If iDaySpace > 0 AndAlso iDaySpace >= _SI.iDenyOverDay Then
                Libs.JS_sErrShow("Không được giao hàng QUÁ HẠN lịch giao hàng " & _SI.iDenyOverDay.ToString & " ngày." & vbCrLf & "Ngày lịch giao hàng: " & dDate2.ToShortDateString, "Thông báo lỗi ...")
                Return False
            End If
        Next
        Return True
    End Function

#End Region

#Region "Sub ButtonSub Methods"

    ''' <summary>
    ''' Each step must succeed before the next runs. The steps are BefSave, SaveDetail, the location
    ''' check, the item balance check, the IsOverSO check and AutoID. A duplicate document number
    ''' then blocks Save.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' A fresh RowID on every click keys the session rows that JS_fCheckLocation, IsOverSO and
        ' the sub-account check work with.
        RowID = JS_NewID()
        SaveColor()
        Dim bStatus As Byte

        If Not BefSave() Then

        Else
            If Not SaveDetail() Then Exit Sub
            If Not JS_fCheckLocation(TransID, RowID) Then Exit Sub
            If Not CheckItemBal() Then Exit Sub
            If IsOverSO(RowID) Then Exit Sub
            If Not AutoID() Then Exit Sub

            If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
                Libs.Common.AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
                txtDocumentID.Focus()
            Else
                ' Status is read before Save() so the audit entry uses the value it had when the
                ' save began. A value of 2 is logged as "Add", anything else as "Edit".
                bStatus = Status
                If Save() Then
                    ' After a successful save, the detail is reloaded from the saved master row ID
                    ' and editing is locked.
                    LoadDetail(lblMRowID.Text)
                    LockEdit()
                    Libs.JS_sAuditLog(TransID, IIf(bStatus = 2, "Add", "Edit"), txtDocumentID.Text, 0)
                    If _Trans.IsMsg Then ButtonStatus("MSG")
                End If
            End If
        End If
    End Sub

#End Region
End Class
