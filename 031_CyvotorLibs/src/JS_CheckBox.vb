Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.ComponentModel
Public Class JS_CheckBox
    Inherits CheckBox

    Public Sub New()
        ' Tab skips this box, but it still responds to clicks.
        TabStop = False
        AddHandler DataBindings.CollectionChanged, AddressOf BindingAdded
    End Sub
    ''' <summary>
    ''' A bound field that holds no value yet (a new row) shows unchecked; Mono's binding cannot turn DBNull into a Boolean.
    ''' </summary>
    Private Sub BindingAdded(ByVal sender As Object, ByVal e As CollectionChangeEventArgs)
        If e.Action = CollectionChangeAction.Add Then AddHandler CType(e.Element, Binding).Format, Sub(s, a) If a.Value Is DBNull.Value Then a.Value = False
    End Sub

    <Category("Welvotro"), Description("Cho phép Lock/Unlock khi chuyển Status")> _
    Public Property LockedEdit() As Boolean = False

End Class
