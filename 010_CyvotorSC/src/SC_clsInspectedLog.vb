' Reads and writes log entries for one MRowID through two stored procedures. DataLoad fills
' DataList, and Save sends MRowID, Remarks, IsInSpected and UserID, then returns the result of
' JS_fExecuteNonQuery.
Imports Cyvotor.Libs

Public Class SC_clsInspectedLog
    Public Property MRowID As String
    Public Property Remarks As String
    ''' <summary>
    ''' This is a Byte here, while SC_clsImportExport holds an Integer that can be -1.
    ''' </summary>
    Public Property IsInSpected As Byte
    Public Property UserID As String
    Public Property DataList As DataTable

    Public Sub DataLoad()
        Dim _Fields() As String = {"@MRowID"}
        Dim _Values() As Object = {MRowID}

        If DataList Is Nothing Then DataList = New DataTable
        DataList = Libs.Data.JS_fReturnDataTable("SC_spInspectedLog_Load", _Fields, _Values, True)
    End Sub

    Public Function Save() As Boolean
        ' UserID is sent as @CreatorID, so set all four properties before calling Save.
        Dim _Fields() As String = {"@MRowID", "@Remarks", "@IsInSpected", "@CreatorID"}
        Dim _Values() As Object = {MRowID, Remarks, IsInSpected, UserID}

        Save = Libs.Data.JS_fExecuteNonQuery("SC_spInspectedLog_Save", _Fields, _Values, True)
    End Function
End Class
