''' <summary>
''' Kết chuyển chi phí sản xuất (TK 62x) [MZT]: transfers the period's production costs (621, 622, 627) to work in progress (154) by cost centre, as a run of MZ_frmCostRun.
''' </summary>
Public Class MZ_frmCostTransfer62
    Inherits MZ_frmCostRun

    Public Sub New()
        SPName = "MZ_spCostTransfer62_Calc"
        Text = "Kết chuyển chi phí sản xuất (TK 62x)"
    End Sub
End Class
