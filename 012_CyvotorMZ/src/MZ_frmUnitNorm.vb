''' <summary>
''' Định mức chi phí đơn vị [MXN]: the norm cost of one unit of each product, by cost element (materials 621, labour 622, overheads 627), as the period data of MZ_frmPeriodData.
''' </summary>
Public Class MZ_frmUnitNorm
    Inherits MZ_frmPeriodData

    Public Sub New()
        SPName = "MZ_spUnitNorm"
        DetailFields = {"Amount621", "Amount622", "Amount627"}
        Text = "Định mức chi phí đơn vị"
    End Sub
End Class
