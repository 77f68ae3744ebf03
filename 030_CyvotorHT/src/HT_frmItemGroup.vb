''' <summary>
''' Item Group [TPM1]: the piece work of a group on a day: each employee with the item made and the
''' rates the time master applies, as the documents of HT_frmEntry. Excel reads a day's group piece
''' work through HT_frmItemGroupImp.
''' </summary>
Public Class HT_frmItemGroup
    Inherits HT_frmEntry

    Public Sub New()
        SPName = "HT_spItemGroup"
        DetailFields = {"Quantity", "SkilledRate", "BonusRate", "AbcRate", "Remarks"}
        IsItem = True
        btnExcel.Visible = True
        Text = "Item Group"
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        With New HT_frmItemGroupImp
            .MenuAllow = MenuAllow
            .ShowDialog(Me)
        End With
        dgvList.Find()
    End Sub
End Class
