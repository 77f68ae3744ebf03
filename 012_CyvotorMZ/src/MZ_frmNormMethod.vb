''' <summary>
''' Tính giá thành theo phương pháp định mức [MZR]: works out the actual cost of the period's products by the norm method, as a run of MZ_frmCostRun.
''' </summary>
Public Class MZ_frmNormMethod
    Inherits MZ_frmCostRun

    Public Sub New()
        SPName = "MZ_spNormMethod_Calc"
        Text = "Tính giá thành theo phương pháp định mức"
    End Sub
End Class
