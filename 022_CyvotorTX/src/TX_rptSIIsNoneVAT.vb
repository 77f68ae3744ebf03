' Runs a report on SI transactions, filtered by period, object, creator, executor and branch. On
' load the period picker and lists are filled, with the creator and executor lists given the
' filter (IsGroup=0), and printing is enabled. Printing gathers the chosen filters into a
' JS_MenuRun and saves the branch selection under the session ID. It then runs the stored
' procedure TX_rptIsNoneVAT, and opens the report through MenuFR only if both steps succeed.
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports System.Data.SqlClient
Imports System.Data

Public Class TX_rptSIIsNoneVAT

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(0, 1)
        AP_CreatorList.Data("(IsGroup=0)")
        AP_ExecutorList.Data("(IsGroup=0)")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _Menu As New JS_MenuRun
        With _Menu
            .ReportID = Me.MenuID
            .ModuleID = "TX"
            .SessionID = Me.RowID
            .PeriodID1 = Me.AP_PeriodDate1.PeriodID1
            .PeriodID2 = Me.AP_PeriodDate1.PeriodID2
            .Date1 = Me.AP_PeriodDate1.Date1
            .Date2 = Me.AP_PeriodDate1.Date2
            .ObjectID = Me.CF_ObjectList1.Text
            .CreatorID = Me.AP_CreatorList.Text
            .ExecutorID = Me.AP_ExecutorList.Text
            .BranchID = Me.AP_BranchSelect1.Text
            .OptionText = (AP_BranchSelect1.TextSelected + CF_ObjectList1.TextSelected)
            .CanPrt = CanPrt
            ' The table name uses JS_OutputName, the same value RunSP passes as @OutputName, so
            ' both must use one name.
            .SQL = "SELECT * FROM [z" + JS_OutputName + "_TX_tmpIsNoneVAT]"
        End With
        ' If saving the branch selection fails, the procedure is never run and no report opens.
        If Not AP_BranchSelect1.Save(_Menu.SessionID) Then Exit Sub
        If RunSP(_Menu) Then
            MenuFR.JS_MenuFR(_Menu)
        End If
    End Sub


    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim oSqlCommand As New SqlCommand
        Dim ocnn As New SqlConnection(AP_Code.CNN())
        Try
            ocnn.Open()
            With oSqlCommand
                .Connection = ocnn
                ' A timeout of zero lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "TX_rptIsNoneVAT"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@TransID", "SI")
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@ExecutorID", _FR.ExecutorID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' Reached only when ExecuteNonQuery returns; any exception shows its message and
            ' leaves the result False.
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and failure alike, so the connection is always closed.
            ocnn.Close() : ocnn.Dispose()
            oSqlCommand.Dispose()
        End Try
    End Function

End Class
