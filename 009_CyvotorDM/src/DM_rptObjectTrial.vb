Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR

''' <summary>
''' Works like DM_rptObjectOriginal: the branch and account choices are saved under RowID, the
''' DM_rptObjectTrial procedure runs, and the report opens only if each step succeeds.
''' </summary>
Public Class DM_rptObjectTrial
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_AccountSelect1.CFID = "AccountID"
        ' The account picker is limited to rows with IsDebt=1.
        CF_AccountSelect1.SQLFillter = "(IsDebt=1)"
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            ' The viewer finds the layout by this ReportID unless a ReportRowID is given.
            .ReportID = MenuID
            .ModuleID = "DM"
            ' RowID keys both the saved choices and @SessionID, so repeated prints from this form
            ' share it.
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .iData = JS_iData1.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_AccountSelect1.TextSelected & CF_ObjectList1.TextSelected
            .CanPrt = CanPrt
            ' This name must match the table the procedure builds from @OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_DM_tmpObjectTrial]"
        End With
        ' Branches and accounts reach the procedure through @SessionID.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        ' A failed Save stops the print before the procedure runs.
        If Not CF_AccountSelect1.Save(_FR.SessionID) Then Exit Sub
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

    ''' <summary>
    ''' Returns True only when ExecuteNonQuery finishes; any exception is shown and the result stays
    ''' False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN())
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' CommandTimeout 0 means the command never times out.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "DM_rptObjectTrial"
                ' The period IDs and branch text are not passed; the branches and accounts are
                ' read through the session key.
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are released whether or not the call failed.
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function
End Class
