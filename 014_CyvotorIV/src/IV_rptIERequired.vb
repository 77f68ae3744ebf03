' Sets up and runs a report: on load it fills the period and object pickers and defaults both
' dates to today. On print it collects the dates, branch, object and option into a JS_MenuRun and
' saves the branch choice under the session ID. It then runs the IV_rptIERequired stored procedure
' with those values. Only if the procedure succeeds is the run passed to MenuFR.JS_MenuFR, which
' is given a query on a table whose name is built from the output name.
#Region "Imports"
Imports Cyvotor.Libs
Imports System.Data
Imports System.Data.SqlClient
#End Region

Public Class IV_rptIERequired
#Region "Khai báo biến"
    Dim _AP As New JS_APSetup
#End Region

#Region "Sự kiện của Form"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data()
        CF_ObjectList1.Data(1)
        Status = 1
        JS_ActionBar1.PrintEnable = True
        AP_PeriodDate1.Date1 = Today
        AP_PeriodDate1.Date2 = Today

    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = Me.MenuID
            .ModuleID = "IV"
            .SessionID = Me.RowID
            .PeriodID1 = Me.AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = Me.AP_PeriodDate1.Date1
            .Date2 = Me.AP_PeriodDate1.Date2
            .BranchID = Me.AP_BranchSelect1.Text
            .ObjectID = Me.CF_ObjectList1.Text
            .iOption = JS_Option31.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected
            .CanPrt = Me.CanPrt
            ' The table name uses Common.JS_OutputName, the same value RunSP sends as @OutputName;
            ' for example, an output name X gives [zX_IV_tmpIERequired].
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_IV_tmpIERequired]"
        End With

        ' If saving the branch choice fails, the procedure never runs and no report opens.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

#End Region


    ''' <summary>
    ''' Returns True only when the procedure executes without an exception; otherwise the error
    ''' message is shown and the caller opens no report.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False

        Dim sysCmd As New SqlCommand
        Dim sysCnn As New SqlConnection(Common.AP_Code.CNN)

        Try
            sysCnn.Open()
            With sysCmd
                .Connection = sysCnn
                .CommandTimeout = 0 'unlimited
                .Parameters.Clear()
                .CommandType = System.Data.CommandType.StoredProcedure

                .CommandText = "IV_rptIERequired"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@Fillter", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' This runs on both success and failure, so the connection and command are always
            ' released.
            sysCnn.Close()
            sysCnn.Dispose()
            sysCmd.Dispose()
        End Try
    End Function
End Class
