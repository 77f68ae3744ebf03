Partial Class FA_frmAdjustment
    Inherits Libs.JS_Form

End Class
