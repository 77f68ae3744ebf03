''' <summary>
''' Purchasing Order Over Due: PI_rptPurchasing running PI_rptPurchasingOrderOverDue.
''' </summary>
Public Class PI_rptPurchasingOrderOverDue
    Inherits PI_rptPurchasing

    Public Sub New()
        MyBase.New()
        SPName = "PI_rptPurchasingOrderOverDue"
        Text = "Purchasing Order Over Due"
        CF_ObjectList2.Visible = False
        JS_iData1.Visible = False
    End Sub
End Class
