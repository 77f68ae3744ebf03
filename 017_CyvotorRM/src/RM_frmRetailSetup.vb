' Lets the user view and edit the default object settings of one retail ID in a grid and save them
' through stored procedures. On load, the grid is configured, its ObjectID combo column is filled,
' and the rows for RetailID are loaded into the shared table _dt that the grid binds to. Save
' sends every non-deleted row to one save procedure and reloads on success, while Undo simply
' reloads. RetailID must be set before the form loads, since both loading and saving pass it.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient

''' <summary>
''' Thiết lập mặc định
''' </summary>
Public Class RM_frmRetailSetup

    Dim _dt As New DataTable
    Private _RetailID As String
    Property RetailID() As String
        Get
            Return _RetailID
        End Get
        Set(ByVal value As String)
            _RetailID = value
        End Set
    End Property
#Region "Load"
    Private Sub Grid()
        Dim GridCol As New JS_GridCol("RMRS", Me.dgvList)
        With Me.dgvList
            .AutoGenerateColumns = False
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
        End With
        Dim ObjectID As JS_GridColComboEx = Me.dgvList.Columns("ObjectID")
        Call JS_sObjectList(ObjectID, 2, 1)
    End Sub
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.CanEdit = True
        Call Grid()
        Call DataLoad()
    End Sub

    Private Sub DataLoad()
        ' A new table replaces _dt and is rebound on each load, which discards all unsaved edits;
        ' Undo relies on this.
        _dt = JS_fReturnDataTable("RM_spRetailSetup_Load", New String() {"@RetailID"}, New Object() {RetailID}, True)
        Me.dgvList.DataSource = _dt
        Me.Status = 1
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Me.Status = 3
    End Sub
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        Call DataLoad()
    End Sub
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If (SaveDetail()) Then Call DataLoad()
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        With dgvList
            ' The grid allows no added or deleted rows, so the rows are always the ones the load
            ' returned.
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
        End With
    End Sub
#End Region

    Private Function SaveDetail() As Boolean
        Dim Result As Boolean = False
        Dim SQLi, SQLu As New SqlCommand
        Dim CNN As New SqlConnection(AP_Code.CNN())
        Dim dad As New SqlDataAdapter
        ' Commits the cell being edited so its value reaches _dt before the row states are read.
        dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        For i As Integer = 0 To _dt.Rows.Count - 1
            With _dt.Rows(i)
                If .RowState = DataRowState.Deleted Then
                Else
                    ' Marking unchanged rows as Added puts every row into GetChanges, so with 5
                    ' rows and 1 edited, the save procedure runs 5 times.
                    If .RowState = DataRowState.Unchanged Then .SetAdded()
                    .EndEdit()
                End If
            End With
        Next
        Try
            If CNN.State <> ConnectionState.Open Then CNN.Open()
            dad.InsertCommand = SQLi
            With dad.InsertCommand
                .Connection = CNN
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "RM_spRetailSetup_Save"
                .Parameters.Add("@UserID", SqlDbType.VarChar, 20, "UserID")
                .Parameters.AddWithValue("@RetailID", RetailID)
                .Parameters.Add("@ObjectID", SqlDbType.VarChar, 20, "ObjectID")
            End With
            ' Inserts and updates share one command, so both added and modified rows go through
            ' the same procedure.
            dad.UpdateCommand = dad.InsertCommand
            Dim dtChanges As DataTable = _dt.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If dtChanges IsNot Nothing Then dad.Update(dtChanges)
            Result = True
        Catch ex As Exception
            ' After an error Result stays False, so no reload happens and the user's values remain
            ' in the grid.
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Close()
        End Try

        Return Result
    End Function
End Class
