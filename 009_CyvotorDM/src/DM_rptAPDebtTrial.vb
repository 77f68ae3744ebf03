' Builds a debt trial report for accounts payable in module DM. Loading the form presets the
' period, the object list and an account filter limited to debt accounts starting with 3. Print
' gathers the choices into a JS_MenuRun and saves the branch and account selections under the
' session ID. It then runs stored procedure DM_rptAPDebtTrial to fill a table named from
' JS_OutputName and passes the JS_MenuRun, whose SQL reads that table, to MenuFR.JS_MenuFR. Two
' check boxes choose an optional filter on one debt document or one invoice, and pnlOpt carries
' that choice.
Imports Cyvotor.Libs.Subs
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.ALL
Imports Cyvotor.FR
Imports System.Drawing.Color

Public Class DM_rptAPDebtTrial
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call AP_PeriodDate1.Data("")
        Call CF_ObjectList1.Data(1, 0)
        CF_AccountSelect1.CFID = "AccountID"
        CF_AccountSelect1.SQLFillter = "((IsDebt=1) AND (AccountID LIKE '3%'))"

        'Assign Status
        Status = 1
        JS_ActionBar1.PrintEnable = True

        AP_PeriodDate1.Date2 = Today
        ' The text 331* is set while Value is 2, and Value is then put back to 1.
        CF_AccountSelect1.Value = 2
        CF_AccountSelect1.Text = "331*"
        CF_AccountSelect1.Value = 1
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' pnlOpt carries the filter: Value 1 sends the txtDebtID text as the entry ID, 2 sends the
        ' txtInvNo text, and 0 sends an empty string. If both boxes are checked, the debt box
        ' wins.
        If chkIsDebt.Checked Then
            pnlOpt.Value = 1
            pnlOpt.Tag = txtDebtID.Text
        ElseIf chkIsInvNo.Checked Then
            pnlOpt.Value = 2
            pnlOpt.Tag = txtInvNo.Text
        Else
            pnlOpt.Value = 0
            pnlOpt.Tag = ""
        End If

        ' A single document or invoice filter replaces the chosen period with the range
        ' 2010-01-01 to today.
        If pnlOpt.Value > 0 Then
            AP_PeriodDate1.Date1 = New Date(2010, 1, 1)
            AP_PeriodDate1.Date2 = Today
        End If

        Dim _FR As JS_MenuRun = New JS_MenuRun()
        With _FR
            .ReportID = MenuID
            .ModuleID = "DM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .iData = JS_iData1.Value
            .EntryID = pnlOpt.Tag
            .iOption = pnlOpt.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_AccountSelect1.TextSelected & CF_ObjectList1.TextSelected
            ' Both this query and the @OutputName parameter use JS_OutputName, so the report reads
            ' the table the procedure has just filled.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_DM_tmpAPDebtTrial]"
            .CanPrt = CanPrt
        End With

        'Save options
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        ' If either save fails, the procedure is not run and nothing is shown.
        If Not CF_AccountSelect1.Save(_FR.SessionID) Then Exit Sub

        'Select Data
        If Not RunSP(_FR) Then Exit Sub

        'Show data on FR
        Call MenuFR.JS_MenuFR(_FR)
    End Sub
    ''' <summary>
    ''' Returns True only when the procedure finishes without an exception. Any error is shown to
    ''' the user and False is returned, so Print stops.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)

        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A timeout of zero lets a long report run wait without limit.
                .CommandTimeout = 0
                .Parameters.Clear()

                .CommandType = CommandType.StoredProcedure
                .CommandText = "DM_rptAPDebtTrial"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@DocumentID", _FR.EntryID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The Finally block runs on success and failure alike, so the connection is always
            ' released.
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try

    End Function
    Private Sub chk_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkIsDebt.CheckedChanged, chkIsInvNo.CheckedChanged
        ' Each text box can be edited only while its own check box is checked.
        txtDebtID.Enabled = chkIsDebt.Checked
        txtInvNo.Enabled = chkIsInvNo.Checked
    End Sub

    ''' <summary>
    ''' Checking one box clears the other. Unchecking leaves both clear, which means no
    ''' single-document filter.
    ''' </summary>
    Private Sub chk_Click(sender As System.Object, e As System.EventArgs) Handles chkIsDebt.Click, chkIsInvNo.Click
        If sender Is chkIsDebt Then
            If chkIsDebt.Checked Then
                chkIsInvNo.Checked = False
            End If
        End If

        If sender Is chkIsInvNo Then
            If chkIsInvNo.Checked Then
                chkIsDebt.Checked = False
            End If
        End If
    End Sub
End Class
