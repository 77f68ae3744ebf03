' Prints a fixed-asset history report. On print, the form checks the period, packs the period,
' dates, branch and asset into a JS_MenuRun and saves the branch selection. It then runs the
' FA_rptHistory stored procedure and hands the run to MenuFR only if that succeeds.
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.FR
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common

Public Class FA_rptHistory

#Region "=== Form Events ==="

#Region "Me_Load"
    Private Sub Me_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        FA_AssetList1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
#End Region

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
		' Nothing is saved or run if the period control rejects its input.
		If AP_PeriodDate1.BefGet() = False Then Exit Sub

		Dim _MenuRun As New JS_MenuRun
		With _MenuRun
			.ReportID = MenuID
			.ModuleID = "FA"
			.SessionID = RowID
			.PeriodID1 = AP_PeriodDate1.PeriodID1
			.PeriodID2 = AP_PeriodDate1.PeriodID2
			.Date1 = AP_PeriodDate1.Date1
			.Date2 = AP_PeriodDate1.Date2
			.BranchID = AP_BranchSelect1.Text
			.ItemID = FA_AssetList1.Text

			.iData = JS_iData1.Value
			.OptionText = AP_BranchSelect1.TextSelected & FA_AssetList1.TextSelected

			.CanPrt = CanPrt

			' The table name uses JS_OutputName, the same value RunSP passes as @OutputName.
			.SQL = "SELECT * FROM [z" & JS_OutputName & "_FA_tmpHistory]"
		End With
        ' A failed branch save under this session ID cancels printing.
        If Not AP_BranchSelect1.Save(_MenuRun.SessionID) Then
            Exit Sub
        End If
        If RunSP(_MenuRun) Then MenuFR.JS_MenuFR(_MenuRun)

    End Sub

    ''' <summary>
    ''' Returns True only when the procedure completes. Any exception is shown to the user and
    ''' yields False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim _sp As New SqlCommand
        Dim _cnn As New SqlConnection(AP_Code.CNN)
        Try
            _cnn.Open()
            With _sp
                .Connection = _cnn
                ' A timeout of 0 puts no limit on the procedure's run time.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FA_rptHistory"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@AssetID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _cnn.Close()
            _cnn.Dispose()
            _sp.Dispose()
        End Try


    End Function

#End Region

End Class
