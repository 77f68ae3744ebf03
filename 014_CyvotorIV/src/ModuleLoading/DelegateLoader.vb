' Binds static delegate fields by reflection over this assembly's manifest module, which the
' shared constructor caches before any binding.
Imports Cyvotor.IV
Namespace Global.ModuleLoading
Friend Class DelegateLoader

    Friend Shared LoadedModule As System.Reflection.Module

    Friend Delegate Sub ObjectCallback(ByVal o As Object)


    Friend Shared Sub BindDelegates(ByVal typemdt As Integer)
        ' Adding &H2000000 turns the number into a TypeDef token; the resolved type is used as the
        ' delegate type.
        Dim t As System.Type = LoadedModule.ResolveType(&H2000000 + typemdt)

        Dim f As System.Reflection.FieldInfo
        For Each f in t.GetFields()
            ' A field token plus &H6000000 lands in the MemberRef token range, so each field row
            ' must match a method reference row.
            Dim m As System.Reflection.MethodInfo = CType(LoadedModule.ResolveMethod(f.MetadataToken + &H6000000), System.Reflection.MethodInfo)
            f.SetValue(Nothing, System.Delegate.CreateDelegate(t, m))
        Next
    End Sub

    Public Sub New()
        ModuleStartup.ModuleInitializer.Initialize()
    End Sub

    Shared Sub New ()
        ModuleStartup.ModuleInitializer.Initialize()
        LoadedModule = GetType(DelegateLoader).Assembly.ManifestModule
    End Sub

End Class
End Namespace
