''' <summary>
''' Builds a compared payables report for the chosen objects and period. On load it primes the
''' period picker and the object list, limits the account picker to debt accounts whose IDs start
''' with 3, and enables printing. On print it packs the period, branch, object and option choices
''' into a JS_MenuRun, saves the branch and account selections under RowID, and runs a stored
''' procedure picked by JS_Option41. The run goes to the menu form only if that procedure succeeds.
''' The option value picks both the procedure and the output tables the report reads, so the two
''' Select Case blocks must stay in step.
''' </summary>
Public Class DM_rptAPObjectCompared
#Region "Increase Class"
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")

        CF_ObjectList1.Data(1, 0)
        CF_AccountSelect1.CFID = "AccountID"
        CF_AccountSelect1.SQLFillter = "(IsDebt=1) AND (AccountID LIKE '3%')"
        Status = 1

        JS_ActionBar1.PrintEnable = True
    End Sub
#End Region

#Region "Print"
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            .ReportID = MenuID & "." & JS_Option41.Value.ToString
            .ModuleID = "DM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .iData = JS_iData1.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_AccountSelect1.TextSelected & CF_ObjectList1.TextSelected

            ' Only option 3 sets IsChecked. It still falls into Case Else for both the table and
            ' the procedure, so it differs from option 1 only through the @IsInv parameter.
            .IsChecked = IIf(JS_Option41.Value = 3, True, False)
            .CanPrt = CanPrt

            Select Case JS_Option41.Value
                Case 2 'Biên bản chi tiết theo tung mat hang
                    ' Option 2 reads two tables: balances in SQL and items in SQL1. Each table
                    ' name is "z" plus JS_OutputName, the same value sent as @OutputName.
                    .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_DM_tmpAPObjectComparedBal]"
                    .SQL1 = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_DM_tmpAPObjectComparedItem]"

                Case 4 'Bien bang du cuoi ky
                    .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_DM_tmpAPObjectComparedBal]"

                Case Else 'Chi tiet theo chung tu cong no
                    .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_DM_tmpAPObjectComparedDebt]"
            End Select
        End With

        ' Both selections must be saved under the session before the procedure runs. If either
        ' save fails, printing stops without running anything.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_AccountSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
    End Sub
    ''' <summary>
    ''' Returns True only after ExecuteNonQuery completes. Any exception, including a failed Open,
    ''' is shown to the user and leaves the result False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        RunSP = False

        Dim cm As New SqlClient.SqlCommand
        Dim Cnn As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN)
        Try
            Cnn.Open()
            With cm
                .Connection = Cnn
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                Select Case JS_Option41.Value
                    Case 2 'Rpt02_ObjectCompareFmt1_Item
                        .CommandText = "DM_rptAPObjectComparedItem"

                    Case 4 'Rpt02_ObjectCompareFmt2
                        .CommandText = "DM_rptAPObjectComparedBal"

                    Case Else 'Rpt02_ObjectCompareFmt1_Debt
                        .CommandText = "DM_rptAPObjectComparedDebt"
                End Select
                ' The same seven parameters are sent whichever procedure was chosen.
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)

                .Parameters.AddWithValue("@IsInv", _FR.IsChecked)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Cnn.Close()
            Cnn.Dispose()
            cm.Dispose()
        End Try
    End Function

#End Region

End Class
