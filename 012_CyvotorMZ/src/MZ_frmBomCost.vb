''' <summary>
''' Tính giá thành định mức [MZN]: works out the standard cost of each product from its bill of materials, as a run of MZ_frmCostRun.
''' </summary>
Public Class MZ_frmBomCost
    Inherits MZ_frmCostRun

    Public Sub New()
        SPName = "MZ_spBomCost_Calc"
        Text = "Tính giá thành định mức"
    End Sub
End Class
