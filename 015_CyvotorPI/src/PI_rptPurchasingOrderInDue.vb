''' <summary>
''' Purchasing Order In Due: PI_rptPurchasing running PI_rptPurchasingOrderInDue.
''' </summary>
Public Class PI_rptPurchasingOrderInDue
    Inherits PI_rptPurchasing

    Public Sub New()
        MyBase.New()
        SPName = "PI_rptPurchasingOrderInDue"
        Text = "Purchasing Order In Due"
        CF_ObjectList2.Visible = False
        JS_iData1.Visible = False
    End Sub
End Class
