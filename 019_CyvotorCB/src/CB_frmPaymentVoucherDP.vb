''' <summary>
''' The payment voucher's pick list of open payment requests: the request list of CB_frmReceiptVoucherDR,
''' opened with TransID DP.
''' </summary>
Public Class CB_frmPaymentVoucherDP
    Inherits CB_frmReceiptVoucherDR
End Class
