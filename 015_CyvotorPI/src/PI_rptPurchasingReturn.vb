''' <summary>
''' Purchasing Return: PI_rptPurchasing running PI_rptPurchasingReturn.
''' </summary>
Public Class PI_rptPurchasingReturn
    Inherits PI_rptPurchasing

    Public Sub New()
        MyBase.New()
        SPName = "PI_rptPurchasingReturn"
        Text = "Purchasing Return"
        CF_ObjectList2.Visible = False
        AP_UserList1.Visible = False
    End Sub
End Class
