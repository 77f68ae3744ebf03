' Drives the purchasing item form's detail grid and header combo boxes. When a grid cell is
' edited, the handler fills in item defaults or sends the row to the matching calculation:
' quantity, amount, discount, excise, import tax or VAT. The shared _IsCalculating flag stops cell
' writes made during a calculation from starting another pass. A new exchange rate reworks every
' row from InvCost and then refreshes the grid summary. Header combos copy vendor, invoice-object,
' transporter and branch details into the form's fields, and rows are added automatically once the
' last row has an item or when an empty grid is entered.
Imports System.ComponentModel

Imports Cyvotor.Libs
Imports Cyvotor.Libs.ComboCF
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Message

Partial Public Class PI_frmPurchasingItem
    Inherits JS_Form

#Region "Private Method"
    ''' <summary>
    ''' 增值稅計算
    ''' </summary>
    ''' <param name="_ColName">套用增值稅欄位名稱</param>
    ''' <param name="_iRow">套用增值稅欄位所在行Index</param>
    ''' <remarks></remarks>
    Private Sub VATCalc(ByVal _ColName As String, _
                            ByVal _iRow As Integer)

        ' VATCalc is reached from dgvDetail_CellValueChanged with _IsCalculating already set, so
        ' the cells it writes here do not set off further calculations.
        With dgvDetail
            Select Case _ColName
                ' A changed VAT code recomputes VAT on the base-currency net amount:
                ' before-discount minus discount plus excise plus import tax. For example, 1000 -
                ' 100 + 50 + 0 gives 950 as the amount passed to JS_VATCalc.
                Case "VATID"
                    Dim _VATCalc As New JS_VATCalc
                    _VATCalc.VATID = JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    _VATCalc.AmtCalcVAT = CDec(.Item("BaseAmtBefDisc", _iRow).Value _
                                               - .Item("BaseAmtDisc", _iRow).Value _
                                               + .Item("ExciseBaseAmt", _iRow).Value _
                                               + .Item("ImpTaxBaseAmt", _iRow).Value)
                    _VATCalc.IsOrgl = False '使用本位幣金額
                    _VATCalc.Calc()

                    ' JS_VATCalc returns three figures, and they are written to the three base
                    ' columns so that the foreign-currency block below can convert them.
                    .Item("BaseAmtBefVAT", _iRow).Value = _VATCalc.AmtBefVAT
                    .Item("BaseAmtVAT", _iRow).Value = _VATCalc.AmtVAT
                    .Item("BaseAmtAftVAT", _iRow).Value = _VATCalc.AmtAftVAT
                ' A typed VAT amount keeps BaseAmtBefVAT and only rebuilds the after-VAT total.
                ' For example, 950 before VAT plus a typed 95 gives 1045.
                Case "BaseAmtVAT", _
                    "OrglAmtVAT"
                    ' A foreign VAT amount is first turned into base currency at the form's
                    ' currency and rate, so the base total stays consistent with what was typed.
                    If _ColName = "OrglAmtVAT" Then .Item("BaseAmtVAT", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text, CDec(.Item("OrglAmtVAT", _iRow).Value), nudOrglRate.Value)
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value _
                                                   + .Item("BaseAmtVAT", _iRow).Value
            End Select
            ' This always runs, whichever column changed. The foreign-currency VAT figures are
            ' rebuilt from the base-currency ones at the current rate, except a typed OrglAmtVAT,
            ' which is kept (BaseAmtVAT was converted from it above).
            .Item("OrglAmtBefVAT", _iRow).Value = JS_fBase2Orgl(cmbOrglID.Text, CDec(.Item("BaseAmtBefVAT", _iRow).Value), _
                                                 nudOrglRate.Value)
            If _ColName <> "OrglAmtVAT" Then .Item("OrglAmtVAT", _iRow).Value = JS_fBase2Orgl(cmbOrglID.Text, CDec(.Item("BaseAmtVAT", _iRow).Value), _
                                                 nudOrglRate.Value)
            ' The foreign after-VAT total adds the two foreign cells rather than converting the
            ' base total, so a typed OrglAmtVAT is carried into it unchanged.
            .Item("OrglAmtAftVAT", _iRow).Value = .Item("OrglAmtBefVAT", _iRow).Value _
                                           + .Item("OrglAmtVAT", _iRow).Value
        End With
    End Sub
    

