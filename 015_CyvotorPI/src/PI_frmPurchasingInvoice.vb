Imports Cyvotor.ALL

''' <summary>
''' Purchase invoices received (VP): PI_frmEntry over PI_spPurchasingInvoice; its lines are the lines of the
''' purchase receipts picked in PI_frmPurchasingInvoicePI (PI_spPurchasingInvoiceDetail_PI).
''' </summary>
Public Class PI_frmPurchasingInvoice
    Inherits PI_frmEntry

    Public Sub New()
        MyBase.New()
        SPName = "PI_spPurchasingInvoice"
        DetailFields = New String() {"PIMRowID", "PIDRowID", "ItemID", "InvQty", "InvCost", "OrglAmtBefDisc", "BaseAmtBefDisc", "VATID", "BaseAmtVAT"}
        SelectText = "Chọn phiếu mua hàng"
        Text = "Purchasing Invoice"
    End Sub

    ''' <summary>
    ''' The picker's own list, filtered by this header's object and currency, supplies the receipts.
    ''' Their lines are read back under PIList's SessionID.
    ''' </summary>
    Protected Overrides Sub SelectLines()
        Dim f As New PI_frmPurchasingInvoicePI
        With f
            .MenuAllow = MenuAllow
            ' The header's single object is used as both the vendor and the invoice object.
            .VenObjectID = cmbObjectID.Text
            .InvObjectID = cmbObjectID.Text
            .OrglID = cmbOrglID.Text
            .IsImport = False
            .PIList = New AP_DocumentList
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' If the picked list cannot be saved, no lines are loaded.
            If Not .PIList.Save() Then Exit Sub
            LoadLines("PI_spPurchasingInvoiceDetail_PI", .PIList.SessionID, New String() {}, New Object() {})
            ' The stored list is deleted only after LoadLines returns. On Cancel nothing was
            ' saved, so there is nothing to delete.
            .PIList.Del()
        End With
    End Sub
End Class
