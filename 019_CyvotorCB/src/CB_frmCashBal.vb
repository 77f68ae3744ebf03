' Sets up a read-only grid with a summary bar when the form loads, then fills it with the table
' returned for CB_spCashBal_Load.
Imports Cyvotor.Libs

Public Class CB_frmCashBal

    Private Sub Grid()
        Dim gridCol As New JS_GridCol("CBB", Me.dgvList)
        With Me.dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = False
            .IsUseAdvMenu = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = True
            .CreatePanel()
        End With
    End Sub

    Private Sub DataLoad()
        Dim dt As New DataTable
        dt = Cyvotor.Libs.Data.JS_fReturnDataTable("CB_spCashBal_Load", True)
        ' Clearing the source first drops any earlier binding before the new table is attached.
        Me.dgvList.DataSource = Nothing
        Me.dgvList.DataSource = dt
    End Sub


    Private Sub CB_frmCashBal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Grid runs first so automatic column generation is already off when data is bound.
        Me.Grid()
        Me.DataLoad()
    End Sub

End Class
