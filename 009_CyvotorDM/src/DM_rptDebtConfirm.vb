' Prints a debt confirmation report. On load it sets default dates, a debt-only account filter and
' the print button. On print it builds a report request from the form controls and saves the
' branch and account selections under the session ID. It then runs a stored procedure and opens
' the report only if that succeeds. The report reads a table whose name contains JS_OutputName,
' which is the same value passed to the procedure as @OutputName.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR.MenuFR

Imports System.Data.SqlClient

Public Class DM_rptDebtConfirm

#Region " Variables of Form "

#End Region

#Region " Load Form "
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        cldDate1.Value = Today
        ' The default range runs from today to seven days later.
        cldDate2.Value = Today.AddDays(7)
        CF_ObjectList1.Data(1, 0)
        CF_AccountSelect1.CFID = "AccountID"
        ' The filter limits the account picker to accounts flagged as debt.
        CF_AccountSelect1.SQLFillter = "(IsDebt=1)"
        Me.Status = 1
        Me.JS_ActionBar1.PrintEnable = True
    End Sub
#End Region

#Region " Sub - Function of Form "

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _RPT As New JS_MenuRun

        With _RPT
            .ReportID = Me.MenuID
            .ModuleID = "DM"
            .SessionID = Me.RowID
            .PeriodID1 = JS_fPeriodID(cldDate1.Value)
            ' Both period IDs come from the start date alone, so the end date never changes the
            ' period.
            .PeriodID2 = .PeriodID1
            .Date1 = cldDate1.Value
            .Date2 = cldDate2.Value
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .iData = JS_iData1.Value
            .OptionText = AP_BranchSelect1.TextSelected & _
                          CF_AccountSelect1.TextSelected & _
                          CF_ObjectList1.TextSelected
            .CanPrt = Me.CanPrt
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_DM_tmpDebtConfirm]"
        End With

        ' Bao quat tri chi nhanh
        If Not AP_BranchSelect1.Save(_RPT.SessionID) Then Return

        ' If either save fails, printing stops before the procedure runs. Both selections are
        ' stored under the session ID that the procedure then receives.
        If Not CF_AccountSelect1.Save(_RPT.SessionID) Then Return

        If RunSP(_RPT) Then FR.MenuFR.JS_MenuFR(_RPT)
    End Sub
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        ' Create Connection and Command Objects
        Dim _Cmd As New SqlCommand, _Cnn As New SqlConnection(AP_Code.CNN)
        Try
            _Cnn.Open()
            With _Cmd  ' Create storeProcedure command
                .Connection = _Cnn
                ' A zero timeout lets the procedure run without a time limit.
                .CommandTimeout = 0

                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "DM_rptDebtConfirm"

                ' input, out put parameter

                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                ' Only Date1 reaches the procedure, as the balance date. Date2 is used by the
                ' report alone.
                .Parameters.AddWithValue("@DateBal", _FR.Date1)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@iData", _FR.iData)

                .Parameters.AddWithValue("@OutputName", JS_OutputName)

                ' Run Command
                .ExecuteNonQuery()
            End With
            Return True

        Catch ex As Exception
            ' On any error the message is shown and False is returned, so the report is not
            ' opened.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are released in Finally whether the call succeeded or
            ' failed.
            _Cnn.Close() : _Cnn.Dispose() : _Cmd.Dispose()
        End Try

    End Function

#End Region

End Class
