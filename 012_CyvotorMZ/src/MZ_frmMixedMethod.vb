''' <summary>
''' Tính giá thành theo phương pháp hỗn hợp [MZC]: works out the actual cost of the period's products by the mixed (factor and ratio) method, as a run of MZ_frmCostRun.
''' </summary>
Public Class MZ_frmMixedMethod
    Inherits MZ_frmCostRun

    Public Sub New()
        SPName = "MZ_spMixedMethod_Calc"
        Text = "Tính giá thành theo phương pháp hỗn hợp"
    End Sub
End Class