#End Region

#Region "Entry Event"
    ''' <summary>
    ''' 原幣匯率變動，原幣金額計算
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub nudOrglRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudOrglRate.ValueChanged
        ' In view mode or lower nothing is recalculated, so the rate can be loaded without
        ' touching the stored amounts.
        If Status <= JS_eStatus.View Then Exit Sub
        Dim _i As Integer
        ' The flag keeps the many cell writes made by AmtCalc from re-entering
        ' dgvDetail_CellValueChanged. Finally clears the flag even if a row throws.
        _IsCalculating = True
        Try
            For _i = 0 To dgvDetail.RowCount - 1
                ' Each row is reworked from its InvCost unit cost, so the foreign and base amounts
                ' follow the new rate.
                AmtCalc("InvCost", _i) '使用成本計算
            Next
        Finally
            _IsCalculating = False
        End Try
        ' The summary is refreshed once after all rows are done, not once per row.
        dgvDetail.Summary()
    End Sub
#Region "Grid"
    ''' <summary>
    ''' 倉別選擇，庫位重新載入
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvDetail_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellEnter
        ' The location list belongs to the column and is shared by every row, so it is reloaded
        ' for the row's own StoreID each time a LocationID cell is entered.
        Dim _colLocationID As JS_GridColComboEx
        Dim _strStoreID As String
        If Status <= JS_eStatus.View Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub '防止點標頭行時異常
        If e.ColumnIndex < 0 Then Exit Sub '防止點標頭行時異常
        With dgvDetail
            If Not .Columns(e.ColumnIndex).Name.Equals("LocationID") Then Exit Sub
            ' A row with no store yet passes its raw cell value straight to the list loader.
            _strStoreID = .Item("StoreID", e.RowIndex).Value
            _colLocationID = CType(.Columns("LocationID"), JS_GridColComboEx)
            JS_sCFLocationList(_colLocationID, _strStoreID, True)
        End With
    End Sub
    ''' <summary>
    ''' 金額及數量相關欄位動態計算
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvDetail_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        ' Any runtime error jumps to ErrorHandle, which clears _IsCalculating so that later edits
        ' still calculate.
        On Error GoTo ErrorHandle
        Dim _colComBox As JS_GridColComboEx
        If e.ColumnIndex < 0 Then Exit Sub '防止點標頭行時異常
        If Status <= JS_eStatus.View Then Exit Sub
        With dgvDetail
            ' Value changes raised while there is no current cell, such as while the grid is being
            ' filled, are ignored.
            If .CurrentCell Is Nothing Then Exit Sub
            Select Case .Columns(e.ColumnIndex).Name
                ' Choosing an item copies its master data from the selected combo row into this
                ' grid row.
                Case "ItemID"
                    _colComBox = .Columns(e.ColumnIndex)
                    If _colComBox.SelectedIndex < 0 Then Exit Sub '離開欄位成本金額為0,離開欄位會異動之欄位，重新計算時，只會依0計算，因問題需求重新計算一次
                    .Item("ItemName", e.RowIndex).Value = _colComBox.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = _colComBox.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = _colComBox.ColValue("VolUMID")
                    .Item("PkgUMID", e.RowIndex).Value = _colComBox.ColValue("PkgUMID")
                    ' A store set on the selected profile (StoreID1) overrides the item's own
                    ' default store.
                    If cmbProfileID.ColValue("StoreID1").Equals("") Then
                        .Item("StoreID", e.RowIndex).Value = _colComBox.ColValue("StoreID")
                    Else
                        .Item("StoreID", e.RowIndex).Value = cmbProfileID.ColValue("StoreID1")
                    End If
                    .Item("VATID", e.RowIndex).Value = _colComBox.ColValue("InVATID")
                    .Item("InvAcctID", e.RowIndex).Value = _colComBox.ColValue("InvAcctID")
                    .Item("iItem", e.RowIndex).Value = _colComBox.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = _colComBox.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = _colComBox.ColValue("IsSize")

                    .Item("IsFixedFactor", e.RowIndex).Value = _colComBox.ColValue("IsFixedFactor")
                    .Item("Factor", e.RowIndex).Value = _colComBox.ColValue("Factor")
                    '不是使用固定換算比例，並且不是相同單位，可更動Factor，其餘不能修改
                    .Item("Factor", e.RowIndex).ReadOnly = Not (Not CBool(.Item("IsFixedFactor", e.RowIndex).Value) _
                                                                AndAlso Not IsSameUM(e.RowIndex))

                    BuyPrice(e.RowIndex, False)
                Case "ColorID", "ItemSize"
                    ' Only ColorID reads dimension data; ItemSize goes straight to BuyPrice.
                    If .Columns(e.ColumnIndex).Name.Equals("ColorID") Then
                        '查規格尺寸比，取負傷權比例
                        _colComBox = .Columns(e.ColumnIndex)
                        If _colComBox.SelectedIndex < 0 Then Exit Sub '離開欄位成本金額為0,離開欄位會異動之欄位，重新計算時，只會依0計算，因問題需求重新計算一次

                        .Item("IsDimension", e.RowIndex).Value = _colComBox.ColValue("IsDimension")
                        .Item("Acreage", e.RowIndex).Value = _colComBox.ColValue("Acreage")
                        ' For dimensioned items with a positive area, Factor becomes its
                        ' reciprocal and is locked. For example, an Acreage of 4 gives a Factor of
                        ' 0.25.
                        If CBool(.Item("IsDimension", e.RowIndex).Value) AndAlso _
                           CBool(.Item("Acreage", e.RowIndex).Value > 0) Then
                            ' This write raises CellValueChanged for Factor and, since
                            ' _IsCalculating is not set here, runs QtyCalc for the row.
                            .Item("Factor", e.RowIndex).Value = 1 / .Item("Acreage", e.RowIndex).Value
                            .Item("Factor", e.RowIndex).ReadOnly = True
                        End If
                    End If
                    BuyPrice(e.RowIndex, False)
                    '數量及匯率計算
                    '金額計算都去算成本
                    '折扣計算
                    '從價稅計算
                    '關稅計算
                Case "Factor", "InvQty", "VolQty", _
                     "InvCost", "VolCost", "OrglAmtBefDisc", _
                     "DiscPercent", "OrglAmtDisc", _
                     "ExcisePercent", "ExciseOrglAmt", "ExciseBaseAmt", _
                     "ImpTaxPercent", "ImpTaxOrglAmt", "ImpTaxBaseAmt", _
                     "VATID", "BaseAmtVAT", "OrglAmtVAT"
                    ' Cells written by the calculation methods raise this event again; while the
                    ' flag is set those nested events leave at once.
                    If _IsCalculating Then
                        Exit Sub '如果目前已經計算中，就跳出，防止遞迴重複計算迴圈
                    Else
                        _IsCalculating = True
                    End If
                    ' Each helper receives the edited column's name, so it knows which figure of
                    ' its group was typed and which ones to derive.
                    Select Case .Columns(e.ColumnIndex).Name
                        Case "Factor", "InvQty", "VolQty"
                            QtyCalc(.Columns(e.ColumnIndex).Name, e.RowIndex)
                        Case "InvCost", "VolCost", "OrglAmtBefDisc"
                            AmtCalc(.Columns(e.ColumnIndex).Name, e.RowIndex)
                        Case "DiscPercent", "OrglAmtDisc"
                            DiscCalc(.Columns(e.ColumnIndex).Name, e.RowIndex)
                        Case "ExcisePercent", "ExciseOrglAmt", "ExciseBaseAmt"
                            ExciseCalc(.Columns(e.ColumnIndex).Name, e.RowIndex)
                        Case "ImpTaxPercent", "ImpTaxOrglAmt", "ImpTaxBaseAmt"
                            ImpTaxCalc(.Columns(e.ColumnIndex).Name, e.RowIndex)
                        Case "VATID", "BaseAmtVAT", "OrglAmtVAT"
                            VATCalc(.Columns(e.ColumnIndex).Name, e.RowIndex)
                    End Select
                    ' The flag is cleared only on this normal path; an error path clears it in
                    ' ErrorHandle.
                    _IsCalculating = False '計算完成時，再回復原狀
            End Select
        End With
        Exit Sub
        '發生錯誤時,需回復為正常狀態,不再計算
