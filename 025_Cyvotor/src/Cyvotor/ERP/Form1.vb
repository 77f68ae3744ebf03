Namespace Cyvotor.ERP
Public Class Form1

    Private Sub JS_Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JS_Button1.Click
        ' Each click calls JS_NewID again, overwriting the label's previous text.
        JS_Label1.Text = Cyvotor.Libs.Funs.JS_NewID()
    End Sub
End Class
End Namespace
