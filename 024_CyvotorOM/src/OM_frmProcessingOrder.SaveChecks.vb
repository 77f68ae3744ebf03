' Validates a processing-order form before it is saved. BefSave runs the header checks through
' BefDetail and calls JS_sDelNone on the product and material tables. It then checks the product
' grid dgvF, the dgvS grid and the material grid dgvM row by row, followed by norm approval,
' missing materials, self-referencing materials and, in edit mode, the record stamp. Each check
' writes error text on the offending cells or rows and selects the tab of the grid at fault, and
' BefSave stops at the first check that fails. The row checks may also recalculate quantities
' through QtyCalcF, QtyCalcS and QtyCalcM. The _IsFChange flag is shared state: BefSave refuses to
' save while it is set, and IsNoneMaterial clears it.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common

Partial Public Class OM_frmProcessingOrder
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' While True, BefSave refuses to save and asks for the material quantities to be recalculated.
    ''' IsNoneMaterial resets it to False.
    ''' </summary>
    Private _IsFChange As Boolean
#Region "1. Control Event and function"

#Region "2. Button/Menu click"
    ''' <summary>
    ''' Header-level validation used by BefSave. It returns False and shows the first common tab
    ''' when a header control or the document date fails, and returns False on a ControlRequire
    ''' failure.
    ''' </summary>
    Private Function BefDetail() As Boolean
        ' Clears earlier marks from AP_Err so that only failures from this pass remain shown.
        AP_Err.Clear()
        ' Or, rather than OrElse, evaluates all four JS_fErrorPro calls even after one fails, so
        ' every header control is checked in a single pass.
        If Funs.JS_fErrorPro(txtMemoVN, Status) Or _
           Funs.JS_fErrorPro(cmbObjectID, Status) Or _
           Funs.JS_fErrorPro(cmbProfileID, Status) Or _
           Funs.JS_fErrorPro(cmbBranchID, Status) Then
            sptCommon.SelectedTabIndex = 0
            Return False
        End If
        If Not Funs.JS_fDateVerified(cldDocumentDate, TransID) Then
            sptCommon.SelectedTabIndex = 0
            Return False
        End If
        If Not ControlRequire() Then Return False
        Return True
    End Function
    ''' <summary>
    ''' The checks run in a fixed order and the first failure returns False, leaving its error marks
    ''' and selected tab for the user. True is returned only when every check passes.
    ''' </summary>
    Private Function BefSave() As Boolean
        ' Exit Function here returns the default value of the Boolean result, which is False.
        If Not BefDetail() Then Exit Function
        Subs.JS_sDelNone(_dtF, "FItemID")
        Subs.JS_sDelNone(_dtM, "MItemID")
        ' Commits the row state of both tables after the JS_sDelNone calls and before the grids
        ' are checked. IsNoneMaterial later queries _dtM directly.
        _dtF.AcceptChanges() : _dtM.AcceptChanges()
        ' At least one product row must remain, otherwise the product tab is shown.
        If dgvF.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            sptDetail.SelectedTabIndex = 0 : Return False
        End If
        ' Product rows changed since the material quantities were computed, so the material tab
        ' (index 1) is shown and the save stops.
        If _IsFChange Then
            JS_sErrShow("Dữ liệu phần sản phẩm yêu cầu đã thay đổi. Bạn cần tính toán lại số lượng NVL cần sử dụng cho toàn bộ lệnh sản xuất.", "Thông báo lỗi ...")
            sptDetail.SelectedTabIndex = 1 : Return False
        End If
        ' The row checks run in the order product grid, dgvS, material grid. Each one selects its
        ' own tab when it fails.
        If Not RequiredCellF() Then Return False
        If Not RequiredCellS() Then Return False
        If Not RequiredCellM() Then Return False
        ' Each grid's StoreID column is checked separately, so a store refused in any of the three
        ' grids blocks the save.
        If Not Funs.JS_fCheckStoreAllow(dgvF, "StoreID") Then Return False
        If Not Funs.JS_fCheckStoreAllow(dgvS, "StoreID") Then Return False
        If Not Funs.JS_fCheckStoreAllow(dgvM, "StoreID") Then Return False
        If Not IsNormApproval() Then
            sptDetail.SelectedTabIndex = 0
            JS_sShowAlert("Một số sản phẩm chưa có định mức, hoặc định mức chưa duyệt.", "Thông báo")
            Return False
        End If
        ' Product rows without any material row get row-level error text here, and the product tab
        ' is shown.
        If IsNoneMaterial() Then
            sptDetail.SelectedTabIndex = 0 : Return False
        End If
        If IsKillItselft() Then
            sptDetail.SelectedTabIndex = 1
            JS_sShowAlert("1 Số sản phẩm có mã NVL là chính nó.", "Thông báo") : Return False
        End If
        ' In edit mode, the stamp read now for the row in lblMRowID must equal the stamp shown on
        ' the form. A difference, as the message states, means the document was changed by another
        ' user while it was being edited, so saving is refused.
        If Status = 3 Then 'Chế độ sửa
            _Stamp.MRowID = lblMRowID.Text
            Dim aStamp As String = _Stamp.StampGet()
            If Not aStamp = lblStampID.Text Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & _
                    "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If
        Return True
    End Function
#End Region

#Region "3. Function"
    ''' <summary>
    ''' PM_BOMCheck reads product, colour and size from the named dgvF columns. A Check result of 0
    ''' or 1 passes, and any result of 2 or more fails.
    ''' </summary>
    Private Function IsNormApproval() As Boolean
        With New ALL.PM_BOMCheck
            .Grid = dgvF
            .FItemID = "FItemID" : .FColorID = "FColorID" : .FItemSize = "FItemSize"
            If Not .Check() < 2 Then Return False
        End With
        Return True
    End Function
    ''' <summary>
    ''' Returns True when at least one non-scrap product row that has an item has no matching
    ''' material row in _dtM. Product rows with a blank FItemID are skipped.
    ''' </summary>
    Private Function IsNoneMaterial() As Boolean
        Dim aRowID As String = ""
        _dtF.AcceptChanges() : _dtM.AcceptChanges()
        Dim aReturn As Boolean = False
        Dim aQuery As EnumerableRowCollection(Of DataRow)
        With dgvF
            For R As Integer = 0 To .RowCount - 1
                If Funs.JS_fIsNull(.Item("FItemID", R).Value, "").Equals("") Then Continue For
                If Funs.JS_fC01(.Item("IsScrap", R).Value) = 1 Then Continue For
                aRowID = CStr(.Item("RowID", R).Value)
                ' Material rows belong to a product row through PMFRowID = product RowID, compared
                ' as strings.
                aQuery = From row In _dtM.AsEnumerable() Where row("PMFRowID").ToString = aRowID Select row
                If aQuery.Count <= 0 Then
                    aReturn = True
                    .Rows(R).ErrorText = "Sản phẩm này không có NVL cần để sử dụng. Vui lòng kiểm tra lại định mức và tính lại lượng NVL cần sử dụng."
                End If
            Next
        End With
        ' Clears the change flag whatever the result. BefSave only reaches this call once the flag
        ' is already False.
        _IsFChange = False
        Return aReturn
    End Function
    ''' <summary>
    ''' Returns True when any material row names the same item as its product, and marks both cells
    ''' of that row. Existing error marks on dgvM are cleared first.
    ''' </summary>
    Private Function IsKillItselft() As Boolean
        Dim aReturn As Boolean = False
        With dgvM : .ErrorClear()
            For R As Integer = 0 To .RowCount - 1
                ' A row with no material ID is skipped, so two blank IDs are never flagged.
                If Funs.JS_fIsNull(.Item("MItemID", R).Value, "").Equals("") Then Continue For
                ' Example: FItemID "A01" with MItemID "A01" flags both cells and makes the result
                ' True.
                If Funs.JS_fIsNull(.Item("FItemID", R).Value, "").Equals(Funs.JS_fIsNull(.Item("MItemID", R).Value, "")) Then
                    .Item("FItemID", R).ErrorText = "Một sản phẩm không thể là NVL của chính nó được."
                    .Item("MItemID", R).ErrorText = "Một sản phẩm không thể là NVL của chính nó được."
                    aReturn = True
                End If
            Next
        End With
        Return aReturn
    End Function

#Region "8. Other Functions"
    ''' <summary>
    ''' Checks each dgvF row and flags every failing cell rather than stopping at the first one. It
    ''' returns False if any cell failed and then switches to tab 0.
    ''' </summary>
    Private Function RequiredCellF() As Boolean
        Dim aReturn As Boolean = True
        With dgvF : .ErrorClear()
            For R As Integer = 0 To .RowCount - 1
                ' A blank item in the last row is skipped, so an empty trailing entry row is not
                ' flagged. A blank item in any other row is flagged.
                If Funs.JS_fIsNull(.Item("FItemID", R).Value, "").Equals("") AndAlso R = .RowCount - 1 Then Continue For
                If Funs.JS_fIsNull(.Item("FItemID", R).Value, "").Equals("") Then
                    .Item("FItemID", R).ErrorText = "Ô này bắt buộc nhập."
                    aReturn = False
                End If
                If .Item("Factor", R).Value <= 0 Then
                    .Item("Factor", R).ErrorText = "Ô này bắt buộc nhập."
                    aReturn = False
                End If
                ' A factor of 1 is only accepted when IsSameUMF reports the same unit for the row.
                ' Otherwise the factor is flagged and the Factor column is made visible so it can
                ' be entered.
                If .Item("Factor", R).Value = 1 AndAlso Not IsSameUMF(R) Then
                    .Item("Factor", R).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("Factor").Visible = True
                    aReturn = False
                End If
                If Funs.JS_fC01(.Item("IsColor", R).Value) = 1 Then
                    If Funs.JS_fIsNull(.Item("FColorID", R).Value, "").Equals("") Then
                        .Item("FColorID", R).ErrorText = "Ô này bắt buộc nhập."
                        aReturn = False
                    End If
                End If
                If Funs.JS_fC01(.Item("IsSize", R).Value) = 1 Then
                    If .Item("FItemSize", R).Value = 0 Then
                        .Item("FItemSize", R).ErrorText = "Ô này bắt buộc nhập."
                        aReturn = False
                    End If
                End If
                If Not JS_IsAdmin Then
                    ' Quantity checks apply only to non-admin users, and scrap rows may keep zero
                    ' quantities.
                    If .Item("InvQty", R).Value <= 0 AndAlso Funs.JS_fC01(.Item("IsScrap", R).Value) = 0 Then
                        .Item("InvQty", R).ErrorText = "Ô này bắt buộc nhập."
                        aReturn = False
                    End If
                    If .Item("VolQty", R).Value <= 0 AndAlso Funs.JS_fC01(.Item("IsScrap", R).Value) = 0 Then
                        .Item("VolQty", R).ErrorText = "Ô này bắt buộc nhập."
                        aReturn = False
                    End If
                End If
                ' DateDiff gives Date2 minus Date1 in days. For example, Date1 on the 5th and
                ' Date2 on the 3rd gives -2, which is flagged.
                If DateDiff(DateInterval.Day, CDate(.Item("Date1", R).Value), CDate(.Item("Date2", R).Value)) < 0 Then
                    .Item("Date1", R).ErrorText = "Từ ngày phải <= đến ngày."
                    aReturn = False
                End If
                ' A Date1 before the document date is flagged on the cell and also on the document
                ' date control. For example, a document dated the 10th with Date1 on the 8th gives
                ' -2.
                If DateDiff(DateInterval.Day, cldDocumentDate.Value, CDate(.Item("Date1", R).Value)) < 0 Then
                    .Item("Date1", R).ErrorText = "Lịch SX phải sau ngày Ngày lập LSX"
                    AP_Err.SetError(cldDocumentDate, .Item("Date1", R).ErrorText)
                    aReturn = False
                End If
                ' When the units are the same but the two quantities differ, QtyCalcF is called
                ' for the InvQty column of this row. This runs even on rows already flagged.
                If .Item("InvQty", R).Value <> .Item("VolQty", R).Value AndAlso IsSameUMF(R) Then
                    QtyCalcF("InvQty", R)
                End If
            Next : End With : If Not aReturn Then sptDetail.SelectedTabIndex = 0
        Return aReturn
    End Function
    ''' <summary>
    ''' Runs the same checks as RequiredCellF on dgvS, without the non-admin quantity checks and
    ''' with an extra fixed-factor recalculation. Failures select tab 2.
    ''' </summary>
    Private Function RequiredCellS() As Boolean
        Dim aReturn As Boolean = True
        With dgvS : .ErrorClear()
            For R As Integer = 0 To .RowCount - 1
                If Funs.JS_fIsNull(.Item("FItemID", R).Value, "").Equals("") AndAlso R = .RowCount - 1 Then Continue For
                If Funs.JS_fIsNull(.Item("FItemID", R).Value, "").Equals("") Then
                    .Item("FItemID", R).ErrorText = "Ô này bắt buộc nhập."
                    aReturn = False
                End If
                If .Item("Factor", R).Value <= 0 Then
                    .Item("Factor", R).ErrorText = "Ô này bắt buộc nhập."
                    aReturn = False
                End If
                If .Item("Factor", R).Value = 1 AndAlso Not IsSameUMS(R) Then
                    .Item("Factor", R).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("Factor").Visible = True
                    aReturn = False
                End If
                If Funs.JS_fC01(.Item("IsColor", R).Value) = 1 Then
                    If Funs.JS_fIsNull(.Item("FColorID", R).Value, "").Equals("") Then
                        .Item("FColorID", R).ErrorText = "Ô này bắt buộc nhập."
                        aReturn = False
                    End If
                End If
                If Funs.JS_fC01(.Item("IsSize", R).Value) = 1 Then
                    If .Item("FItemSize", R).Value = 0 Then
                        .Item("FItemSize", R).ErrorText = "Ô này bắt buộc nhập."
                        aReturn = False
                    End If
                End If
                If DateDiff(DateInterval.Day, CDate(.Item("Date1", R).Value), CDate(.Item("Date2", R).Value)) < 0 Then
                    .Item("Date1", R).ErrorText = "Từ ngày phải <= đến ngày."
                    aReturn = False
                End If
                If DateDiff(DateInterval.Day, cldDocumentDate.Value, CDate(.Item("Date1", R).Value)) < 0 Then
                    .Item("Date1", R).ErrorText = "Lịch SX phải sau ngày Ngày lập LSX"
                    AP_Err.SetError(cldDocumentDate, .Item("Date1", R).ErrorText)
                    aReturn = False
                End If

                If .Item("InvQty", R).Value <> .Item("VolQty", R).Value AndAlso IsSameUMS(R) Then
                    QtyCalcS("InvQty", R) 'ma kho bang ma TT => Tự động tính ra
                End If
                ' For fixed-factor rows, a gap greater than 1 between InvQty × Factor and VolQty
                ' triggers a recalculation. For example, InvQty 10 and Factor 2.5 give 25: VolQty
                ' 24 leaves a gap of 1 and is kept, while VolQty 23 leaves a gap of 2 and is
                ' recalculated.
                If CBool(.Item("IsFixedFactor", R).Value) AndAlso Funs.JS_fABS(CDec(.Item("InvQty", R).Value * .Item("Factor", R).Value - .Item("VolQty", R).Value)) > 1 Then
                    QtyCalcS("InvQty", R)
                End If
            Next : End With : If Not aReturn Then sptDetail.SelectedTabIndex = 2
        Return aReturn
    End Function
    ''' <summary>
    ''' Checks the material rows in dgvM using MItemID, MColorID and MItemSize instead of the
    ''' product columns. Failures select tab 1.
    ''' </summary>
    Private Function RequiredCellM() As Boolean
        Dim aReturn As Boolean = True
        With dgvM : .ErrorClear()
            For R As Integer = 0 To .RowCount - 1
                If Funs.JS_fIsNull(.Item("MItemID", R).Value, "").Equals("") AndAlso R = .RowCount - 1 Then Continue For
                If Funs.JS_fIsNull(.Item("MItemID", R).Value, "").Equals("") Then
                    .Item("MItemID", R).ErrorText = "Ô này bắt buộc nhập."
                    aReturn = False
                End If
                If .Item("Factor", R).Value <= 0 Then
                    .Item("Factor", R).ErrorText = "Ô này bắt buộc nhập."
                    aReturn = False
                End If
                If .Item("Factor", R).Value = 1 AndAlso Not IsSameUMM(R) Then
                    .Item("Factor", R).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("Factor").Visible = True
                    aReturn = False
                End If
                If Funs.JS_fC01(.Item("IsColor", R).Value) = 1 Then
                    If Funs.JS_fIsNull(.Item("MColorID", R).Value, "").Equals("") Then
                        .Item("MColorID", R).ErrorText = "Ô này bắt buộc nhập."
                        aReturn = False
                    End If
                End If
                If Funs.JS_fC01(.Item("IsSize", R).Value) = 1 Then
                    If .Item("MItemSize", R).Value = 0 Then
                        .Item("MItemSize", R).ErrorText = "Ô này bắt buộc nhập."
                        aReturn = False
                    End If
                End If
                If Not JS_IsAdmin Then
                    ' Unlike products, material quantities must be positive for non-admin users,
                    ' with no exception for scrap.
                    If .Item("InvQty", R).Value <= 0 Then
                        .Item("InvQty", R).ErrorText = "Ô này bắt buộc nhập."
                        aReturn = False
                    End If
                    If .Item("VolQty", R).Value <= 0 Then
                        .Item("VolQty", R).ErrorText = "Ô này bắt buộc nhập."
                        aReturn = False
                    End If
                End If
                If DateDiff(DateInterval.Day, CDate(.Item("Date1", R).Value), CDate(.Item("Date2", R).Value)) < 0 Then
                    .Item("Date1", R).ErrorText = "Từ ngày phải <= đến ngày."
                    aReturn = False
                End If
                If DateDiff(DateInterval.Day, cldDocumentDate.Value, CDate(.Item("Date1", R).Value)) < 0 Then
                    .Item("Date1", R).ErrorText = "Lịch cung ứng NVL phải sau Ngày lập LSX"
                    AP_Err.SetError(cldDocumentDate, .Item("Date1", R).ErrorText)
                    aReturn = False
                End If
                ' When the units are the same but the two quantities differ, QtyCalcM is called
                ' for the InvQty column of this row.
                If .Item("InvQty", R).Value <> .Item("VolQty", R).Value AndAlso IsSameUMM(R) Then
                    QtyCalcM("InvQty", R)
                End If
            Next : End With : If Not aReturn Then sptDetail.SelectedTabIndex = 1
        Return aReturn
    End Function

#End Region
#End Region


#End Region


End Class
