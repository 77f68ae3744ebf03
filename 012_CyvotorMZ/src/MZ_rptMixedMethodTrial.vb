''' <summary>
''' Bảng tổng hợp giá thành (phương pháp hỗn hợp) [MY01]: cost summary by the mixed method, as a report of MZ_rptCost.
''' </summary>
Public Class MZ_rptMixedMethodTrial
    Inherits MZ_rptCost

    Public Sub New()
        Text = "Bảng tổng hợp giá thành (phương pháp hỗn hợp)"
    End Sub
End Class
