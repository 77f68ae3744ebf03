Imports Cyvotor.Libs
Imports System.Data.SqlClient

' Picks the prepaid costs that are not in the register yet (FA_spPrecostGet_Find) and registers the
' ticked ones (FA_spPrecostList_Save) with the allocation life and expense account typed on their line.
Public Class FA_frmPrecostGet
    ''' <summary>
    ''' Holds the rows of the last search. The grid edits them in place, and SaveList reads
    ''' Selected, AlloLife and ExpAcctID back from it.
    ''' </summary>
    Dim _dt As New DataTable

    ''' <summary>
    ''' Columns come from the fixed set "FCG". The grid stays editable so lines can be ticked and
    ''' filled in, but rows can't be added or removed.
    ''' </summary>
    Private Sub Grid()
        Dim cls As New JS_GridCol("FCG", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = True
            .ReadOnly = False
            .CreatePanel()
            .SQLException = ""
        End With
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Grid()
        dgvList.Find()
        Status = 1
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.FindClick
        ' A JS_Session for BranchID is saved under RowID before the search. If it fails, the grid
        ' keeps its old rows.
        With New JS_Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With
        _dt = JS_fReturnDataTable("FA_spPrecostGet_Find", {"@SessionID", "@Where", "@OutputName"}, {RowID, dgvList.SQLWhere, JS_OutputName}, True)
        ' Clearing DataSource before assigning the new table makes the grid rebind to it.
        dgvList.DataSource = Nothing
        dgvList.DataSource = _dt
    End Sub

    ''' <summary>
    ''' Registers every ticked row inside one transaction, so either all of them are saved or, on
    ''' any error, none are.
    ''' </summary>
    Private Function SaveList() As Boolean
        Dim _cnn As New SqlConnection(AP_Code.CNN)
        Dim _tr As SqlTransaction = Nothing
        Try
            _cnn.Open()
            _tr = _cnn.BeginTransaction("A")
            ' Pushes a pending cell edit into _dt first, so a box ticked last is still counted.
            dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For Each _Row As DataRow In _dt.Rows
                ' A null Selected counts as not ticked.
                If Not CBool(JS_fIsNull(_Row("Selected"), False)) Then Continue For
                Using _cmd As New SqlCommand("FA_spPrecostList_Save", _cnn, _tr)
                    _cmd.CommandType = CommandType.StoredProcedure
                    _cmd.Parameters.AddWithValue("@RowID", _Row("RowID"))
                    ' A null life is sent as 0 and a null account as an empty string.
                    _cmd.Parameters.AddWithValue("@AlloLife", JS_fIsNull(_Row("AlloLife"), 0))
                    _cmd.Parameters.AddWithValue("@ExpAcctID", JS_fIsNull(_Row("ExpAcctID"), ""))
                    _cmd.Parameters.AddWithValue("@CreatorID", JS_UserID)
                    _cmd.ExecuteNonQuery()
                End Using
            Next
            _tr.Commit()
            Return True
        Catch ex As Exception
            ' The rollback has its own Try because _tr is still Nothing when Open or
            ' BeginTransaction failed. The first error is the one shown.
            Try : _tr.Rollback() : Catch ex1 As Exception : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return False
        Finally
            _cnn.Close() : _cnn.Dispose()
        End Try
    End Function

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.AddClick
        ' The dialog closes with OK only after a successful save.
        If SaveList() Then DialogResult = DialogResult.OK
    End Sub
End Class
