''' <summary>
''' Hệ số quy đổi sản phẩm chuẩn [MXS]: the factor that converts each product of a cost centre to the standard product (factor method), as the period data of MZ_frmPeriodData.
''' </summary>
Public Class MZ_frmStdFactor
    Inherits MZ_frmPeriodData

    Public Sub New()
        SPName = "MZ_spStdFactor"
        DetailFields = {"JobID", "Factor"}
        Text = "Hệ số quy đổi sản phẩm chuẩn"
    End Sub
End Class
