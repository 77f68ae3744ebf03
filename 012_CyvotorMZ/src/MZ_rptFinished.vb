''' <summary>
''' Bảng kê thành phẩm hoàn thành [MY05]: finished products of the period and their cost, as a report of MZ_rptCost.
''' </summary>
Public Class MZ_rptFinished
    Inherits MZ_rptCost

    Public Sub New()
        Text = "Bảng kê thành phẩm hoàn thành"
    End Sub
End Class
