' Fills the report header's branch name, address and phone labels from the current branch's record
' whenever the header is formatted.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Login

Public Class RM_rptRetailBill_HPH

  Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.Format
        Dim c As New JS_BranchInfo(Common.JS_BranchID)
        Me.lblBranchName.Text = c.BranchName
        Me.lblBranchAddress.Text = c.Address
        ' The phone number is shown after a fixed Vietnamese label.
        Me.lblBranchTel.Text = "Điện thoại: " & c.Tel
    End Sub
End Class
