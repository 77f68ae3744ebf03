Imports Cyvotor.Libs
''' <summary>
''' Dự toán nhập kho (IVX56): the balance held in each location of a store on a date, to plan where
''' incoming goods go.
''' </summary>
Public Class IV_frmLocationBal

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ComboCF.JS_sCFStoreList(cmbStoreID, "", True, False, True)
        cldDateBal.Value = Today
        Dim _Col As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = True
            .CreatePanel()
        End With
    End Sub

    Private Sub btnView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnView.Click
        If Funs.JS_fErrorPro(cmbStoreID, 2, "") Then Exit Sub
        dgvList.DataSource = Data.JS_fReturnDataTable("IV_spLocationBal_Load", {"@StoreID", "@DateBal"}, {cmbStoreID.Text, cldDateBal.Value}, True)
    End Sub
End Class
