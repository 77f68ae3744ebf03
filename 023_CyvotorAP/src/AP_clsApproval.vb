' Loads and saves the approval rows of one branch and transaction, kept in DataList. DataLoad
' fills DataList through AP_spApproval_Load, keyed by BranchID and TransID. SaveDetail replaces
' the stored rows instead of merging them: it deletes every stored row for the same keys, then
' writes each row of DataList that is not deleted, all in one transaction. BranchID and TransID
' must be set before either call.
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient


Public Class AP_clsApproval
#Region "Khai bao bien"
    Public Property SessionID As String
    Public Property BranchID As String
    Public Property TransID As String
    Public Property UserID As String
    Public Property DataList As DataTable
#End Region

#Region "Subs xu ly du lieu"

    ''' <summary>
    ''' Lay du lieu
    ''' </summary>
    Public Sub DataLoad()
        ' The names and values are two parallel arrays, so their order must match.
        Dim LoadPara() As String = {"@BranchID", "@TransID"}
        Dim LoadPara1() As Object = {Me.BranchID, Me.TransID}

        If (Me.DataList Is Nothing) Then Me.DataList = New DataTable
        Me.DataList = JS_fReturnDataTable("AP_spApproval_Load", LoadPara, LoadPara1, True)
    End Sub

    ''' <summary>
    ''' Luu 
    ''' </summary>
    Public Function SaveDetail() As Boolean
        Dim b_save As Boolean = False
        If (Me.DataList Is Nothing) Then Me.DataList = New DataTable

        Dim cmdinsert As New SqlCommand
        Dim conn As SqlConnection = New SqlConnection(AP_Code.CNN())
        Dim cmd As New SqlCommand
        Dim da As New SqlDataAdapter
        Dim tran As SqlTransaction = Nothing

        'Kiem tra bang du lieu
        Try
            ' Unchanged rows are marked Added so GetChanges also returns them, because the delete
            ' below removes them from the database too. Deleted rows are skipped and so are not
            ' written again. Example: with one Unchanged, one Modified and one Deleted row, two
            ' rows are saved.
            For i = 0 To DataList.Rows.Count - 1
                If DataList.Rows(i).RowState = DataRowState.Deleted Then

                Else
                    If DataList.Rows(i).RowState = DataRowState.Unchanged Then DataList.Rows(i).SetAdded()
                    DataList.Rows(i).EndEdit()
                End If
            Next
            If conn.State <> ConnectionState.Open Then conn.Open()
            ' The delete and the saves share one transaction, so a failed save also undoes the
            ' delete.
            tran = conn.BeginTransaction()

            'Xoa du lieu
            With cmd
                .Connection = conn
                .Transaction = tran
                .CommandType = CommandType.StoredProcedure
                .CommandText = "AP_spApproval_Del"
                .Parameters.AddWithValue("@BranchID", BranchID)
                .Parameters.AddWithValue("@TransID", TransID)
                .ExecuteNonQuery()
            End With

            da.InsertCommand = cmdinsert
            With da.InsertCommand
                .Connection = conn
                .Transaction = tran
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "AP_spApproval_Save"
                .Parameters.AddWithValue("@BranchID", BranchID)
                .Parameters.AddWithValue("@TransID", TransID)
                ' These parameters take their values, row by row, from the DataList columns with
                ' these names.
                .Parameters.Add("@UserID", SqlDbType.VarChar, 20, "UserID")
                .Parameters.Add("@MaxAmount", SqlDbType.Decimal, 28, "MaxAmount")
                .Parameters.Add("@IsOver", SqlDbType.Bit, 2, "IsOver")
                .Parameters.Add("@iLevel", SqlDbType.TinyInt, 8, "iLevel")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
            End With
            ' Modified rows stay Modified, not Added, so they go through the same save procedure.
            da.UpdateCommand = da.InsertCommand
            Dim dtC As DataTable = DataList.GetChanges(DataRowState.Added Or DataRowState.Modified)
            ' GetChanges returns Nothing when no row is added or modified, for example when all
            ' rows are deleted. Then only the delete is committed.
            If dtC IsNot Nothing Then
                da.Update(dtC)
            End If
            tran.Commit()

            b_save = True
        Catch ex As Exception
            ' Errors from the rollback are ignored, so the user sees the original message and the
            ' function returns False.
            If tran IsNot Nothing AndAlso tran.Connection IsNot Nothing Then
                Try
                    tran.Rollback()
                Catch
                End Try
            End If
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try
        Return b_save
    End Function

#End Region

    
End Class
