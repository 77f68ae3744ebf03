''' <summary>
''' Phân tích giá thành (phương pháp hỗn hợp) [MY09]: cost analysis by cost element, by the mixed method, as a report of MZ_rptCost.
''' </summary>
Public Class MZ_rptMixedMethodAnalysis
    Inherits MZ_rptCost

    Public Sub New()
        Text = "Phân tích giá thành (phương pháp hỗn hợp)"
    End Sub
End Class
