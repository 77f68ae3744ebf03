' Remotable object whose GetCN method passes an empty name to Data.JS_sConnectString.
Imports Cyvotor.Libs

<System.ComponentModel.ToolboxItem(False)> _
Public Class Welvotro
    Inherits MarshalByRefObject

    Public Function GetCN() As String
        Data.JS_sConnectString("")
        Return ""
    End Function

End Class
