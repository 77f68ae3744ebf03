' Lets the user choose a date range and run an import dialog; when the dialog returns OK, the
' range, the current user and the output name are passed to the stored procedure
' HT_spItemGroup_Imp.
Imports Cyvotor.Libs
Public Class HT_frmItemGroupImp

#Region "--- Arguments ---"
#End Region

#Region "--- Load ---"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.IsHRM = True
        AP_PeriodDate1.IsRange = True
        AP_PeriodDate1.Data("")

        Me.CanAdd = True : Me.CanEdit = True
        Me.Status = 0
    End Sub
#End Region

#Region "--- Functions ---"
#End Region

#Region "--- Action ---"
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        Using frm As New JS_frmImport(MenuID)
            If frm.ShowDialog(AP_MainForm) = Windows.Forms.DialogResult.OK Then
                ' The procedure runs only after the dialog returns OK, so cancelling the import
                ' leaves the database untouched.
                ExcelLoad()
            End If
        End Using
    End Sub

    Private Sub ExcelLoad()
        ' Names and values pair by index, so both arrays must keep the same order and length.
        Dim ParaN() As String = {"Date1", "Date2", "@CreatorID", "@OutputName"}
        Dim ParaV() As Object = {AP_PeriodDate1.Date1, AP_PeriodDate1.Date2, JS_UserID, JS_OutputName}

        ' The confirmation message is shown only when the call returns True.
        If Data.JS_fExecuteNonQuery("HT_spItemGroup_Imp", ParaN, ParaV, True) Then
            JS_fMsgBox("Đã nhận chấm công từ Excel thành công. Vui lòng mở Chấm công sản phẩm nhóm (theo ngày) để kiểm tra lại.", MsgBoxStyle.OkOnly, JS_Enum.JS_MsgImage.Information, JS_Enum.JS_MsgButton.OK)
        End If
    End Sub
#End Region

End Class
