''' <summary>
''' Purchasing Price: PI_rptPurchasing running PI_rptPurchasingPrice.
''' </summary>
Public Class PI_rptPurchasingPrice
    Inherits PI_rptPurchasing

    Public Sub New()
        MyBase.New()
        SPName = "PI_rptPurchasingPrice"
        Text = "Purchasing Price"
        ' Hides CF_ObjectList2, AP_UserList1 and JS_iData1 together; every other report here hides
        ' fewer of them.
        CF_ObjectList2.Visible = False
        AP_UserList1.Visible = False
        JS_iData1.Visible = False
    End Sub
End Class
