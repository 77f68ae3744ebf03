' On load, builds a report descriptor, runs the CZ_rptPurchasingRequest stored procedure for the
' session and JS_OutputName, and only if it succeeds passes the descriptor to MenuFR.JS_MenuFR and
' sets DialogResult to OK. The descriptor's SQL reads a table named from the same JS_OutputName,
' so both must agree.
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR
Imports Cyvotor.Libs.Subs

Public Class CZ_frmPurchasingRequest    

#Region "Functions & Subs"

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim bRunSP As Boolean
        bRunSP = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptPurchasingRequest"                                
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' Reached only when ExecuteNonQuery did not throw; any exception shows its message and
            ' leaves the result False.
            bRunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return bRunSP
    End Function

    Private Sub Print()
        Dim _FR As New JS_MenuRun
        With _FR
            .ModuleID = "CZ"
            .ReportID = MenuID & "." & JS_Panel1.Value.ToString
            .SessionID = MenuRun.SessionID
            .EmailList = MenuRun.EmailList
            .iOption = JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt
            ' Doubling ] keeps the name inside the bracketed identifier; a name a]b gives
            ' [za]]b_CZ_tmpPurchasingRequest].
            .SQL = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_CZ_tmpPurchasingRequest]"
        End With

        ' On failure the descriptor is dropped and DialogResult stays unchanged.
        If RunSP(_FR) Then 
            MenuFR.JS_MenuFR(_FR)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

#End Region

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Print()
    End Sub
    
End Class
