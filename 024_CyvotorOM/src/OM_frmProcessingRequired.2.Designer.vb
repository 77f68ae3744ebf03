Partial Class OM_frmProcessingRequired
    Inherits Cyvotor.Libs.JS_Form

End Class
