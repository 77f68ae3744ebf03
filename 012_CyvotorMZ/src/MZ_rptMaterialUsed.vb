''' <summary>
''' Bảng kê nguyên vật liệu sử dụng [MY04]: materials used by the products of the period, as a report of MZ_rptCost.
''' </summary>
Public Class MZ_rptMaterialUsed
    Inherits MZ_rptCost

    Public Sub New()
        Text = "Bảng kê nguyên vật liệu sử dụng"
    End Sub
End Class
