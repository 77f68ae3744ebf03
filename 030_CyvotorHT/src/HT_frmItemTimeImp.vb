Imports Cyvotor.Libs
''' <summary>
''' Item Time Imp [TZU1]: reads the time work of the dates chosen from Excel (JS_frmImport) and hands
''' it to SPName, as HT_frmItemGroupImp does for group piece work.
''' </summary>
Public Class HT_frmItemTimeImp
    Protected SPName As String = "HT_spItemTime_Imp"

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.IsHRM = True
        AP_PeriodDate1.IsRange = True
        AP_PeriodDate1.Data("")

        Me.CanAdd = True : Me.CanEdit = True
        Me.Status = 0
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        Using frm As New JS_frmImport(MenuID)
        If frm.ShowDialog(AP_MainForm) = Windows.Forms.DialogResult.OK Then
            ExcelLoad()
        End If
        End Using
    End Sub

    Private Sub ExcelLoad()
        Dim ParaN() As String = {"@Date1", "@Date2", "@CreatorID", "@OutputName"}
        Dim ParaV() As Object = {AP_PeriodDate1.Date1, AP_PeriodDate1.Date2, JS_UserID, JS_OutputName}
        If Data.JS_fExecuteNonQuery(SPName, ParaN, ParaV, True) Then
            JS_sAuditLog(MenuID, "Exec", AP_PeriodDate1.PeriodID1, 0D)
            JS_sShowAlert("Đã nhận chấm công từ Excel thành công.", "Thông báo")
        End If
    End Sub
End Class
