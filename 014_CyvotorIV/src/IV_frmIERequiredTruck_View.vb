Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
''' <summary>
''' Thông tin vận chuyển (IRST): the stock requests with their booked trucks; a double click opens
''' the goods of the request in IV_frmIERequiredTruck_Detail.
''' </summary>
Public Class IV_frmIERequiredTruck_View

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim _Col As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            ' The default condition is ExpectDate equal to today. JS_fCDate turns the date into
            ' the literal used in the condition.
            .SQLNoRow = "(V.ExpectDate=" & Funs.JS_fCDate(Today) & ")"
        End With
        ' This runs the first search as the form opens.
        dgvList.Find()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Dim _Session As New JS_Session
        With _Session
            ' The branch filter is saved under this form's RowID before searching, because the
            ' procedure receives the same RowID as @SessionID. If Save12 fails, the grid keeps its
            ' previous data.
            .CFID = "BranchID" : .SessionID = RowID : .CodeID = "%" : .iAllow = 1
            If Not .Save12() Then Exit Sub
        End With
        ' SQLWhere carries the conditions typed in the search bar.
        dgvList.DataSource = Data.JS_fReturnDataTable("IV_spIERequiredTruck_Find", {"@SessionID", "@Where", "@OutputName"}, {RowID, dgvList.SQLWhere, JS_OutputName}, True)
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        ' A double click with no current row opens nothing.
        If dgvList.CurrentRow Is Nothing Then Exit Sub
        With New IV_frmIERequiredTruck_Detail
            .MenuAllow = MenuAllow
            ' The MRowID of the clicked row is the key the detail form loads by.
            .RowID = CStr(dgvList.Item("MRowID", dgvList.CurrentRow.Index).Value)
            .ShowDialog(Me)
        End With
    End Sub
End Class
