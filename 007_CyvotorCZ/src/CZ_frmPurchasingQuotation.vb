' On load, the form runs the CZ_rptPurchasingQuotation stored procedure for the current session
' and output name, then opens the report and sets the dialog result to OK. Print builds the report
' settings, RunSP executes the procedure with them, and the report is opened only if that call
' succeeds.
Option Strict On
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.FR
Imports System.Data
Imports System.Data.SqlClient

Public Class CZ_frmPurchasingQuotation
    Public Sub New()
        InitializeComponent()
    End Sub
#Region "Chạy Store"
    ''' <summary>
    ''' Returns True only if the procedure runs without throwing; any exception is shown as a
    ''' message and gives False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim bOK As Boolean = False
        Dim cmd As New SqlCommand
        Dim sqlConn As New SqlConnection(AP_Code.CNN())
        Try
            sqlConn.Open()
            With cmd
                .Connection = sqlConn
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptPurchasingQuotation"

                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            bOK = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Closes and disposes the connection and command whether or not the call failed.
            sqlConn.Close()
            sqlConn.Dispose()
            cmd.Dispose()
        End Try
        Return bOK
    End Function
#End Region
#Region "In báo cáo"
    Private Sub Print()
        Dim FR As New JS_MenuRun
        With FR
            .ModuleID = "CZ"
            ' Joins MenuID and the panel value, so MenuID "X" with value 2 gives "X.2".
            .ReportID = MenuID & "." & JS_Panel1.Value.ToString
            .iOption = JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt
            .SessionID = MenuRun.SessionID
            ' Doubling "]" keeps the output name valid inside the bracketed table name that the
            ' report reads.
            .SQL = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_CZ_tmpPurchasingQuotation]"
        End With
        If RunSP(FR) Then
            MenuFR.JS_MenuFR(FR)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
#End Region
#Region "Form Load"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Print()
    End Sub
#End Region
End Class
