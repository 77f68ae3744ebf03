''' <summary>
''' Purchasing Sum: PI_rptPurchasing running PI_rptPurchasingSum.
''' </summary>
Public Class PI_rptPurchasingSum
    Inherits PI_rptPurchasing

    Public Sub New()
        MyBase.New()
        SPName = "PI_rptPurchasingSum"
        Text = "Purchasing Sum"
        CF_ObjectList2.Visible = False
        AP_UserList1.Visible = False
    End Sub
End Class
