' Builds and runs an accounts-receivable invoice report. On load it sets up the period picker, the
' object list and an account selector limited to debt accounts. On print it collects the filters
' into a JS_MenuRun and saves the branch and account selections under the session ID. It then runs
' the DM_rptARInvoiceTrial stored procedure, and only if that succeeds does it open the report
' over a table named from JS_OutputName.
Imports System.Data.SqlClient
Public Class DM_rptARInvoiceTrial
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        'Thiết lập thông số ban đầu
        '
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_AccountSelect1.CFID = "AccountID"
        ' Only accounts flagged IsDebt=1 whose ID begins with "1" are offered.
        CF_AccountSelect1.SQLFillter = "(IsDebt=1) AND (AccountID LIKE '1%')"
        '
        'Thiết lập trạng thái ban đầu
        '
        Me.Status = 1
        JS_ActionBar1.PrintEnable = True
        AP_PeriodDate1.Date2 = Today
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            ' The chosen option (opt1 or opt2) becomes part of the report ID, so each option opens
            ' a different report.
            .ReportID = MenuID & "." & Me.pnlOption.Value.ToString
            .ModuleID = "DM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .iData = CByte(JS_iData1.Value)
            .iOption = Me.pnlOption.Value
            ' With the box unchecked every invoice matches through "%". Otherwise user asterisks
            ' become SQL wildcards, so "HD*" becomes "HD%".
            .EntryID = IIf(chkInvNo.Checked, Replace(Libs.Funs.JS_fIsNull(txtInvNo.Text, "%"), "*", "%"), "%")
            .OptionText = AP_BranchSelect1.TextSelected & CF_AccountSelect1.TextSelected & CF_ObjectList1.TextSelected
            ' This table name and @OutputName in RunSP both come from JS_OutputName, so the report
            ' reads what the procedure was given.
            .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_DM_tmpARInvoiceTrial]"
            .CanPrt = CanPrt
        End With
        ' The selections are stored under RowID, the same session ID sent to the procedure, and
        ' any failed save stops the print.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then
            Exit Sub
        End If
        If Not CF_AccountSelect1.Save(_FR.SessionID) Then
            Exit Sub
        End If
        If RunSP(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR)
        End If
    End Sub
    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        Dim oCommand As New SqlClient.SqlCommand
        Dim oConnect As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN())
        Try
            oConnect.Open()
            With oCommand
                .Connection = oConnect
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "DM_rptARInvoiceTrial"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@InvNo", _FR.EntryID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            Return True
        Catch ex As Exception
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return False
        Finally
            oConnect.Close()
            oConnect.Dispose()
            oCommand.Dispose()

        End Try

    End Function


    Private Sub opt1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt1.Click, opt2.Click
        ' This handler serves both option buttons and reads sender late-bound; pnlOption.Value
        ' feeds both ReportID and iOption.
        Me.pnlOption.Value = sender.Value
        sender.Checked = True
    End Sub
End Class
