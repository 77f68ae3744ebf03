' Runs a debt-by-salesman report form: load sets up the period, object, salesman and account
' filters, and print copies those choices into a JS_MenuRun. Printing saves the branch and account
' selections under the session ID, then runs a stored procedure. Only when the procedure succeeds
' is the run passed to the report viewer, which selects from a table named after JS_OutputName.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Imports Cyvotor.FR

Public Class DM_rptARSalesmanDue
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_ObjectList2.Data(0, 3)
        CF_AccountSelect1.CFID = "AccountID"
        ' Limits the account picker to debt accounts whose IDs begin with 1.
        CF_AccountSelect1.SQLFillter = "(IsDebt=1) AND (AccountID LIKE '1%')"
        Me.Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            .ReportID = Me.MenuID
            .ModuleID = "DM"
            .SessionID = Me.RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            ' The day count travels in Year2, and RunSP sends it as @iDay.
            .Year2 = nudiDay.Value
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .EmployeeID = CF_ObjectList2.Text

            .iData = JS_iData1.Value
            .iOption = JS_Option31.Value
            .OptionText = AP_BranchSelect1.TextSelected + CF_AccountSelect1.TextSelected + CF_ObjectList1.TextSelected

            ' Doubling any ] keeps the output name inside one bracketed identifier; the same
            ' JS_OutputName goes to the procedure as @OutputName.
            .SQL = "SELECT * FROM [z" + Replace(JS_OutputName, "]", "]]") + "_DM_tmpARSalesmanDue]"
            .CanPrt = CanPrt
        End With
        ' If either selection fails to save, printing stops before the procedure runs.
        If (AP_BranchSelect1.Save(_FR.SessionID) = False) Then Exit Sub
        If (CF_AccountSelect1.Save(_FR.SessionID) = False) Then Exit Sub
        If (RunSP(_FR) = True) Then MenuFR.JS_MenuFR(_FR)
    End Sub
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim mRunSP As Boolean = False
        Dim mSqlCmd As New SqlCommand
        Dim mSqlConnection As New SqlConnection(AP_Code.CNN)


        Try
            mSqlConnection.Open()
            With mSqlCmd
                .Connection = mSqlConnection
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0

                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure

                .CommandText = "DM_rptARSalesmanDue"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@SalesmanID", _FR.EmployeeID)
                ' Users with iPri 2 are limited to their own user ID; everyone else passes "%".
                .Parameters.AddWithValue("@UserID", IIf(Me.iPri = 2, JS_UserID, "%"))
                .Parameters.AddWithValue("@iDay", _FR.Year2)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            mRunSP = True
        Catch ex As Exception
            ' The error message is shown, and False is returned, so no report opens.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs whether the procedure succeeded or failed, so the connection is always closed.
            mSqlConnection.Close()
            mSqlConnection.Dispose()
            mSqlCmd.Dispose()
        End Try

        Return mRunSP
    End Function
End Class
