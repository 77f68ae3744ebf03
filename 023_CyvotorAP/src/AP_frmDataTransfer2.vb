''' <summary>
''' The second version of the data transfer: the same screen running AP_spDataTransfer2.
''' </summary>
Public Class AP_frmDataTransfer2
    Inherits AP_frmDataTransfer1

    Public Sub New()
        MyBase.New()
        TransferSP = "AP_spDataTransfer2"
        Me.Text = "Chuyển đổi dữ liệu (phiên bản 2)"
    End Sub
End Class
