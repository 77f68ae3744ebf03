' Report form that collects period, object, branch, account and shift filters, saves the
' selections under the session ID, runs the RM_rptJournalPR stored procedure and then opens the
' report viewer. The viewer reads two tables whose names are built from JS_OutputName, so the
' procedure must run before JS_MenuFR is called.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.FR

Public Class RM_rptJournalPR
    Inherits JS_Form

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_AccountSelect1.CFID = "CashAcctID"
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "CB"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .ObjectID = CF_ObjectList1.Text
            .BranchID = AP_BranchSelect1.Text
            .iData = CByte(JS_iData1.Value)
            .OptionText = AP_BranchSelect1.TextSelected + CF_AccountSelect1.TextSelected + CF_ObjectList1.TextSelected + HC_ShiftSelect1.TextSelected
            .CanPrt = CanPrt
            ' Doubling closing brackets keeps JS_OutputName inside one bracketed name; a]b gives
            ' [za]]b_RM_tmpJournalPR1].
            .SQL = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_RM_tmpJournalPR1]"
            .SQL1 = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_RM_tmpJournalPR2]"
        End With
        ' If any selector fails to save, printing stops before the procedure runs.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_AccountSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not HC_ShiftSelect1.Save(_FR.SessionID) Then Exit Sub
        If RunSP(_FR) = True Then Cyvotor.FR.MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim _Cmd As New SqlCommand
        Dim _Cnn As New SqlConnection(AP_Code.CNN)
        Try
            _Cnn.Open()
            With _Cmd
                .Connection = _Cnn
                ' A timeout of zero lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "RM_rptJournalPR"
                ' Branch, account and shift are not passed here as parameters; they were saved
                ' under this SessionID beforehand.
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
            ' On any error RunSP stays False, so the caller does not open the report.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Cnn.Close()
            _Cnn.Dispose()
            _Cmd.Dispose()
        End Try
    End Function

End Class
