' Builds an overtime report from a chosen period, branch, department, employee and an
' overtime-hours threshold. A print click fills a JS_MenuRun with these choices and saves the
' branch and department selections under its session ID. It then has the HT_rptOverTime stored
' procedure fill a per-output table, and opens the report only if that procedure succeeds.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient

Public Class HT_rptOverTime
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Keeps the threshold sent to the procedure from going below zero.
        nudWorkHourOT.Minimum = 0
        HR_EmployeeList1.Data("")
        AP_PeriodDate1.Data("")

        Status = 1
        JS_ActionBar1.PrintEnable = CanPrt
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .SessionID = RowID
            ' The chosen filter option picks the report layout: for example, option 2 gives MenuID
            ' followed by ".2".
            .ReportID = MenuID + "." + optFillter.Value.ToString
            .ModuleID = "HT"
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .EmployeeID = HR_EmployeeList1.Text
            .iOption = optFillter.Value
            .CanPrt = CanPrt
            .OptionText = AP_BranchSelect1.TextSelected _
                   + AP_DepartmentSelect1.TextSelected _
                   + HR_EmployeeList1.TextSelected _
                   + JS_Label1.Text _
                   + nudWorkHourOT.Value.ToString
            ' Doubling any "]" keeps the output name inside the bracketed table name, and the
            ' procedure gets the same name as @OutputName.
            .SQL = "SELECT * FROM [z" + JS_OutputName.Replace("]", "]]") + "_HT_tmpOverTime]"
        End With
        ' A failed save of either selection stops the print before the procedure runs.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not AP_DepartmentSelect1.Save(_FR.SessionID) Then Exit Sub
        If RunSP(_FR) Then
            Cyvotor.FR.MenuFR.JS_MenuFR(_FR)
        End If
    End Sub
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim sqlCmd As New SqlCommand
        Dim sqlConn As SqlConnection = Nothing
        Try
            sqlConn = New SqlConnection(AP_Code.CNN)
            sqlConn.Open()
            With sqlCmd
                .Connection = sqlConn
                ' A timeout of zero lets a long report run without the command timing out.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HT_rptOverTime"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                ' The threshold comes straight from the control, not from _FR.
                .Parameters.AddWithValue("@WorkHourOT", nudWorkHourOT.Value)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", Cyvotor.Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' Reached only when the procedure finishes; any exception shows its message and leaves
            ' the result False.
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            If sqlConn IsNot Nothing Then
                sqlConn.Close()
                sqlConn.Dispose()
            End If
            sqlCmd.Dispose()
        End Try
    End Function
    Private Sub optFillter_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles optFillter.ValueChanged
        ' Each option change resets the threshold to that option's default (2 gives 30, 3 gives
        ' 300, any other gives 4), and the user may then edit it.
        Select Case optFillter.Value
            Case 2
                nudWorkHourOT.Value = 30
            Case 3
                nudWorkHourOT.Value = 300
            Case Else
                nudWorkHourOT.Value = 4
        End Select
    End Sub
End Class
