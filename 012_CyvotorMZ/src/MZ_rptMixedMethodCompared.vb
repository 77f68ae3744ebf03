''' <summary>
''' So sánh giá thành thực tế và định mức (phương pháp hỗn hợp) [MY03]: actual cost against the norm, by the mixed method, as a report of MZ_rptCost.
''' </summary>
Public Class MZ_rptMixedMethodCompared
    Inherits MZ_rptCost

    Public Sub New()
        Text = "So sánh giá thành thực tế và định mức (phương pháp hỗn hợp)"
    End Sub
End Class
