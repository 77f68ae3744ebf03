' Runs a master plan schedule report from filters chosen on a form. Loading the form sets up the
' period, customer and object selectors and enables printing. Pressing print copies the filters
' into a JS_MenuRun and saves the branch selection under the session ID. It then runs the stored
' procedure through RunSP and only then hands the request to MenuFR. The report's two queries read
' tables whose names are built from the same JS_OutputName that the procedure receives as
' @OutputName.
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR

Public Class SI_rptMasterPlanSchedule

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_CusObjectList.Data(1, 1)
        CF_ObjectList1.Data(1, 0)
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "SI"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_CusObjectList.Text
            .ExecutorID = CF_ObjectList1.Text
            .EntryID = AP_ListSO1.Text
            .iOption = optOption.Value
            ' Joins the selected texts of the branch, customer, object and SO selectors in that
            ' order, with no separator.
            .OptionText = AP_BranchSelect1.TextSelected + CF_CusObjectList.TextSelected + CF_ObjectList1.TextSelected + AP_ListSO1.TextSelected
            .CanPrt = CanPrt
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_SI_tmpMasterPlanDetail]"
            .SQL1 = "SELECT * FROM [z" & JS_OutputName & "_SI_tmpMasterPlanDetail1]"
        End With
        ' If the branch selection cannot be saved for this session, nothing runs and no report
        ' opens.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then
            Exit Sub
        End If
        ' RunSP has already shown its own error when it returns False, so this only stops the
        ' report.
        If Not RunSP(_FR) Then Exit Sub
        Call MenuFR.JS_MenuFR(_FR)
    End Sub

    Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim bRunSP As Boolean = False
        Dim Cmd As SqlCommand = New SqlCommand
        Dim cnn As SqlConnection = New SqlConnection(AP_Code.CNN)
        Try
            cnn.Open()
            With Cmd
                .Connection = cnn
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                Cmd.Parameters.Clear()
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.CommandText = "SI_rptMasterPlanDetail"
                Cmd.Parameters.AddWithValue("@SessionID", _FR.SessionID)
                Cmd.Parameters.AddWithValue("@Date1", _FR.Date1)
                Cmd.Parameters.AddWithValue("@Date2", _FR.Date2)
                Cmd.Parameters.AddWithValue("@SOID", _FR.EntryID)
                Cmd.Parameters.AddWithValue("@CustomerID", _FR.ObjectID)
                Cmd.Parameters.AddWithValue("@ObjectID", _FR.ExecutorID)
                Cmd.Parameters.AddWithValue("@iOption", _FR.iOption)
                Cmd.Parameters.AddWithValue("@OutputName", JS_OutputName)
                Cmd.ExecuteNonQuery()
            End With
            ' Reached only after ExecuteNonQuery succeeds; any exception leaves the result False.
            bRunSP = True
        Catch ex As Exception
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The Finally block releases the connection and command whether the call succeeded or
            ' failed.
            cnn.Close()
            cnn.Dispose()
            Cmd.Dispose()
        End Try
        Return bRunSP
    End Function

    Private Sub optOption_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles optOption.ValueChanged
        ' Option 1 disables the period selector, and any other value, such as 0 or 2, enables it.
        AP_PeriodDate1.Enabled = IIf(optOption.Value = 1, False, True)
    End Sub

End Class
