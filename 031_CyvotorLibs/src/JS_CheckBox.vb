Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.ComponentModel
Public Class JS_CheckBox
    Inherits CheckBox

    Public Sub New()
        ' Tab skips this box, but it still responds to clicks.
        TabStop = False
        AddHandler DataBindings.CollectionChanged, AddressOf DataBindings_CollectionChanged
    End Sub

    ''' <summary>
    ''' A null field (a row just added) leaves the box as it is, as the framework's formatting binding
    ''' does; Mono's binding would throw on converting it.
    ''' </summary>
    Private Sub DataBindings_CollectionChanged(ByVal sender As Object, ByVal e As CollectionChangeEventArgs)
        If e.Action = CollectionChangeAction.Add Then AddHandler CType(e.Element, Binding).Format, AddressOf Binding_Format
    End Sub
    Private Sub Binding_Format(ByVal sender As Object, ByVal e As ConvertEventArgs)
        If e.Value Is DBNull.Value Then e.Value = Checked
    End Sub

    <Category("Welvotro"), Description("Cho phép Lock/Unlock khi chuyển Status")> _
    Public Property LockedEdit() As Boolean = False

End Class
