''' <summary>
''' The Excel import of UT_frmImportII for stock issues (UT_spImportIE_Load, _Dup and _Save).
''' </summary>
Public Class UT_frmImportIE
    Inherits UT_frmImportII

    Public Sub New()
        MyBase.New()
        ImportID = "IE"
        DocName = "Phiếu xuất kho"
        Me.Text = "Nhập khẩu Phiếu xuất kho"
    End Sub
End Class
