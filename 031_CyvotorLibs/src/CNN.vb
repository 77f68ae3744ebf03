''' <summary>
''' Module fields, readable and writable by any code, hold a port defaulting to 6666, empty
''' SQL-named connection strings and a LAN flag that starts False.
''' </summary>
Public Module CNN
    Public JS_CYVOTORPort As Integer = 6666
    Public JS_CNS As String = ""
    Public JS_CEC As String = ""
    Public JS_WelvoTroIP As String = ""
    Public JS_SQLPort As String = ""
    Public JS_SQLInst As String = ""
    Public JS_SQLLAN As String = ""
    Public JS_SQLServer As String = ""
    Public JS_SQLData As String = ""
    Public JS_SQLLogin As String = ""
    Public JS_SQLPass As String
    Public JS_IsLAN As Boolean = False
End Module