ErrorHandle:
        _IsCalculating = False
        Subs.JS_sShowAlert(Err.Description, "Thông báo")
        Exit Sub
    End Sub
    ''' <summary>
    ''' 判斷兩個單位是否相同
    ''' </summary>
    ''' <param name="_Row">判斷的gridrow'</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function IsSameUM(ByVal _Row As Integer) As Boolean
        ' Null units count as empty strings, so two empty units compare as the same.
        With dgvDetail
            Return CBool(JS_fIsNull(.Item("InvUMID", _Row).Value, "").Equals(JS_fIsNull(.Item("VolUMID", _Row).Value, "")))
        End With
    End Function
    ''' <summary>
    ''' 最後一行資料，欄位更更動時，會自動AddRow()
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvDetail_CellValidated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        ' A row is added automatically only from the last row.
        If Status <= JS_eStatus.View Then Exit Sub
        With dgvDetail
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            ' The last row must have a non-null, non-empty ItemID, so validating an empty trailing
            ' row never adds another.
            If Not (.Item("ItemID", e.RowIndex).Value IsNot DBNull.Value AndAlso _
                Not .Item("ItemID", e.RowIndex).Value = "") Then Exit Sub

            ' DataAddRow keeps a blank row at the end of the grid for the next entry.
            DataAddRow()
        End With
    End Sub
    ''' <summary>
    ''' 因跨行，無法觸發Enter事件，從新新增一列
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvDetail.Click
        ' This acts only on an empty grid, and only when BefDetail returns True, so the header
        ' checks come before the first row exists.
        If Status <= JS_eStatus.View Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRow()
    End Sub

    ''' <summary>
    ''' 因跨行，無法觸發Enter事件，從新新增一列
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvDetail_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvDetail.Enter
        ' This is the same rule as dgvDetail_Click; between them the first row appears however the
        ' grid is reached.
        If Status <= JS_eStatus.View Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRow()
    End Sub
