Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
''' <summary>
''' Danh sách Lô hàng (IML): the item lots received into stock, found through the grid's search bar.
''' </summary>
Public Class IM_frmItemLotList

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim _Col As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = True
            .ReadOnly = True
            .CreatePanel()
            .SQLNoRow = "(L.ItemLot='')"
        End With
        dgvList.Find()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        dgvList.DataSource = Data.JS_fReturnDataTable("IM_spItemLot_Find", {"@Where", "@OutputName"}, {dgvList.SQLWhere, JS_OutputName}, True)
    End Sub
End Class
