' A debt-schedule report form that sets up its period, object and account pickers on load, with
' accounts limited to debt accounts. On print, it collects the user's selections into a JS_MenuRun
' and calls Save on the branch and account pickers with the session ID. It then runs the
' DM_rptDebtSchedule stored procedure, and only if that succeeds does it hand the run to MenuFR to
' show the report.
Imports System.Data.SqlClient
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs
Imports Cyvotor.FR

Public Class DM_rptDebtSchedule
    Inherits JS_Form

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_AccountSelect1.CFID = "AccountID"
        CF_AccountSelect1.SQLFillter = "(IsDebt=1)"
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun()
        With _FR
            ' The report ID joins MenuID and the JS_Option32 value, so a MenuID of M with option 2
            ' gives "M.2".
            .ReportID = MenuID & "." & JS_Option32.Value.ToString
            .ModuleID = "DM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .iData = CByte(JS_iData1.Value)
            .iOption = JS_Option31.Value
            .OptionText = AP_BranchSelect1.TextSelected + CF_AccountSelect1.TextSelected + CF_ObjectList1.TextSelected
            .CanPrt = CanPrt
            ' The table name uses JS_OutputName, the same value passed as @OutputName in RunSP, so
            ' the report reads the table that name points to.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_DM_tmpDebtSchedule]"
        End With

        ' If either Save returns False, printing stops before the procedure runs.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Return
        If Not CF_AccountSelect1.Save(_FR.SessionID) Then Return
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

#Region "Function"
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim _Tmp As New SqlCommand
        Dim _Cnn As New SqlConnection(AP_Code.CNN)
        Try
            _Cnn.Open()
            With _Tmp
                .Connection = _Cnn
                ' A timeout of 0 means ADO.NET waits with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "DM_rptDebtSchedule"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            ' RunSP stays False here, so no report is opened.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Cnn.Close()
            _Cnn.Dispose()
            _Tmp.Dispose()
        End Try
    End Function
#End Region
End Class
