Imports Cyvotor.Libs

''' <summary>
''' Brings the data of an earlier database on the same server (its name in the box) into this one
''' through the transfer procedure of this screen (AP_spDataTransfer1).
''' </summary>
Public Class AP_frmDataTransfer1
    Protected TransferSP As String = "AP_spDataTransfer1"

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        JS_ActionBar1.Status = 1
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        AP_Err.Clear()
        If Funs.JS_fErrorPro(txtDataName, 2, "") Then Exit Sub
        If Funs.JS_fMsgBox("Anh/Chị có chắc chắn muốn CHUYỂN dữ liệu từ " & txtDataName.Text & "?", MsgBoxStyle.YesNo, JS_Enum.JS_MsgImage.Question, JS_Enum.JS_MsgButton.Both) = DialogResult.No Then Exit Sub
        If Data.JS_fExecuteNonQuery(TransferSP, New String() {"@DataName", "@CreatorID"}, New Object() {txtDataName.Text, Common.JS_UserID}, True) Then
            Subs.JS_sShowAlert("Đã chuyển dữ liệu thành công.", "Thông báo")
            Me.DialogResult = DialogResult.OK
        End If
    End Sub
End Class
