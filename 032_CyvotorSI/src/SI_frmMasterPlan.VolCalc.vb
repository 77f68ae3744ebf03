' Recomputes one detail row's four volume quantities by multiplying each matching inventory
' quantity by that row's Factor.
Imports Cyvotor.FR
Imports Cyvotor.Libs
Imports DevComponents.DotNetBar

Imports Cyvotor.ALL

Partial Public Class SI_frmMasterPlan
    Inherits JS_Form

    Private Sub VolCalcSRV(ByVal _Row As Integer)
        With _Detail.DataList.Rows(_Row)
            ' Each result overwrites the previous value, so calling it again after a Factor change
            ' simply recomputes.
            .Item("VolQtyAJ") = .Item("InvQtyAJ") * .Item("Factor")
            .Item("VolQtyPO") = .Item("InvQtyPO") * .Item("Factor")
            .Item("VolQtyPM") = .Item("InvQtyPM") * .Item("Factor")
            .Item("VolQtyOM") = .Item("InvQtyOM") * .Item("Factor")
        End With
    End Sub
End Class
