' A serial lookup form: pressing Enter in txtItemSeri runs the stored procedure RM_spSeriFind with
' that serial and shows the rows in a read-only grid through a binding source. Double-clicking a
' row opens the transaction screen for that row. Grid setup runs once on load, before any search
' fills the grid.
Imports Cyvotor.Libs
Imports Cyvotor.ALL

Public Class RM_frmSeriFind
#Region "Khai bao bien"
    Private _dt As New DataTable
    Private WithEvents bds As New BindingSource
#End Region

#Region "Ham xu ly"
    Private Sub Grid()
        dgvList.Dock = DockStyle.Fill
        Dim _gridColumn As New JS_GridCol(MenuID, dgvList)

        With dgvList
            ' The grid does not build columns from the query result, so it needs columns named
            ' MRowID, TransID and IsImport for the double-click handler to read.
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With
    End Sub

    Private Sub Find(ByVal _ItemSeri As String)
        Dim _parameter() As String = New String() {"@ItemSeri"}
        Dim _valuePara() As Object = New Object() {_ItemSeri}

        ' Each search replaces _dt and rebinds it, so the grid shows only the latest serial's
        ' rows.
        _dt = Cyvotor.Libs.Data.JS_fReturnDataTable("RM_spSeriFind", _parameter, _valuePara, True)
        bds.DataSource = _dt
        dgvList.DataSource = bds
    End Sub
#End Region

#Region "Form load & dong form"

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Grid()
    End Sub
#End Region

#Region "Su kien grid/txt"
    Private Sub txtItemSeri_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItemSeri.KeyDown
        If e.KeyData = Keys.Enter Then
            ' An empty box skips the query and leaves earlier results in place. Focus returns to
            ' the box either way.
            If Not txtItemSeri.Text.Equals("") Then
                Find(txtItemSeri.Text)
            End If
            txtItemSeri.Focus()
        End If
    End Sub


    Private Sub dgvList_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvList.CellDoubleClick
        ' A header double-click gives row index -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        With dgvList
            Dim menuRun As New JS_MenuRun
            With menuRun
                .IsThrilldown = True
                ' MRowID supplies both the entry and the row identifier.
                .EntryID = CStr(dgvList.Item("MRowID", e.RowIndex).Value)
                .RowID = CStr(dgvList.Item("MRowID", e.RowIndex).Value)
            End With

            ' If TransID is "RI", the row opens module RM, menu RI. Any other TransID opens module
            ' IV, with menu IMI when IsImport is true and IME otherwise.
            If .Item("TransID", e.RowIndex).Value.Equals("RI") Then
                menuRun.ModuleID = "RM"
                menuRun.MenuID = "RI"
            Else
                menuRun.ModuleID = "IV"
                If CBool(.Item("IsImport", e.RowIndex).Value) Then
                    menuRun.MenuID = "IMI"
                Else
                    menuRun.MenuID = "IME"
                End If

            End If
            MenuAll.JS_TransOpen(menuRun)
        End With
    End Sub
#End Region

End Class
