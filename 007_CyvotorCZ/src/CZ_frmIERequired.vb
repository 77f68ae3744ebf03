' On load, the form builds a report request, runs the stored procedure CZ_rptIERequired for the
' current session and output name, and only if that succeeds passes the request to the menu report
' runner and returns OK.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.FR.MenuFR
Imports System.Data.SqlClient
Public Class CZ_frmIERequired
    ''' <summary>
    ''' Returns True only when the procedure finishes; any exception is shown as a message and gives
    ''' False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim f As Boolean = False
        Dim c As New SqlCommand
        Dim n As New SqlConnection(AP_Code.CNN())
        Try
            n.Open()
            With c
                .Connection = n
                ' A timeout of zero sets no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptIERequired"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            f = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            n.Close() : n.Dispose() : c.Dispose()
        End Try
        Return f
    End Function
    Private Sub Print()
        Dim _FR As New JS_MenuRun
        With _FR
            .ModuleID = "CZ"
            .ReportID = MenuRun.ReportID
            .iOption = JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt
            .SessionID = MenuRun.SessionID
            .EmailList = MenuRun.EmailList
            ' Uses the same JS_OutputName passed as @OutputName, so "ABC" reads
            ' [zABC_CZ_tmpIERequired].
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpIERequired]"
        End With
        ' On failure, nothing is shown and DialogResult stays unset.
        If RunSP(_FR) = True Then
            FR.MenuFR.JS_MenuFR(_FR)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call Print()
    End Sub
End Class
