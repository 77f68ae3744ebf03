''' <summary>
''' Purchasing Order Plan: PI_rptPurchasing running PI_rptPurchasingOrderPlan.
''' </summary>
Public Class PI_rptPurchasingOrderPlan
    Inherits PI_rptPurchasing

    Public Sub New()
        MyBase.New()
        SPName = "PI_rptPurchasingOrderPlan"
        Text = "Purchasing Order Plan"
        AP_UserList1.Visible = False
        JS_iData1.Visible = False
    End Sub
End Class
