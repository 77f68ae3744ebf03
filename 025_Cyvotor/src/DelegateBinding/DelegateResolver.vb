Imports StartupHooks.Initializer
Imports System.Reflection

Namespace DelegateBinding
    Friend Class DelegateResolver
        Friend Shared SourceModule As [Module]
        Friend Delegate Sub ObjectCallback(ByVal o As Object)

        Shared Sub New()
            Initialize()
            SourceModule = GetType(DelegateResolver).Assembly.ManifestModule
        End Sub

        Public Sub New()
            Initialize()
        End Sub

        Friend Shared Sub BindDelegates(ByVal typemdt As Int32)
            Dim t As Type = SourceModule.ResolveType(&H2000000 + typemdt)

            For Each fld As FieldInfo In t.GetFields()

                ' Adding 0x06000000 to a field token gives a MemberRef token, e.g. field
                ' 0x04000005 resolves 0x0A000005.
                Dim m As MethodInfo = CType(SourceModule.ResolveMethod(CInt(fld.MetadataToken + &H6000000)), MethodInfo)

                ' t must be a delegate type and every field Shared, since SetValue gets no
                ' instance.
                fld.SetValue(Nothing, System.Delegate.CreateDelegate(t, m))

            Next

        End Sub

    End Class

End Namespace
