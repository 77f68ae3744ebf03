''' <summary>
''' Report whose header shows the current branch's name, address and phone, looked up each time the
''' header is formatted.
''' </summary>
Public Class RM_rptRetailBill_DRAVAREL

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format
        ' The branch comes from the shared JS_BranchID setting, so the header follows whichever
        ' branch is current at print time.
        Dim J As New Cyvotor.Libs.JS_BranchInfo(Cyvotor.Libs.Common.JS_BranchID)
        lblBranchName.Text = J.BranchName
        lblBranchAddress.Text = J.Address
        lblBranchTel.Text = "Tel: " & J.Tel

    End Sub
End Class
