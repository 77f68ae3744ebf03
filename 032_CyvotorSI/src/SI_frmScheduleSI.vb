''' <summary>
''' Lịch giao hàng (SIS1): the delivery dates of the order lines; a line's dates change in SI_frmScheduleSIDetail.
''' </summary>
Public Class SI_frmScheduleSI
    Inherits SI_frmSchedule

    Public Sub New()
        MyBase.New()
        _SP = "SI_spScheduleSI_Find"
        Text = "Lịch giao hàng"
    End Sub

    Protected Overrides Function RowOpen(ByVal _iRow As Integer) As Boolean
        Dim _frm As New SI_frmScheduleSIDetail
        _frm.MenuAllow = MenuAllow
        _frm.RowID = CStr(dgvList("RowID", _iRow).Value)
        Return _frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK
    End Function
End Class
