' Runs an accounts-payable invoice trial report. On load, the form presets the period, object and
' account filters. On print, it collects the filters into a JS_MenuRun and saves the branch and
' account selections under the session. It then runs the stored procedure that fills an output
' table, and opens the report over that table only if the procedure succeeded.
Imports Cyvotor.Libs
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR

Public Class DM_rptAPInvoiceTrial

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_AccountSelect1.CFID = "AccountID"
        ' Limits the account picker to debt accounts whose IDs start with 3.
        CF_AccountSelect1.SQLFillter = "(IsDebt=1) AND (AccountID LIKE '3%')"

        Status = 1
        JS_ActionBar1.PrintEnable = True

        ' The period end date defaults to today.
        AP_PeriodDate1.Date2 = Today
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.PrintClick
        Dim rpt As New JS_MenuRun
        With rpt
            ' The chosen option value is appended to the menu ID, so each option button selects a
            ' different report layout.
            .ReportID = MenuID & "." & Me.pnlOption.Value.ToString
            .ModuleID = "DM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .iData = CType(Me.JS_iData1.Value, Byte)
            .iOption = Me.pnlOption.Value
            ' When unchecked, this always passes "%". When checked, "*" becomes "%", so "AB*" is
            ' sent as "AB%".
            .EntryID = IIf(Me.chkInvNo.Checked, Replace(JS_fIsNull(Me.txtInvNo.Text, "%"), "*", "%"), "%")
            .OptionText = Me.AP_BranchSelect1.TextSelected & Me.CF_AccountSelect1.TextSelected & Me.CF_ObjectList1.TextSelected
            ' JS_OutputName also goes to the stored procedure as @OutputName, so this query reads
            ' the table the procedure just filled.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_DM_tmpAPInvoiceTrial]"

            .CanPrt = Me.CanPrt
        End With
        ' Either failed save aborts printing before the procedure runs.
        If Not Me.AP_BranchSelect1.Save(rpt.SessionID) Then Exit Sub
        If Not Me.CF_AccountSelect1.Save(rpt.SessionID) Then Exit Sub
        If RunSP(rpt) Then
            MenuFR.JS_MenuFR(rpt)
        End If
    End Sub
    ''' <summary>
    ''' Returns True only after ExecuteNonQuery completes. Any exception is shown to the user and
    ''' leaves False, so no report opens.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim AP_Command As New SqlClient.SqlCommand
        With AP_Code
            Dim AP_Connection As New SqlClient.SqlConnection(.CNN)
            Try
                AP_Connection.Open()
                '  ---	Cấu hình thông số cho thủ tục lưu
                With AP_Command
                    .Connection = AP_Connection
                    ' A timeout of 0 lets the procedure run without a time limit.
                    .CommandTimeout = 0
                    .Parameters.Clear()
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "DM_rptAPInvoiceTrial"
                    .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                    .Parameters.AddWithValue("@Date1", _FR.Date1)
                    .Parameters.AddWithValue("@Date2", _FR.Date2)
                    .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                    .Parameters.AddWithValue("@InvNo", _FR.EntryID)
                    .Parameters.AddWithValue("@iData", _FR.iData)
                    .Parameters.AddWithValue("@iOption", _FR.iOption)
                    .Parameters.AddWithValue("@OutputName", JS_OutputName)
                    .ExecuteNonQuery()
                End With
                RunSP = True
            Catch ex As Exception
                JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Finally
                ' Runs even when Open or the procedure fails.
                AP_Connection.Close()
                AP_Connection.Dispose()
                AP_Command.Dispose()
            End Try
        End With

    End Function

    ''' <summary>
    ''' Both option buttons share this handler. It copies the clicked button's value into pnlOption.
    ''' </summary>
    Private Sub opt1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt2.Click, opt1.Click
        Me.pnlOption.Value = sender.Value
        sender.Checked = True
    End Sub

End Class
