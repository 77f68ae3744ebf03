''' <summary>
''' Purchase cost allocations (PA): PI_frmEntry over PI_spPurchasingAllo; an extra cost (amount, VAT code and
''' basis chosen in PI_frmPurchasingAlloPI) spread over the lines of the purchase receipts picked there
''' (PI_spPurchasingAlloDetail_PI).
''' </summary>
Public Class PI_frmPurchasingAllo
    Inherits PI_frmEntry

    Public Sub New()
        MyBase.New()
        SPName = "PI_spPurchasingAllo"
        DetailFields = New String() {"PIMRowID", "PIDRowID", "ItemID", "InvQty", "OrglAmtBefDisc", "BaseAmtBefDisc", "VATID", "BaseAmtVAT"}
        SelectText = "Chọn phiếu mua hàng phân bổ"
        Text = "Purchasing Allo"
    End Sub

    Protected Overrides Sub SelectLines()
        Dim f As New PI_frmPurchasingAlloPI
        With f
            .MenuAllow = MenuAllow
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            LoadLines("PI_spPurchasingAlloDetail_PI", .RowID, New String() {"@BaseAmtBefVAT", "@VATID", "@iAllo"}, New Object() {.BaseAmtBefVAT, .VATID, .iAllo})
        End With
    End Sub
End Class
