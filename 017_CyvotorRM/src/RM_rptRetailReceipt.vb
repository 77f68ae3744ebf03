' Prints the retail receipt report from the form's period, branch, user, shift and option
' selectors. On print, the selections are copied into a JS_MenuRun, the branch and shift choices
' are saved under the session ID, and the stored procedure RM_rptRetailReceipt runs. The report
' viewer opens only when that procedure succeeds, and it reads a table whose name embeds the same
' output name.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR.MenuFR
Imports System.Data
Imports System.Data.SqlClient

Public Class RM_rptRetailReceipt
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            AP_PeriodDate1.Data("")
            .Status = 1
            .JS_ActionBar1.PrintEnable = True
        End With
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim FR As New JS_MenuRun

        With FR
            .ReportID = MenuID
            .ModuleID = "RM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .CreatorID = AP_UserList1.Text
            .iData = 1
            .iOption = JS_Option21.Value
            .OptionText = AP_BranchSelect1.TextSelected + AP_UserList1.TextSelected + HC_ShiftSelect1.TextSelected
            .CanPrt = CanPrt
            ' The table name uses JS_OutputName, the same value sent to the procedure as
            ' @OutputName.
            .SQL = "SELECT * FROM [z" + JS_OutputName + "_RM_tmpRetailReceipt]"
        End With
        ' Branch and shift are not procedure parameters: they are saved under the session ID
        ' before the procedure runs, and a failed save cancels printing.
        If AP_BranchSelect1.Save(FR.SessionID) = False Then Exit Sub
        If HC_ShiftSelect1.Save(FR.SessionID) = False Then Exit Sub
        If RunSP(FR) = True Then Cyvotor.FR.MenuFR.JS_MenuFR(FR)
    End Sub
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim CMD As New SqlCommand
        Dim CNN As New SqlConnection(AP_Code.CNN)
        RunSP = False
        Try
            CNN.Open()
            With CMD
                'Khai bao CNN
                .Connection = CNN
                ' Zero removes the command time limit, so a long report run waits instead of
                ' timing out.
                .CommandTimeout = 0

                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "RM_rptRetailReceipt"
                'Khai bao tham so
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' Reached only if ExecuteNonQuery did not throw; any exception shows its message and
            ' leaves the result False.
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Close()
            CNN.Dispose()
            CMD.Dispose()
        End Try
    End Function
End Class
