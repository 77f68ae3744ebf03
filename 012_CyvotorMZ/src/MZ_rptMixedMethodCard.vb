''' <summary>
''' Thẻ tính giá thành (phương pháp hỗn hợp) [MY02]: cost card of each product by the mixed method, as a report of MZ_rptCost.
''' </summary>
Public Class MZ_rptMixedMethodCard
    Inherits MZ_rptCost

    Public Sub New()
        Text = "Thẻ tính giá thành (phương pháp hỗn hợp)"
    End Sub
End Class
