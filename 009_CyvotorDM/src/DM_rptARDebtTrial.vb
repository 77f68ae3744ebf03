' Builds an accounts-receivable debt report from filters on the form: branch, account, object,
' period, and an optional debt or invoice number. On print, the branch and account selections are
' saved under the session ID. A stored procedure then fills a table named from JS_OutputName, and
' the report viewer opens with a SELECT over that same table. The checkbox handlers keep the two
' number filters exclusive and toggle their text boxes.
Imports System.Windows.Forms
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.FR.MenuFR
Public Class DM_rptARDebtTrial
#Region "Khai bao"

#End Region

#Region "Hàm chính"

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_AccountSelect1.CFID = "AccountID"
        ' Limits account choices to debt accounts whose ID starts with 1.
        CF_AccountSelect1.SQLFillter = "((IsDebt=1) AND (AccountID LIKE '1%'))"
        Status = 1
        JS_ActionBar1.PrintEnable = True
        AP_PeriodDate1.Date2 = Today
        CF_AccountSelect1.Value = 2
        CF_AccountSelect1.Text = "131*"
        CF_AccountSelect1.Value = 1
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' pnlOpt.Value encodes the search mode (1 debt ID, 2 invoice number, 0 none) and Tag
        ' carries its text. If both boxes were somehow checked, the debt ID wins.
        If (chkIsDebt.Checked) Then
            pnlOpt.Value = 1
            pnlOpt.Tag = txtDebtID.Text
        Else
            If (chkIsInvNo.Checked) Then
                pnlOpt.Value = 2
                pnlOpt.Tag = txtInvNo.Text
            Else
                pnlOpt.Value = 0
                pnlOpt.Tag = ""
            End If

        End If
        ' When a debt or invoice number is given, the chosen period is overwritten with the span
        ' from 2010 to today so the number is matched across all those years. The form's date
        ' fields keep these values afterwards.
        If pnlOpt.Value > 0 Then
            AP_PeriodDate1.Date1 = #1/1/2010#
            AP_PeriodDate1.Date2 = Today
        End If

        Dim _FR As JS_MenuRun = New JS_MenuRun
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
            .iData = CType(JS_iData1.Value, Byte)
            ' The Tag text reaches the stored procedure as @DocumentID, and it is an empty string
            ' when no number filter is chosen.
            .EntryID = CStr(pnlOpt.Tag)
            .iOption = pnlOpt.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_AccountSelect1.TextSelected & CF_ObjectList1.TextSelected
            ' The table name must match the @OutputName passed in RunSP, or the report reads a
            ' different table than the one just filled.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_DM_tmpARDebtTrial]"
            .CanPrt = CanPrt
        End With

        ' If either selection fails to save, the print stops before the procedure runs or the
        ' report opens.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_AccountSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) = True Then FR.MenuFR.JS_MenuFR(_FR)
    End Sub

    ''' <summary>
    ''' Returns True only when the procedure finishes without an exception. On failure it shows the
    ''' message and returns False, so the caller skips opening the report.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim zCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim zCnN As SqlClient.SqlConnection = New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            zCnN.Open()
            With zCmd
                .Connection = zCnN
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "DM_rptARDebtTrial"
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
            ' Runs on both success and failure, so the connection is always released.
            zCnN.Close() : zCnN.Dispose() : zCmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Each number text box is enabled only while its own checkbox is checked.
    ''' </summary>
    Private Sub chk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsDebt.CheckedChanged, chkIsInvNo.CheckedChanged
        txtDebtID.Enabled = chkIsDebt.Checked
        txtInvNo.Enabled = chkIsInvNo.Checked
    End Sub

    ''' <summary>
    ''' Checking one box clears the other, so at most one number filter is active at print time.
    ''' </summary>
    Private Sub chk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsDebt.Click, chkIsInvNo.Click
        If sender Is chkIsDebt Then
            If chkIsDebt.Checked = True Then chkIsInvNo.Checked = False
        End If
        If sender Is chkIsInvNo Then
            If chkIsInvNo.Checked = True Then chkIsDebt.Checked = False
        End If
    End Sub
#End Region
End Class
