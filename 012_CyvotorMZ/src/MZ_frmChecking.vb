''' <summary>
''' Kiểm tra số liệu tính giá thành [MZ1]: checks the period's data before the costing run and lists what is missing or wrong, as a run of MZ_frmCostRun.
''' </summary>
Public Class MZ_frmChecking
    Inherits MZ_frmCostRun

    Public Sub New()
        SPName = "MZ_spChecking_Calc"
        Text = "Kiểm tra số liệu tính giá thành"
    End Sub
End Class