#End Region
#End Region

#Region "Combobox"
    Private Sub cmbBranchID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBranchID.SelectedIndexChanged
        If Status <= JS_eStatus.View Then Exit Sub
        ' A non-empty DevAddress from JS_Signer takes priority over the branch address, and only
        ' in that case is the receiver filled as well.
        Dim _JS_Signer As New JS_Signer
        If _JS_Signer.DevAddress.Equals("") Then
            txtDevAddress.Text = cmbBranchID.ColValue("BranchAddress")
        Else
            txtDevAddress.Text = _JS_Signer.DevAddress
            txtDevReceiver.Text = _JS_Signer.Receiver
        End If
    End Sub
    Private Sub cmbVenObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVenObjectID.SelectedIndexChanged
        ' The name is shown before the status check, so it also updates in view mode.
        txtVenObjectName.Text = cmbVenObjectID.ColValue(1)
        If Status <= JS_eStatus.View Then Exit Sub
        ' The vendor's defaults (invoice object, payment, nation, analysis codes) are copied only
        ' in edit states.
        cmbInvObjectID.Text = cmbVenObjectID.Text
        cmbPaymentID.Text = cmbVenObjectID.ColValue("PaymentID")
        cmbDevNationID.Text = cmbVenObjectID.ColValue("NationID")
        txtDevName.Text = txtVenObjectName.Text
        cmbACode1ID.Text = cmbVenObjectID.ColValue("ACode1ID")
        cmbACode2ID.Text = cmbVenObjectID.ColValue("ACode2ID")
        cmbACode3ID.Text = cmbVenObjectID.ColValue("ACode3ID")
        cmbACode4ID.Text = cmbVenObjectID.ColValue("ACode4ID")
        cmbACode5ID.Text = cmbVenObjectID.ColValue("ACode5ID")
        ' Whenever lblPOID holds text, a vendor change clears every detail row from _dtD.
        If Not lblPOID.Text.Equals("") Then
            _dtD.Rows.Clear()
        End If
    End Sub
    Private Sub cmbInvObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInvObjectID.SelectedIndexChanged
        ' As with the vendor, the display name updates in every mode, and the invoice details are
        ' copied only in edit states.
        txtInvObjectName.Text = cmbInvObjectID.ColValue(1)
        If Status <= JS_eStatus.View Then Exit Sub
        txtInvName.Text = cmbInvObjectID.ColValue("ObjectName")
        txtInvAddress.Text = cmbInvObjectID.ColValue("Address")
        txtTaxCode.Text = cmbInvObjectID.ColValue("TaxCode")
        txtInvBuyer.Text = cmbInvObjectID.ColValue("Buyer")
        txtInvForm.Text = cmbInvObjectID.ColValue("InvForm")
        txtInvCode.Text = cmbInvObjectID.ColValue("InvCode")
        txtInvSeri.Text = cmbInvObjectID.ColValue("InvSeri")
        cmbDebtAcctID.Text = cmbInvObjectID.ColValue("DebtPayAcctID")
        ' The IsOversea column value is converted directly to the import check box state.
        chkIsImport.Checked = cmbInvObjectID.ColValue("IsOversea")
    End Sub
    Private Sub cmbVenObjectID_DataChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVenObjectID.DataChanged
        ' A change to the vendor list's data reloads the invoice-object list as well.
        cmbInvObjectID.ReLoad()
    End Sub
    Private Sub cmbTransporterID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTransporterID.SelectedIndexChanged
        ' The name shows in every mode, while driver and truck are copied only when editing.
        txtTransporterName.Text = cmbTransporterID.ColValue(1)
        If Status <= JS_eStatus.View Then Exit Sub
        txtDevDriver.Text = cmbTransporterID.ColValue("Driver")
        txtDevTruck.Text = cmbTransporterID.ColValue("RegisterNo")
    End Sub
    Private Sub cmbBuymanID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBuymanID.SelectedIndexChanged
        txtSalemanName.Text = cmbBuymanID.ColValue(1)
    End Sub
    Private Sub nudiData_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiData.ValueChanged
        ' Each numeric code is shown as a name looked up in the system list for its category, here
        ' "iData".
        txtiDataName.Text = JS_fSystemListGet("iData", nudiData.Value.ToString)
    End Sub
    Private Sub nudiApp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiApp.ValueChanged
        txtiAppName.Text = JS_fSystemListGet("iApp", nudiApp.Value.ToString)
    End Sub
    Private Sub nudiStatus_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiStatus.ValueChanged
        txtiStatusName.Text = JS_fSystemListGet("iPIStatus", nudiStatus.Value.ToString)
    End Sub
    Private Sub cmbPaymentID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPaymentID.SelectedIndexChanged
        txtPaymentName.Text = cmbPaymentID.ColValue(1)
    End Sub
    Private Sub cmbOrglID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrglID.SelectedIndexChanged
        ' The rate is loaded only in edit states. Changing nudOrglRate.Value raises its
        ' ValueChanged event, which reworks every row.
        If Status <= JS_eStatus.View Then Exit Sub

        nudOrglRate.Value = cmbOrglID.ColValue("ToDayRate")
        ' The base currency always uses rate 1 and locks the rate box; other currencies start from
        ' ToDayRate and can be edited.
        If String.Compare(cmbOrglID.Text, _AP.BaseID) = 0 Then
            nudOrglRate.Value = 1
            nudOrglRate.Enabled = False
        Else
            nudOrglRate.Enabled = True
        End If
    End Sub
#End Region
End Class
