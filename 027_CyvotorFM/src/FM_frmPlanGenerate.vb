Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common

' Plan generation (FMZ01): runs FM_spPlanGenerate_Calc, which writes the maintenance plans that the
' cycles of the maintenance items (FM_tblDetailList) call for, for the periods PeriodID1..PeriodID2, and says how many
' plan lines it made.
Public Class FM_frmPlanGenerate

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim APSetup As New JS_APSetup
        AP_Period1.Data("")
        AP_Period1.PeriodID1 = APSetup.PeriodID
        AP_Period1.PeriodID2 = APSetup.PeriodID
        CanAdd = True
        Status = 1
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.AddClick
        JS_ActionBar1.Msg("Đang thực hiện . . .")
        Application.DoEvents()
        Dim _dt As DataTable = Data.JS_fReturnDataTable("FM_spPlanGenerate_Calc", New String() {"@PeriodID1", "@PeriodID2", "@CreatorID"}, New Object() {AP_Period1.PeriodID1, AP_Period1.PeriodID2, JS_UserID}, True)
        If _dt Is Nothing OrElse _dt.Rows.Count = 0 Then Exit Sub
        JS_sAuditLog(MenuID, "Exec", AP_Period1.PeriodID1 & " - " & AP_Period1.PeriodID2, 0)
        ' The action bar clears its message once this click ends, so the outcome shows as an alert.
        If CInt(_dt.Rows(0)("iCount")) > 0 Then
            Subs.JS_sShowAlert("Đã thực hiện xong: " & _dt.Rows(0)("iCount").ToString & " dòng kế hoạch bảo trì.", Text)
        Else
            Subs.JS_sShowAlert("Không có hạng mục nào đến hạn trong kỳ: chu kỳ tính từ kế hoạch hay kết quả bảo trì cuối của máy, hoặc từ ngày mua.", Text)
        End If
    End Sub
End Class
