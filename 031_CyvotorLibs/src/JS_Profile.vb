' Holds one profile's settings, read from AP_tblProfileList by ProfileID. Both constructors set
' the defaults (iData 1, OrglID "VND", SO_iSOType 1), and the one that takes an ID loads at once.
' DataLoad overwrites those defaults only when a row matches.
Imports System.Data.SqlClient

Public Class JS_Profile
    Public Property ProfileID() As String
    Public Property iData() As Byte
    Public Property OrglID() As String
    Public Property SO_iSOType() As Byte

    Public Sub DataLoad()
        Dim sSQL As String
        Dim dt As DataTable
        sSQL = "SELECT * FROM AP_tblProfileList WHERE (ProfileID=@ProfileID)"
        dt = New DataTable
        dt = Data.JS_fReturnDataTable(sSQL, New String() {"@ProfileID"}, New Object() {ProfileID}, False)
        If dt.Rows.Count > 0 Then
            iData = dt.Rows(0).Item("iData")
            ' A NULL OrglID becomes an empty string, not the "VND" default.
            OrglID = Funs.JS_fIsNull(dt.Rows(0).Item("OrglID"), "")
            SO_iSOType = dt.Rows(0).Item("SO_iSOType")
        End If
    End Sub
    Public Sub New()
        iData = 1
        OrglID = "VND"
        SO_iSOType = 1
    End Sub
    Public Sub New(ByVal sProfileID As String)
        iData = 1
        OrglID = "VND"
        SO_iSOType = 1
        ProfileID = sProfileID
        DataLoad()
    End Sub
End Class
