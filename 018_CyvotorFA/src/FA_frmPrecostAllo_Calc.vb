Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common

' Allocation of the prepaid costs (FZC): runs FA_spPrecostAllo_Calc for the periods PeriodID1..PeriodID2.
Public Class FA_frmPrecostAllo_Calc

    ''' <summary>
    ''' Both period bounds default to the current period, so an unchanged run covers exactly one
    ''' period. CanAdd and Status 1 enable the Add button that starts the run.
    ''' </summary>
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
        ' DoEvents lets the progress message paint before the blocking database call.
        Application.DoEvents()
        ' The procedure gets both periods and the current user. A success is audited with the
        ' period range; a failure clears the message.
        If Data.JS_fExecuteNonQuery("FA_spPrecostAllo_Calc", New String() {"@PeriodID1", "@PeriodID2", "@CreatorID"}, New Object() {AP_Period1.PeriodID1, AP_Period1.PeriodID2, JS_UserID}, True) Then
            JS_sAuditLog(MenuID, "Exec", AP_Period1.PeriodID1 & " - " & AP_Period1.PeriodID2, 0)
            JS_ActionBar1.Msg("Đã thực hiện xong")
        Else
            JS_ActionBar1.Msg("")
        End If
    End Sub
End Class
