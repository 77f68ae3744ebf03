Public Class HI_frmInsuranceCalc
    Private Sub HI_frmInsuranceCalc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.AP_PeriodDate1.Data("")
        Me.CanEdit = True
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        RowID = Libs.Funs.JS_NewID()
        ' If either selection fails to save, the procedure is never run.
        If Me.AP_BranchSelect1.Save(RowID) = False Then Exit Sub
        If Me.AP_DepartmentSelect1.Save(RowID) = False Then Exit Sub

        ' A failed run does nothing here: no log and no message.
        If Me.Run() = False Then
        Else
            Libs.Subs.JS_sAuditLog(MenuID, "Exec", Me.AP_PeriodDate1.PeriodID1, 0D)
            Libs.Funs.JS_fMsgBox("Đã thực hiện tính Bảo hiểm thành công.", MsgBoxStyle.OkCancel, Libs.JS_Enum.JS_MsgImage.Information, Libs.JS_Enum.JS_MsgButton.OK)
        End If
    End Sub
    Private Function Run() As Boolean
        Dim Params() As String = {"@PeriodID", "@BranchID", "@UserID", "@IsNew", "@SessionID"}
        Dim Values() As Object = {Me.AP_PeriodDate1.PeriodID2, Libs.Common.JS_BranchID, Libs.Common.JS_UserID, Me.chkIsNew.Checked, RowID}
        Return Libs.Data.JS_fExecuteNonQueryNoTrans("HI_spInsurance_Calc", Params, Values, True)
    End Function

End Class
