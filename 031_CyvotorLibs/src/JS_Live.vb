' Decides whether a program update is required. It compares the last write time of the running
' executable with the UpdateDate in AP_tblVersion. When the database date is later, it stores that
' row's update path and IsUrl flag in the local [Update] table through JS_sCEExeQuery.
Imports System.IO
Imports System.Windows.Forms

Public Class JS_Live
    Public Function IsRequired() As Boolean
        Dim sSQL As String
        Dim sVersion As String
        Dim sPath As String
        Dim dtLast As DateTime
        Dim fi As FileInfo
        Dim dtNew As DateTime
        Dim iComp As Integer
        Dim bIsUrl As Boolean
        Dim dt As DataTable
        Dim bRes As Boolean = False

        sVersion = Application.ProductVersion
        dt = New DataTable

        fi = New FileInfo(Application.ExecutablePath)
        dtLast = fi.LastWriteTime

        sSQL = "SELECT TOP(1) * FROM dbo.AP_tblVersion"
        dt = JS_fReturnDataTable(sSQL, False)
        If (dt.Rows.Count > 0) Then
            dtNew = dt.Rows(0)("UpdateDate")
        Else
            ' With no version row the two dates are equal, so the comparison gives 0 and
            ' dt.Rows(0) below is never read.
            dtNew = dtLast
        End If
        iComp = DateTime.Compare(dtLast, dtNew)

        If (iComp < 0) Then
            bRes = True
        Else
            bRes = False
        End If

        If bRes Then
            sPath = JS_fIsNull(dt.Rows(0)("UpdatePath"), "")
            bIsUrl = dt.Rows(0)("IsUrl")
            ' Doubling single quotes keeps a path such as O'Neil from ending the SQL string early.
            sSQL = "UPDATE [Update] SET IsUrl=" & JS_fC01(bIsUrl) & ", Path='" & sPath.Replace("'", "''") & "'"
            JS_sCEExeQuery(sSQL)
        End If
        Return bRes
    End Function
End Class
