''' <summary>
''' The report of SC_rptInspectedLogE for the gate checks of goods coming in (SC_frmImportInspected).
''' </summary>
Public Class SC_rptInspectedLogI
    Inherits SC_rptInspectedLogE

    Public Sub New()
        MyBase.New()
        ReportSP = "SC_rptInspectedLogI"
        Me.Text = "Nhật ký kiểm soát hàng Vào cổng"
    End Sub
End Class
