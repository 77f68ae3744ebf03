' Supplies the Initialize hook that DelegateLoader calls; both shown bodies are empty.
Imports Cyvotor.IV
Namespace Global.ModuleStartup
Friend Class ModuleInitializer

    Private Shared initialized As Boolean

    Friend Shared Sub Initialize()
    End Sub

    Shared Sub New ()
    End Sub

End Class
End Namespace
