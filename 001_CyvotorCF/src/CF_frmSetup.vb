Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs

''' <summary>
''' The catalogue settings of the active setup (AP_tblSetup through JS_APSetup): which item
''' details are kept (color, size, location, lot, serial, inventory units 2 and 3) and the decimals of
''' quantities and prices. Save writes the whole setup row back with JS_APSetup.Save.
''' </summary>
Public Class CF_frmSetup
    Private _AP As JS_APSetup

    Private Sub DataLoad()
        _AP = New JS_APSetup
        chkIsColor.Checked = _AP.IsColor
        chkIsItemSize.Checked = _AP.IsItemSize
        chkIsLocation.Checked = _AP.IsLocation
        chkIsLot.Checked = _AP.IsLot
        chkIsSeri.Checked = _AP.IsSeri
        chkIsViewUM.Checked = _AP.IsViewUM
        chkIsVolQty.Checked = _AP.IsVolQty
        chkIsPkgQty.Checked = _AP.IsPkgQty
        nudDecQty.Value = _AP.DecQty
        nudDecPrice.Value = _AP.DecPrice
        JS_ActionBar1.Status = 1
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataLoad()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        With _AP
            .IsColor = chkIsColor.Checked
            .IsItemSize = chkIsItemSize.Checked
            .IsLocation = chkIsLocation.Checked
            .IsLot = chkIsLot.Checked
            .IsSeri = chkIsSeri.Checked
            .IsViewUM = chkIsViewUM.Checked
            .IsVolQty = chkIsVolQty.Checked
            .IsPkgQty = chkIsPkgQty.Checked
            .DecQty = nudDecQty.Value
            .DecPrice = nudDecPrice.Value
            If .Save() = False Then Exit Sub
        End With
        JS_sAuditLog(MenuID, "Edit", "", 0D)
        DataLoad()
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        DataLoad()
    End Sub
End Class
