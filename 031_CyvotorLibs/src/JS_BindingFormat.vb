Imports System.ComponentModel

''' <summary>
''' Every binding of these controls is made with formatting enabled. Such a binding that meets an empty column (DBNull)
''' for a value-typed property such as Checked or Value shows its NullValue, or else leaves the control's value as it
''' is: so the framework does, and the screens set that value themselves after adding a row. Mono's Binding keeps
''' neither the flag nor this rule and fails there, so the value is handed to it here.
''' </summary>
Friend Module JS_BindingFormat
    Friend Sub Watch(ByVal _Control As Control)
        AddHandler _Control.DataBindings.CollectionChanged, AddressOf Bindings_Changed
    End Sub
    Private Sub Bindings_Changed(ByVal sender As Object, ByVal e As CollectionChangeEventArgs)
        Dim _Binding As Binding = TryCast(e.Element, Binding)
        If e.Action = CollectionChangeAction.Add AndAlso _Binding IsNot Nothing Then
            RemoveHandler _Binding.Format, AddressOf Binding_Format
            AddHandler _Binding.Format, AddressOf Binding_Format
        End If
    End Sub
    Private Sub Binding_Format(ByVal sender As Object, ByVal e As ConvertEventArgs)
        If Not IsDBNull(e.Value) OrElse Not e.DesiredType.IsValueType Then Exit Sub
        Dim _Binding As Binding = CType(sender, Binding)
        If _Binding.NullValue IsNot Nothing Then
            e.Value = _Binding.NullValue
        Else
            e.Value = TypeDescriptor.GetProperties(_Binding.Control)(_Binding.PropertyName).GetValue(_Binding.Control)
        End If
    End Sub
End Module
