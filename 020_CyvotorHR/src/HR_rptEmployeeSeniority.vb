' Builds an employee seniority report for one chosen date. Loading fills the employee list and
' enables printing. Printing packs the date, branch, department, employee and report option into a
' JS_MenuRun, calls Save on the branch and department selectors with its RowID, then runs a stored
' procedure. The report is shown only if the procedure succeeds.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports System.Data
Imports System.Data.SqlClient
Public Class HR_rptEmployeeSeniority
    Private Sub HR_rptEmployeeSeniority_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HR_EmployeeList1.Data("")

        Me.Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .RowID = RowID
            ' The report ID joins MenuID and the chosen option, so option 2 gives MenuID & ".2",
            ' and each option picks its own layout.
            .ReportID = MenuID & "." & JS_Option21.Value.ToString
            .ModuleID = "HR"

            ' Both dates get the same picked date, but only Date2 reaches the procedure.
            .Date1 = cldDate.Value
            .Date2 = cldDate.Value

            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .EmployeeID = HR_EmployeeList1.Text

            .iOption = JS_Option21.Value

            .OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected & HR_EmployeeList1.TextSelected

            ' This table name is built from the same Common.JS_OutputName that RunSP passes as
            ' @OutputName.
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_HR_tmpEmployeeSeniority]"
        End With


        ' If either selector's Save returns False, printing stops before the procedure runs.
        If AP_BranchSelect1.Save(_FR.RowID) = False Then Exit Sub
        If AP_DepartmentSelect1.Save(_FR.RowID) = False Then Exit Sub


        If Me.RunSP(_FR) = True Then
            MenuFR.JS_MenuFR(_FR)
        End If


    End Sub
    ''' <summary>
    ''' Returns True only when ExecuteNonQuery ends without an exception. Any error is shown in a
    ''' message box and leaves the result False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False

        Dim cmCommand As New SqlCommand
        Dim cnConnect As New SqlConnection(Common.AP_Code.CNN)
        Try
            cnConnect.Open()
            With cmCommand
                .Connection = cnConnect
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HR_rptEmployeeSeniority"

                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                .Parameters.AddWithValue("@Date", _FR.Date2)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)

                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are released whether the call succeeded or failed.
            cnConnect.Close()
            cnConnect.Dispose()
            cmCommand.Dispose()
        End Try


    End Function
End Class
