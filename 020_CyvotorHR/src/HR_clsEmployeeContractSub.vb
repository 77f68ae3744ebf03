Imports Cyvotor.Libs
Imports System.Data.SqlClient
''' <summary>
''' The salary lines of one labour contract (MRowID). SaveDetail replaces the stored lines with DataList.
''' </summary>
Public Class HR_clsEmployeeContractSub
#Region "Khai bao bien"
    Public Property MRowID As String
    Public Property DataList As DataTable
#End Region

#Region "Subs xu ly du lieu"
    Public Sub DataLoad()
        DataList = JS_fReturnDataTable("HR_spEmployeeContractSub_Load", New String() {"@MRowID"}, New Object() {MRowID}, True)
    End Sub

    ''' <summary>
    ''' Replaces the contract's stored salary lines. DataDel removes them first, then each kept
    ''' DataList row that has Contents is written through HR_spEmployeeContractSub_Save. Returns
    ''' False when the delete fails or any write throws.
    ''' </summary>
    Public Function SaveDetail() As Boolean
        Dim b_save As Boolean = False
        ' When the delete fails, nothing is written.
        If Not DataDel() Then Return False

        Dim conn As New SqlConnection(AP_Code.CNN())
        Dim cmd As New SqlCommand
        Dim da As New SqlDataAdapter
        Try
            For i As Integer = 0 To DataList.Rows.Count - 1
                ' Rows marked Deleted are skipped, since their stored copies were removed by
                ' DataDel.
                If DataList.Rows(i).RowState = DataRowState.Deleted Then Continue For
                ' The stored lines were just deleted, so unchanged lines are written back too.
                If DataList.Rows(i).RowState = DataRowState.Unchanged Then DataList.Rows(i).SetAdded()
                ' EndEdit commits any pending edit so that GetChanges sees the current values.
                DataList.Rows(i).EndEdit()
            Next
            conn.Open()
            With cmd
                .Connection = conn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "HR_spEmployeeContractSub_Save"
                .Parameters.AddWithValue("@MRowID", MRowID)
                ' Contents is bound to the column of that name, so each row sends its own text.
                ' @MRowID stays the same for every row.
                .Parameters.Add("@Contents", SqlDbType.NVarChar, 500, "Contents")
            End With
            da.InsertCommand = cmd
            ' Insert and update share one procedure, so Added and Modified rows are written the
            ' same way.
            da.UpdateCommand = cmd
            ' The blank entry row at the end has no Contents and is not written.
            Dim dtC As DataTable = DataList.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If dtC IsNot Nothing Then
                For Each r As DataRow In dtC.Select("ISNULL(Contents,'')=''")
                    dtC.Rows.Remove(r)
                Next
                ' dtC is a copy made by GetChanges, so removing blank rows from it leaves DataList
                ' untouched. Update then runs the command once per remaining row.
                da.Update(dtC)
            End If
            b_save = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            If conn.State = ConnectionState.Open Then conn.Close()
            cmd.Dispose()
        End Try
        Return b_save
    End Function

    ''' <summary>
    ''' Removes every stored salary line of MRowID. SaveDetail calls it before writing.
    ''' </summary>
    Public Function DataDel() As Boolean
        Return JS_fExecuteNonQuery("HR_spEmployeeContractSub_Del", New String() {"@MRowID"}, New Object() {MRowID}, True)
    End Function
#End Region
End Class
