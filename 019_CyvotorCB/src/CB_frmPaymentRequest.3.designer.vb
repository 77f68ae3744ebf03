Partial Class CB_frmPaymentRequest
    Inherits Cyvotor.Libs.JS_Form

End Class
