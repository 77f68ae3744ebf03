''' <summary>
''' Lịch triển khai Đơn hàng (SIS2): the orders and their due dates; a double click opens the order.
''' </summary>
Public Class SI_frmScheduleSO
    Inherits SI_frmSchedule

    Public Sub New()
        MyBase.New()
        _SP = "SI_spScheduleSO_Find" : _DocMenuID = "SO"
        Text = "Lịch triển khai Đơn hàng"
    End Sub
End Class
