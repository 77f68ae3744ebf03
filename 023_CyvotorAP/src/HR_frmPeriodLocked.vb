' Shows a grid of saved period settings and saves edits back to the database. On load, `Grid`
' fills the `PeriodID`, `PeriodID1` and `PeriodID2` columns with the AP period list. `DataLoad`
' then binds the rows returned by `HR_spPeriodLocked_Load` to the grid. Save first runs `BefSave`,
' which must pass before `SaveDetail` sends every row to `HR_spPeriodLocked_Save`. A successful
' save reloads the grid and writes an audit entry.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs

Public Class HR_frmPeriodLocked

    ''' <summary>
    ''' Grid data source; `DataLoad` replaces it, and `SaveDetail` reads row states from it.
    ''' </summary>
    Private _dt As New DataTable

    Private Sub Grid()
        Dim JSGrid As New JS_GridCol(MenuID, dgvList)
        Dim _band1 As JS_GridColComboEx
        Dim _band2 As JS_GridColComboEx
        Dim _band3 As JS_GridColComboEx

        With dgvList
            ' Columns are predefined in the designer, so later lookups by column name depend on
            ' those names.
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = False
        End With

        _band1 = dgvList.Columns("PeriodID")
        Call ComboAP.JS_sAPPeriodList(_band1, "", False)

        _band2 = dgvList.Columns("PeriodID1")
        Call ComboAP.JS_sAPPeriodList(_band2, "", False)

        _band3 = dgvList.Columns("PeriodID2")
        Call ComboAP.JS_sAPPeriodList(_band3, "", False)
    End Sub
    Private Sub DataLoad()
        _dt = JS_fReturnDataTable("HR_spPeriodLocked_Load", True)

        '--- Gắn dữ liệu
        dgvList.DataSource = _dt

        ' `Status` is set to 1 after every load, including reloads after Undo and Save; the Edit
        ' button sets it to 3.
        Status = 1

    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call Grid()
        Call DataLoad()
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Status = 3
    End Sub
    Private Function BefSave() As Boolean
        Dim _result As Boolean = True

        With dgvList

            .ErrorClear()

            For i As Integer = 0 To .RowCount - 1

                ' `OrElse` short-circuits, so the comparison with an empty string only runs on
                ' non-null values.
                If .Item("PeriodID", i).Value Is DBNull.Value OrElse .Item("PeriodID", i).Value = "" Then
                    .Item("PeriodID", i).ErrorText = "Ô này bắt buộc nhập."
                    _result = False
                End If

                If .Item("PeriodID1", i).Value Is DBNull.Value OrElse .Item("PeriodID1", i).Value = "" Then
                    .Item("PeriodID1", i).ErrorText = "Ô này bắt buộc nhập."
                    _result = False
                End If

                If .Item("PeriodID2", i).Value Is DBNull.Value OrElse .Item("PeriodID2", i).Value = "" Then
                    .Item("PeriodID2", i).ErrorText = "Ô này bắt buộc nhập."
                    _result = False
                End If
            Next
        End With
        ' Returns False if any row has any of the three cells empty, and every such cell keeps its
        ' error text.
        Return _result
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If BefSave = False Then
            Exit Sub
        Else

            If SaveDetail() Then
                ' A successful save reloads the table, so row states and `Status` are reset. A
                ' failed save leaves the edits in place.
                DataLoad()
                JS_sAuditLog(Me.MenuID, "Edit", "", 0)
            End If


        End If

    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Row adding and deleting stay disabled in every status, so the row set is always what the
        ' load procedure returned.
        dgvList.AllowUserToAddRows = False
        dgvList.AllowUserToDeleteRows = False
    End Sub
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        Call DataLoad()
    End Sub
    Private Function SaveDetail() As Boolean
        Dim _reval As Boolean = False
        Dim myCommand As New SqlClient.SqlCommand
        Dim myCommandDetail As New SqlClient.SqlCommand
        Dim mySqlConnection As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim mySqlAdapter As New SqlClient.SqlDataAdapter
        '--- Bắt buộc
        dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)

        For i As Integer = 0 To _dt.Rows.Count - 1
            ' Marks unedited rows as Added so every row is sent. With 5 rows and 1 edited, 4
            ' become Added and 1 stays Modified, and all 5 reach the procedure.
            If _dt.Rows(i).RowState = DataRowState.Unchanged Then _dt.Rows(i).SetAdded()
            _dt.Rows(i).EndEdit()
        Next

        '--- Lưu dữ liệu
        Try
            If mySqlConnection.State <> ConnectionState.Open Then mySqlConnection.Open()

            mySqlAdapter.InsertCommand = myCommand
            With mySqlAdapter.InsertCommand
                .Connection = mySqlConnection
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "HR_spPeriodLocked_Save"
                .Parameters.Add("@BranchID", SqlDbType.VarChar, 50, "BranchID")
                .Parameters.Add("@PeriodID", SqlDbType.VarChar, 50, "PeriodID")
                .Parameters.Add("@PeriodID1", SqlDbType.VarChar, 50, "PeriodID1")
                .Parameters.Add("@PeriodID2", SqlDbType.VarChar, 50, "PeriodID2")
            End With
            '--- Gán luôn câu lệnh
            mySqlAdapter.UpdateCommand = mySqlAdapter.InsertCommand
            Dim dtCur As DataTable = _dt.GetChanges(DataRowState.Added Or DataRowState.Modified)

            ' `GetChanges` returns `Nothing` only when the table has no rows, because every row
            ' was marked above.
            If Not dtCur Is Nothing Then mySqlAdapter.Update(dtCur)
            _reval = True
        Catch ex As Exception
            ' On an error the message is shown and the function returns False, so the caller skips
            ' the reload and the audit log.
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            mySqlConnection.Dispose()
        End Try

        Return _reval

    End Function
End Class
