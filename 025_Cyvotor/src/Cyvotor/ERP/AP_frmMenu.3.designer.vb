Namespace Cyvotor.ERP
Partial Class AP_frmMenu
    Inherits Cyvotor.Libs.JS_Form

End Class
End Namespace
