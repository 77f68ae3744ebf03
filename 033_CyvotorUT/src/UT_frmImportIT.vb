''' <summary>
''' The Excel import of UT_frmImportII for stock transfers (UT_spImportIT_Load, _Dup and _Save).
''' </summary>
Public Class UT_frmImportIT
    Inherits UT_frmImportII

    Public Sub New()
        MyBase.New()
        ImportID = "IT"
        DocName = "Phiếu chuyển kho"
        Me.Text = "Nhập khẩu Phiếu chuyển kho"
    End Sub
End Class
