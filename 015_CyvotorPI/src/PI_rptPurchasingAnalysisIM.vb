''' <summary>
''' Purchasing Analysis IM: PI_rptPurchasing running PI_rptPurchasingAnalysisIM.
''' </summary>
Public Class PI_rptPurchasingAnalysisIM
    Inherits PI_rptPurchasing

    Public Sub New()
        MyBase.New()
        SPName = "PI_rptPurchasingAnalysisIM"
        Text = "Purchasing Analysis IM"
        AP_UserList1.Visible = False
    End Sub
End Class
