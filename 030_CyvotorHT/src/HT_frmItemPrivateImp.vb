''' <summary>
''' Item Private Imp [TZU2]: the piece work of each employee read from Excel, as HT_frmItemTimeImp.
''' </summary>
Public Class HT_frmItemPrivateImp
    Inherits HT_frmItemTimeImp

    Public Sub New()
        SPName = "HT_spItemPrivate_Imp"
        Text = "Item Private Imp"
    End Sub
End Class
