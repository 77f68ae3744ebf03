' Extends the shared context menu so that a menu click opens an account ledger report for the
' entry currently selected in MenuRun. The click handler copies the report settings into a new
' JS_MenuRun, saves the account filter under its SessionID, and runs a stored procedure through
' RunSP14. The report opens only when that procedure succeeds.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.clsConn
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR
Imports Cyvotor.ALL
Imports Cyvotor.ALL.CF_AccountSelect

<System.ComponentModel.ToolboxItem(False)> _
Public Class TX_ContextMenu
    Inherits JS_ContextMenu

#Region "Sub, Functions"
    Public Sub New()
        MyBase.New()

    End Sub

    ''' <summary>
    ''' The account filter is saved under zFR.SessionID before RunSP14 runs, and RunSP14 passes that
    ''' same SessionID to the procedure.
    ''' </summary>
    Private Sub Me_MenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MenuClick
        Dim zFR As New JS_MenuRun
        With zFR
            .Load(MenuRun.ReportID)
            .ModuleID = "GJ"
            .ReportID = "GJY14.2"
            .EntryID = MenuRun.EntryID
            .iOption = 2
            ' The table name uses JS_OutputName, the same value RunSP14 passes as @OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_GJ_tmpAccountLedger]"
            .OptionText = "Tài khoản: " & zFR.EntryID.ToString
        End With

        With New CF_AccountSelect
            .CFID = "AccountID"
            .AccountID = zFR.EntryID
            ' Tag GAT3 saves the filter with Save2, and every other tag uses Save4.
            Select Case sender.Tag
                Case "GAT3"
                    .Save2(zFR.SessionID)
                Case Else
                    .Save4(zFR.SessionID)
            End Select
        End With

        ' Only GAT1 and GAT3 run the procedure and open the report; any other tag just saves the
        ' filter.
        Select Case sender.Tag
            Case "GAT1", "GAT3"
                If RunSP14(zFR) Then
                    MenuFR.JS_MenuFR(zFR)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Returns True only when ExecuteNonQuery finishes without an exception. Any error is shown to
    ''' the user and leaves the result False.
    ''' </summary>
    Public Function RunSP14(ByVal _FR As JS_MenuRun) As Boolean
        Dim zRetValue As Boolean = False

        Dim cnn As New SqlConnection(AP_Code.CNN)
        Dim cmd As New SqlCommand

        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()

                .CommandType = CommandType.StoredProcedure
                .CommandText = "GJ_rptAccountLedger"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)

                .ExecuteNonQuery()
            End With

            zRetValue = True

        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' This runs even when Open fails, so the connection and command are always released.
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try

        Return zRetValue
    End Function
#End Region

End Class
