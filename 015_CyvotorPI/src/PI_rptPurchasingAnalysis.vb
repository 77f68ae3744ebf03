''' <summary>
''' Purchasing Analysis: PI_rptPurchasing running PI_rptPurchasingAnalysis.
''' </summary>
Public Class PI_rptPurchasingAnalysis
    Inherits PI_rptPurchasing

    Public Sub New()
        MyBase.New()
        SPName = "PI_rptPurchasingAnalysis"
        Text = "Purchasing Analysis"
        AP_UserList1.Visible = False
    End Sub
End Class
