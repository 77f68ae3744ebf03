' Loads rows keyed by TransID from a stored procedure into an in-memory table bound to the grid,
' and saves every non-deleted row back through one save procedure. The load handler fills the
' grid's combo lists before the first data load, so the lookup values exist when rows bind. Saving
' runs the required-field check, then the database write, and reloads and writes an audit entry
' only on success. Status is 1 after each load and 3 after Edit, and clicking a TransID opens its
' approval dialog only while Status is 1.
Option Explicit On
Imports Cyvotor.Libs
Imports Cyvotor.Libs.ComboAP
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Subs

Public Class AP_frmTransSetup
    ''' <summary>
    ''' Backing table bound to the grid; it is replaced on every load, so Undo or a reload discards
    ''' edits that were not saved.
    ''' </summary>
    Private _dt As New DataTable

    Private Sub Grid()
        Dim Col As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = False
        End With
        ' Both period columns get the same period list; the automatic column gets its own list.
        Dim Col2 As JS_GridColComboEx = dgvList.Columns.Item("PeriodID1")
        JS_sAPPeriodList(Col2, "", False)
        Dim Col3 As JS_GridColComboEx = dgvList.Columns.Item("PeriodID2")
        JS_sAPPeriodList(Col3, "", False)
        Dim Col4 As JS_GridColComboEx = dgvList.Columns.Item("AutomaticID")
        JS_sAPAutomatic(Col4)
    End Sub

    Private Sub DataLoad()
        _dt = JS_fReturnDataTable("AP_spTransSetup_Load", _
                                                         New String() {"@Where", "@LangID"}, _
                                                         New Object() {"", JS_Lang}, True)
        dgvList.DataSource = _dt
        Status = 1

    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Grid()
        Call DataLoad()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Status = 3
    End Sub

    ''' <summary>
    ''' Checks every row instead of stopping at the first gap, so all empty required cells show
    ''' their error text at once. Returns False if any of the four columns holds DBNull or an empty
    ''' string.
    ''' </summary>
    Private Function BefSave() As Boolean
        BefSave = True

        With dgvList
            .ErrorClear()
            For i As Integer = 0 To .RowCount - 1
                If .Item("CodeID", i).Value Is DBNull.Value OrElse .Item("CodeID", i).Value = "" Then
                    .Item("CodeID", i).ErrorText = "Ô này bắt buộc nhập."
                    BefSave = False
                End If


                If .Item("AutomaticID", i).Value Is DBNull.Value OrElse .Item("AutomaticID", i).Value = "" Then
                    .Item("AutomaticID", i).ErrorText = "Ô này bắt buộc nhập."
                    BefSave = False
                End If

                If .Item("PeriodID1", i).Value Is DBNull.Value OrElse .Item("PeriodID1", i).Value = "" Then
                    .Item("PeriodID1", i).ErrorText = "Ô này bắt buộc nhập."
                    BefSave = False
                End If

                If .Item("PeriodID2", i).Value Is DBNull.Value OrElse .Item("PeriodID2", i).Value = "" Then
                    .Item("PeriodID2", i).ErrorText = "Ô này bắt buộc nhập."
                    BefSave = False
                End If
            Next
        End With
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        If SaveDetail() Then
            Call DataLoad()
            JS_sAuditLog(MenuID, "Edit", "", 0D)
        End If
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Applies the no-add, no-delete setting again on every action bar status change, so rows
        ' can be edited but never added or removed.
        dgvList.AllowUserToAddRows = False
        dgvList.AllowUserToDeleteRows = False
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        DataLoad()
    End Sub


    ''' <summary>
    ''' Returns True only when the database write completes without an exception.
    ''' </summary>
    Private Function SaveDetail() As Boolean
        SaveDetail = False
        Dim SQLInsert As New SqlClient.SqlCommand
        Dim SQL As New SqlClient.SqlCommand
        Dim SQLConnection As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim DA As New SqlClient.SqlDataAdapter
        ' Commits the cell being edited so its value reaches the table before row states are read.
        dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        For i As Integer = 0 To _dt.Rows.Count - 1
            If _dt.Rows(i).RowState = DataRowState.Deleted Then
            Else
                ' Marking unchanged rows as Added puts them in GetChanges, so every row except
                ' deleted ones is sent. For example, a 5-row table with one edited row still makes
                ' 5 save calls.
                If _dt.Rows(i).RowState = DataRowState.Unchanged Then
                    _dt.Rows(i).SetAdded()
                End If
                _dt.Rows(i).EndEdit()
            End If
        Next
        Try
            If SQLConnection.State <> ConnectionState.Open Then
                SQLConnection.Open()
            End If
            DA.InsertCommand = SQLInsert
            With DA.InsertCommand
                .Connection = SQLConnection
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "AP_spTransSetup_Save"
                .Parameters.Add("@TransID", SqlDbType.VarChar, 50, "TransID")
                .Parameters.Add("@CodeID", SqlDbType.VarChar, 3, "CodeID")
                .Parameters.Add("@AutomaticID", SqlDbType.VarChar, 50, "AutomaticID")
                .Parameters.Add("@PeriodID1", SqlDbType.VarChar, 50, "PeriodID1")
                .Parameters.Add("@PeriodID2", SqlDbType.VarChar, 50, "PeriodID2")
                .Parameters.Add("@Barcode", SqlDbType.VarChar, 3, "Barcode")
                .Parameters.Add("@IsAuto", SqlDbType.Bit, 2, "IsAuto")
                .Parameters.Add("@IsApp", SqlDbType.Bit, 2, "IsApp")
                .Parameters.Add("@IsMsg", SqlDbType.Bit, 2, "IsMsg")
                .Parameters.Add("@IsDisable", SqlDbType.Bit, 2, "IsDisable")
                .Parameters.Add("@iApp", SqlDbType.TinyInt, 8, "iApp")
            End With
            ' Inserted and modified rows go through the same procedure, so it gets identical
            ' parameters whatever the row's state.
            DA.UpdateCommand = DA.InsertCommand
            ' Update runs on this copy of the changes, so the row states in _dt do not change; the
            ' reload after a successful save replaces _dt.
            Dim dtTable As DataTable = _dt.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If Not dtTable Is Nothing Then
                DA.Update(dtTable)
            End If
            SaveDetail = True
        Catch ex As Exception
            ' On failure the message is shown and the function returns False, so the caller
            ' neither reloads nor writes the audit entry.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SQLConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Opens the approval dialog only in Status 1, only for a valid cell in the TransID column, and
    ''' only when that row's iApp is positive.
    ''' </summary>
    Private Sub dgvList_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvList.CellClick
        If Status <> 1 Then Exit Sub
        If dgvList.CurrentCell Is Nothing Then Exit Sub
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        With dgvList
            If .Item("iApp", e.RowIndex).Value <= 0 Then
                Exit Sub
            End If
            Dim Colname As String = .Columns(e.ColumnIndex).Name
            Select Case Colname
                Case "TransID"
                    ' The dialog is modal and is disposed by Using after it closes. It receives
                    ' the current permissions and the row's TransID and TransName.
                    Using frm As New AP_frmApproval
                        With frm
                            .MenuAllow = MenuAllow
                            .TransID = dgvList.Item("TransID", e.RowIndex).Value
                            .TransName = dgvList.Item("TransName", e.RowIndex).Value
                            .ShowDialog()
                        End With
                    End Using

            End Select
        End With
    End Sub
End Class
