''' <summary>
''' Purchasing AVG: PI_rptPurchasing running PI_rptPurchasingAVG.
''' </summary>
Public Class PI_rptPurchasingAVG
    Inherits PI_rptPurchasing

    Public Sub New()
        MyBase.New()
        SPName = "PI_rptPurchasingAVG"
        Text = "Purchasing AVG"
        CF_ObjectList2.Visible = False
        AP_UserList1.Visible = False
    End Sub
End Class
