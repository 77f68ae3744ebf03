''' <summary>
''' Giá thành kế hoạch (phương pháp tỷ lệ) [MXR]: the planned cost of each product of a cost centre, from which the ratio method spreads the actual cost, as the period data of MZ_frmPeriodData.
''' </summary>
Public Class MZ_frmRatioZ
    Inherits MZ_frmPeriodData

    Public Sub New()
        SPName = "MZ_spRatioZ"
        DetailFields = {"JobID", "Amount"}
        Text = "Giá thành kế hoạch (phương pháp tỷ lệ)"
    End Sub
End Class
