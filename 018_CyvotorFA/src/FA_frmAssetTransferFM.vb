' Lists asset cards in an editable grid so the user can tick rows and save the ticked ones into a
' session-keyed temporary transfer detail. Load sets the grid filter first and then starts a
' search, which records a branch session and fills the shared table _dt from FA_spCardList_Find.
' The Add button makes a new RowID, and SaveDetail sends each ticked row of _dt to
' FA_spAssetTransferDetailTmp_Save under that ID. The form returns OK only when the save succeeds.
Imports Cyvotor.CZ
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Public Class FA_frmAssetTransferFM
#Region "Bien"
    Dim _AP As New JS_APSetup
    Dim _dt As New DataTable
    Public Property BranchID As String
#End Region
#Region "Menu Function"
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
            ' Only rows whose status text sorts below '09' are shown; when iBranch is 1 the list
            ' is also limited to BranchID, with single quotes doubled so the value stays one SQL
            ' literal.
            .SQLException = "(F.StatusID<'09')"
            If _AP.iBranch = 1 Then .SQLException &= " AND (F.BranchID='" & Replace(BranchID, "'", "''") & "')"
        End With
    End Sub
#End Region
#Region "Function"
    Private Sub Find(ByVal _Where As String)
        Dim oSS As New JS_Session
        With oSS
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            ' If the session record cannot be saved, the grid keeps its current data.
            If Not .Save12 Then Exit Sub
        End With
        Dim _Key() As String = {"@SessionID", "@Where", "@OutputName"}
        Dim _Value() As Object = {RowID, _Where, JS_OutputName}
        _dt = JS_fReturnDataTable("FA_spCardList_Find", _Key, _Value, True)
        dgvList.DataSource = Nothing
        dgvList.DataSource = _dt
    End Sub
#End Region
#Region "Even"
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere)
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Grid()
        ' Grid must run first so the search uses its filter.
        dgvList.Find()
        Me.Status = 1
    End Sub
#End Region
#Region "Even"
    Private Function SaveDetail(ByVal _SessionID As String) As Boolean
        SaveDetail = False
        Dim _cmd As New SqlCommand, _cnn As New SqlConnection(AP_Code.CNN)
        Dim _cmdCls As New SqlCommand
        Dim _adp As New SqlDataAdapter
        Try
            dgvList.EndEdit()
            ' AcceptChanges resets every row to Unchanged, so the states set next are the only
            ' ones; ticked rows become Added and the rest Modified, which lets GetChanges(Added)
            ' pick out just the ticked rows.
            _dt.AcceptChanges()
            For i As Integer = 0 To _dt.Rows.Count - 1
                If CBool(_dt.Rows(i).Item("Selected")) = True Then _dt.Rows(i).SetAdded() Else _dt.Rows(i).SetModified()
                _dt.Rows(i).EndEdit()
            Next
            ' Opening the connection beforehand keeps it open across all of the adapter's per-row
            ' calls; Finally closes it.
            If _cnn.State <> ConnectionState.Open Then _cnn.Open()

            With _adp
                .InsertCommand = _cmd
                With .InsertCommand
                    .Connection = _cnn
                    .CommandTimeout = 0
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Clear()
                    .CommandText = "FA_spAssetTransferDetailTmp_Save"
                    .Parameters.Add("@CardID", SqlDbType.VarChar, 50, "CardID")
                    ' Both department parameters, and both user parameters below, are read from
                    ' the same column of each row.
                    .Parameters.Add("@DepartmentID1", SqlDbType.VarChar, 20, "DepartmentID")
                    .Parameters.Add("@DepartmentID2", SqlDbType.VarChar, 20, "DepartmentID")
                    .Parameters.Add("@UserID1", SqlDbType.VarChar, 20, "UserID")
                    .Parameters.Add("@UserID2", SqlDbType.VarChar, 20, "UserID")
                    .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                    .Parameters.AddWithValue("@iRow", 1)
                    .Parameters.AddWithValue("@SessionID", _SessionID)
                End With
            End With
            With _adp
                .UpdateCommand = .InsertCommand
                ' With 5 rows and 2 ticked, _tbl holds 2 rows and Update runs the procedure twice;
                ' with none ticked it is Nothing and nothing is sent.
                Dim _tbl As DataTable = _dt.GetChanges(DataRowState.Added)
                If _tbl IsNot Nothing Then
                    .Update(_tbl)
                End If
            End With
            SaveDetail = True
        Catch ex As Exception
            ' On any error the message is shown and the function returns False, so the form stays
            ' open.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _cnn.Close()
            _cnn.Dispose()
        End Try
    End Function
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' A fresh RowID gives each save its own session key.
        RowID = JS_NewID()
        If SaveDetail(RowID) Then DialogResult = Windows.Forms.DialogResult.OK
    End Sub
#End Region
End Class
