' A report form that, on print, saves the chosen branch and account selections under the form's
' session ID, runs the FA_rptDepreciationLess stored procedure, and passes a JS_MenuRun describing
' the report to MenuFR for display. Display happens only if both saves and the procedure succeed.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.ALL
Imports Cyvotor.FR
Public Class FA_rptDepreciationLess
    Inherits JS_Form

#Region "Properties"

#End Region
#Region "Form Handle"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        FA_AssetList1.Data("")
        CF_AccountSelect1.CFID = "AccountID"
        ' Keeps accounts whose ID starts with 21 but not 214, so 2112 is listed and 2141 is not.
        CF_AccountSelect1.SQLFillter = "(AccountID LIKE '21%') AND (AccountID NOT LIKE '214%')"
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
#End Region
#Region "Processing"

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "FA"
            .SessionID = RowID
            .BranchID = AP_BranchSelect1.Text
            .ItemID = FA_AssetList1.Text
            .iData = CByte(JS_iData1.Value)
            .OptionText = AP_BranchSelect1.TextSelected + CF_AccountSelect1.TextSelected + FA_AssetList1.TextSelected
            .CanPrt = CanPrt
            ' The table name is built from the same JS_OutputName that RunSP sends as @OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_FA_tmpDepreciationLess]"
        End With
        ' Both selections are saved under the session ID before RunSP runs, and a failed save
        ' stops printing.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_AccountSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

    'Store Procedure
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim cmd As New SqlCommand()
        Dim cnn As New SqlConnection(AP_Code.CNN())
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A timeout of zero lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FA_rptDepreciationLess"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@AssetID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' Reached only when ExecuteNonQuery throws nothing; on an exception the message is
            ' shown and False is returned, so PrintClick skips display.
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection is closed and disposed on both success and failure.
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function

#End Region
End Class
