Imports System.Windows.Forms
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports Cyvotor.Libs

Partial Public Class IV_frmIERequired
    Inherits Cyvotor.Libs.JS_Form

#Region "菜单"
    '分配商品
    Private Sub btnAllo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAllo.Click
        sptDetail.SelectedTabIndex = 0
        ' Commit pending detail edits first, so the item dialog works on the same list without
        ' pending changes.
        _Detail.DetailList.AcceptChanges()
        Dim f As New ALL.AP_frmItemSum
        With f
            .MenuAllow = Me.MenuAllow
            ' These strings are column names in the detail list and must match its columns.
            .ItemID = "ItemID"
            .ItemName = "ItemName"
            .ColorID = "ColorID"
            .ItemSize = "ItemSize"
            .iStatus = Status
            .Data = _Detail.DetailList
            If f.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

            End If
        End With
    End Sub

    Private Sub btnTruck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTruck.Click
        ' Load _List for the current row ID before handing it to the truck dialog below.
        ' The request is read into its own object, so the screen's list keeps its rows.
        Dim _Doc As New IV_clsIERequired
        _Doc.DataGet(lblMRowID.Text)

        Dim f As New IV_frmIERequiredTruck
        With f
            .List = _Doc
            .MenuAllow = Me.MenuAllow
            .MPID = txtDocumentID.Text
            .ExpectDate = cldExpectDate.Value
            .ShowDialog(Me)
        End With
    End Sub

#End Region


End Class
