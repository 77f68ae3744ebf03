''' <summary>
''' Purchasing Nearest: PI_rptPurchasing running PI_rptPurchasingNearest.
''' </summary>
Public Class PI_rptPurchasingNearest
    Inherits PI_rptPurchasing

    ''' <summary>
    ''' Period, buyer and creator are hidden, but Print still reads their controls and passes those
    ''' values to the procedure.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        SPName = "PI_rptPurchasingNearest"
        Text = "Purchasing Nearest"
        AP_PeriodDate1.Visible = False
        CF_ObjectList2.Visible = False
        AP_UserList1.Visible = False
    End Sub
End Class
