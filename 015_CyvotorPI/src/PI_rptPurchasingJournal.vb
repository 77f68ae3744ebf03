''' <summary>
''' Purchasing Journal: PI_rptPurchasing running PI_rptPurchasingJournal.
''' </summary>
Public Class PI_rptPurchasingJournal
    Inherits PI_rptPurchasing

    ''' <summary>
    ''' The journal hides the item group and item choices; item groups then still save and the item
    ''' value is still sent.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        SPName = "PI_rptPurchasingJournal"
        Text = "Purchasing Journal"
        CF_ItemGrpSelect1.Visible = False
        CF_ItemList1.Visible = False
    End Sub
End Class
