''' <summary>
''' The Excel import of UT_frmImportII for production norms (UT_spImportPN_Load, _Dup and _Save).
''' </summary>
Public Class UT_frmImportPN
    Inherits UT_frmImportII

    Public Sub New()
        MyBase.New()
        ImportID = "PN"
        DocName = "Định mức sản xuất"
        Me.Text = "Nhập khẩu Định mức sản xuất"
    End Sub
End Class
