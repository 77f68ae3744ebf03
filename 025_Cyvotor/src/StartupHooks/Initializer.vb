Namespace StartupHooks
    Friend Class Initializer

        Private Shared initialized As Boolean
        Shared Sub New()
        End Sub
        Public Sub New()
        End Sub
        ''' <summary>
        ''' The body is empty, so calling this changes no state.
        ''' </summary>
        Friend Shared Sub Initialize()
        End Sub
    End Class
End Namespace
