' Builds a transporter report. On load it fills the period, object and transport pickers and
' enables printing. On print it collects the filter values into a JS_MenuRun, saves the branch and
' transaction selections under the session ID, runs the IV_rptTransporter stored procedure, and
' then opens the report. If any step fails, printing stops before the report opens. The report
' query reads a table named from JS_OutputName, which is also passed to the procedure.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common

Partial Public Class IV_rptTransporter
    Inherits JS_Form
    Dim _AP As New JS_APSetup

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_TransportList1.Data()
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR

            .iOption = optIE.Value
            ' ReportID joins MenuID and the chosen option, so menu "X" with option 2 gives "X.2".
            .ReportID = MenuID & "." & .iOption.ToString
            .ModuleID = "IV"
            ' The same session value keys the saved selections and the procedure call.
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .EntryID = CF_TransportList1.Text
            .Year1 = 3
            .OptionText = AP_TransSelect1.TextSelected & AP_BranchSelect1.TextSelected
            .CanPrt = CanPrt
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_IV_tmpTransporter]"
        End With
        ' Both selections are saved before the procedure runs.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If AP_TransSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) = False Then Exit Sub

        Cyvotor.FR.MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim Comm As New SqlClient.SqlCommand
        Dim Conn As New SqlClient.SqlConnection(AP_Code.CNN())
        Try
            Conn.Open()
            With Comm
                .Connection = Conn
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_rptTransporter"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@TransporterID", _FR.EntryID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' This is reached only if ExecuteNonQuery returns. An exception shows its message and
            ' leaves the result False.
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Conn.Close()
            Conn.Dispose()
            Comm.Dispose()
        End Try
    End Function
End Class
