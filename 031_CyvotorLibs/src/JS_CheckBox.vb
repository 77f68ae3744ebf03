Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.ComponentModel
Public Class JS_CheckBox
    Inherits CheckBox

    Public Sub New()
        ' Tab skips this box, but it still responds to clicks.
        TabStop = False
        JS_BindingFormat.Watch(Me)
    End Sub

    <Category("Welvotro"), Description("Cho phép Lock/Unlock khi chuyển Status")> _
    Public Property LockedEdit() As Boolean = False

End Class
