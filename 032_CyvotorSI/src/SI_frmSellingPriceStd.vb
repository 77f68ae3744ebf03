''' <summary>
''' Bảng giá bán chuẩn (SPS): the standard selling prices, the same for every customer, so the price list has no
''' customer lines.
''' </summary>
Public Class SI_frmSellingPriceStd
    Inherits SI_frmSellingPrice

    Public Sub New()
        MyBase.New()
        SuperTabItem5.Visible = False
        btnCFO.Visible = False
        Text = "Bảng giá bán chuẩn"
    End Sub
End Class
