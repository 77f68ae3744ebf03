' Production order plan report filter form: on load it fills the period, object, item, stage and
' user pickers, and on print it copies the chosen filters into a JS_MenuRun. Printing then saves
' the branch and item group selections under the session ID, runs the stored procedure, and hands
' the run object to the menu form only if every step succeeds. The report SQL reads a table named
' from Common.JS_OutputName, the same value passed to the procedure as @OutputName.
Imports Cyvotor.libs
Imports Cyvotor.libs.clsData
Imports System.Data.SqlClient
Public Class PM_rptProductionOrderPlanF

#Region "Contants "
#End Region

#Region "Member "
#End Region

#Region "Properties "

#End Region

#Region "Form Event "

  Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    AP_PeriodDate1.Data("")
    ' The period picker is loaded first, then Date1 is set to today.
    AP_PeriodDate1.Date1 = Today
    CF_ObjectList1.Data(1, 0)
    CF_ItemList1.Data(0)
    CF_StageList1.Data("")
    AP_UserList1.Data("(IsGroup=0)")
    Me.Status = 1
    JS_ActionBar1.PrintEnable = True
  End Sub
#End Region

#Region "Print"
  Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
    Dim _FR As New JS_MenuRun

    ''---Luu gia trj vao bien---
    With _FR
      .ReportID = MenuID
      .ModuleID = "PM"
      .SessionID = RowID
     
      .PeriodID1 = AP_PeriodDate1.PeriodID1
      .PeriodID2 = AP_PeriodDate1.PeriodID2
      .Date1 = AP_PeriodDate1.Date1
      .Date2 = AP_PeriodDate1.Date2
      .BranchID = AP_BranchSelect1.Text
      .ObjectID = CF_ObjectList1.Text

      .ItemID = CF_ItemList1.Text
      ' The stage list text is carried in ColorID, and RunSP sends it as @StageID.
      .ColorID = CF_StageList1.Text

      .CreatorID = AP_UserList1.Text
      .iOption = optFillter.Value

      ' Item group selection has no field of its own; it reaches the procedure only through SaveN
      ' under the session ID.
      .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & AP_UserList1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected & CF_StageList1.TextSelected

      .CanPrt = CanPrt
      .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_PM_tmpProductionOrderPlanF]"
    End With

    ''---Luu don vi cần tìm vào tmpbranch và nhóm mã ky tu---
    If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
    ' Each save must succeed before RunSP, which receives the same SessionID.
    If CF_ItemGrpSelect1.SaveN(_FR.SessionID) = False Then Exit Sub

    ''---Thuc hien sp luu du lieu de in---
    If Not RunSP(_FR) Then Exit Sub

    '----Chuyen cac tham so bao cao qua form ket xuat-----
    Call FR.MenuFR.JS_MenuFR(_FR)

  End Sub

#End Region

#Region "Database Event "
  Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
    Dim _cmdSQL As New SqlCommand
    Dim _cnnSQL As New SqlConnection(Common.AP_Code.CNN)
    Try
      _cnnSQL.Open()
      With _cmdSQL
        .Connection = _cnnSQL
        ' A timeout of 0 lets the procedure run without a time limit.
        .CommandTimeout = 0
        .Parameters.Clear()
        .CommandType = CommandType.StoredProcedure
        .CommandText = "PM_rptProductionOrderPlanF"
        .Parameters.AddWithValue("@SessionID", _FR.SessionID)

        .Parameters.AddWithValue("@Date1", _FR.Date1)
        .Parameters.AddWithValue("@Date2", _FR.Date2)
        .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
        .Parameters.AddWithValue("@FItemID", _FR.ItemID)
        .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
      
        .Parameters.AddWithValue("@StageID", _FR.ColorID)
        .Parameters.AddWithValue("@iOption", _FR.iOption)

        .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
        .ExecuteNonQuery()
      End With
      Return True
    Catch ex As Exception
      ' After the message the function returns its default False, so PrintClick stops.
      JS_sErrShow(ex.Message, "Thông báo lỗi ...")
    Finally
      ' Runs on both success and error, so the connection is always closed.
      _cnnSQL.Close()
      _cnnSQL.Dispose()
      _cmdSQL.Dispose()
    End Try
  End Function
#End Region

#Region "Edit "
#End Region

End Class
