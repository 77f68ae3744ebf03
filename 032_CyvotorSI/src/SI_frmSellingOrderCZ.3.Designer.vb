Partial Class SI_frmSellingOrderCZ
    Inherits Cyvotor.Libs.JS_Form

End Class
