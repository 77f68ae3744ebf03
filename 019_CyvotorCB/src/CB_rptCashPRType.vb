' Prepares a cash report from the stored procedure CB_rptCashPRType. On load it fills the period
' and type lists and points the account picker at "CashAcctID". On print it gathers the filters
' into a JS_MenuRun, saves the branch and account selections under the session ID, and runs the
' procedure. Only if that succeeds does it open the report, which reads the table the procedure
' filled.
Imports Cyvotor.ALL
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.FR
Imports System.Data.SqlClient
Imports Cyvotor.CB.My.Resources.Language
Public Class CB_rptCashPRType
#Region "Common Code"
  Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    AP_PeriodDate1.Data("")
    CF_PRTypeList1.Data("")
    CF_AccountSelect1.CFID = "CashAcctID"
    Status = 1
    JS_ActionBar1.PrintEnable = True
  End Sub
  Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
    Dim _FR As New JS_MenuRun
    With _FR
      .ReportID = MenuID
      .ModuleID = "CB"
      .SessionID = RowID
      .PeriodID1 = AP_PeriodDate1.PeriodID1
      .PeriodID2 = AP_PeriodDate1.PeriodID2
      .Date1 = AP_PeriodDate1.Date1
      .Date2 = AP_PeriodDate1.Date2
      .ObjectID = CF_PRTypeList1.Text 'Ma doi tuong .. phuong tien
      .BranchID = AP_BranchSelect1.Text
      .iData = CByte(JS_iData1.Value)
      .OptionText = AP_BranchSelect1.TextSelected & CF_PRTypeList1.TextSelected
      .CanPrt = CanPrt
      ' The table name uses JS_OutputName, the same value RunSP sends as @OutputName, so the
      ' report reads the table the procedure was told to write.
      .SQL = "SELECT * FROM [z" & JS_OutputName & "_CB_tmpCashPRType]"
    End With


    'Save select -> sessionid
    If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
    If CF_AccountSelect1.Save(_FR.SessionID) = False Then Exit Sub
    If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
  End Sub
#End Region
#Region "Private"
  Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
    Dim Cnn As New SqlConnection(AP_Code.CNN())
    Dim Sql As New SqlCommand
    Try
      Cnn.Open()
      With Sql
        .Connection = Cnn
        ' A timeout of 0 lets the procedure run with no time limit.
        .CommandTimeout = 0
        .Parameters.Clear()
        .CommandType = CommandType.StoredProcedure
        .CommandText = "CB_rptCashPRType"
        .Parameters.AddWithValue("@SessionID", _FR.SessionID)
        .Parameters.AddWithValue("@Date1", _FR.Date1)
        .Parameters.AddWithValue("@Date2", _FR.Date2)
        .Parameters.AddWithValue("@PRTypeID", _FR.ObjectID)
        .Parameters.AddWithValue("@iData", _FR.iData)
        .Parameters.AddWithValue("@OutputName", JS_OutputName)
        .ExecuteNonQuery()
      End With
      Return True
    Catch ex As Exception
      ' The error is shown and the function ends without a return, so it yields False and the
      ' report is not opened.
      JS_sErrShow(ex.Message, "Thông báo lỗi ...")
    Finally
      Cnn.Close()
      Cnn.Dispose()
      Sql.Dispose()
    End Try
  End Function

#End Region
End Class
