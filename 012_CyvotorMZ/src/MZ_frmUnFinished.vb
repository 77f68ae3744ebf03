''' <summary>
''' Sản phẩm dở dang cuối kỳ [MXU]: the work in progress of each product and cost centre at the end of the period, with its degree of completion, as the period data of MZ_frmPeriodData.
''' </summary>
Public Class MZ_frmUnFinished
    Inherits MZ_frmPeriodData

    Public Sub New()
        SPName = "MZ_spUnFinished"
        DetailFields = {"JobID", "InvQty", "Ratio", "Amount"}
        Text = "Sản phẩm dở dang cuối kỳ"
    End Sub
End Class
