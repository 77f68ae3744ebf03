Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Subs
Imports System.Data.SqlClient

' Picks the asset cards of a branch (FA_spCardList_Find, as FA_frmAssetTransferFM does) and saves the
' ticked ones under a new RowID, which the caller hands to its own _Selected/_Get procedure.
Public Class FA_frmLiquidationFAB
    Dim _AP As New JS_APSetup
    Dim _dt As New DataTable
    Public Property BranchID As String

    Private Sub Grid()
        Dim cFAB As New JS_GridCol("FAB", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = True
            .ReadOnly = False
            .CreatePanel()
            .SQLException = "(F.StatusID<'09')"
            ' When _AP.iBranch is 1 the list is also limited to this form's BranchID, with each
            ' single quote doubled so a quote inside the value stays inside the SQL literal.
            If _AP.iBranch = 1 Then .SQLException &= " AND (F.BranchID='" & Replace(BranchID, "'", "''") & "')"
        End With
    End Sub

    Private Sub Find(ByVal _Where As String)
        With New JS_Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            ' If Save12 fails the search stops here and the grid keeps the rows it already shows.
            If Not .Save12 Then Exit Sub
        End With
        _dt = JS_fReturnDataTable("FA_spCardList_Find", {"@SessionID", "@Where", "@OutputName"}, {RowID, _Where, JS_OutputName}, True)
        ' The grid is cleared first so it lets go of the old table before the new one is bound.
        dgvList.DataSource = Nothing
        dgvList.DataSource = _dt
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere)
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Grid()
        dgvList.Find()
        Status = 1
    End Sub

    Private Function SaveDetail(ByVal _SessionID As String) As Boolean
        Dim _cnn As New SqlConnection(AP_Code.CNN)
        Try
            ' A tick still being edited is committed first, so the last click is counted when _dt
            ' is read.
            dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            _cnn.Open()
            For Each _Row As DataRow In _dt.Rows
                ' A null Selected counts as unticked.
                If Not CBool(JS_fIsNull(_Row("Selected"), False)) Then Continue For
                ' Each ticked card is one call on the shared connection with no transaction, so a
                ' failure part way through leaves the earlier cards saved and returns False.
                Using _cmd As New SqlCommand("FA_spCardSelected_Save", _cnn)
                    _cmd.CommandType = CommandType.StoredProcedure
                    _cmd.Parameters.AddWithValue("@CardID", _Row("CardID"))
                    _cmd.Parameters.AddWithValue("@SessionID", _SessionID)
                    _cmd.ExecuteNonQuery()
                End Using
            Next
            Return True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return False
        Finally
            _cnn.Close() : _cnn.Dispose()
        End Try
    End Function

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.AddClick
        ' Each Add makes a new RowID, so a retry never reuses an earlier session. With no cards
        ' ticked nothing is saved, yet the dialog still closes with OK.
        RowID = JS_NewID()
        If SaveDetail(RowID) Then DialogResult = DialogResult.OK
    End Sub
End Class
