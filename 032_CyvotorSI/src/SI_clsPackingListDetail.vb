' Loads packing-list detail rows into one DataTable, either replacing it by master row ID or
' merging in rows fetched by a sales order or SI ID, then writes the table back and deletes single
' rows. DataSave sends every non-deleted row through one stored procedure tagged with SessionID,
' so the caller sets SessionID and fills DataList before saving. DataDel works apart from
' DataList, removing one row on the server by its row ID.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Public Class SI_clsPackingListDetail
    Property MRowID As String
    ''' <summary>
    ''' Passed with every row in DataSave, so all rows of one save share the same value.
    ''' </summary>
    Property SessionID As String
    Property DataList As DataTable

    ''' <summary>
    ''' Replaces DataList outright with the rows for MRowID, discarding any rows and pending changes
    ''' it held.
    ''' </summary>
    Sub DataLoad()
        '-----------------------
        Dim ParametersName() As String = {"@MRowID"}
        Dim ParametersValue() As Object = {MRowID}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = JS_fReturnDataTable("SI_spPackingListDetail_Load", _
                                               ParametersName, ParametersValue, True)
    End Sub
    ''' <summary>
    ''' Adds the rows for a sales order to DataList instead of replacing it; Merge with
    ''' preserveChanges True keeps edits already made to matching rows. Without a primary key on
    ''' DataList every merged row is appended, so loading the same order twice gives duplicate rows.
    ''' </summary>
    Sub DataSO(ByVal _SOID As String)
        '-----------------------
        Dim _tblDataList As New DataTable
        Dim ParametersName() As String = {"@SOID"}
        Dim ParametersValue() As Object = {_SOID}
        _tblDataList = JS_fReturnDataTable("SI_spPackingListDetail_SOID", _
                                           ParametersName, ParametersValue, True)
        If DataList Is Nothing Then DataList = New DataTable
        DataList.Merge(_tblDataList, True)
    End Sub
    ''' <summary>
    ''' Same merge as DataSO but fetched by an SI ID, so order and SI rows can be mixed in one
    ''' DataList before saving.
    ''' </summary>
    Sub DataSI(ByVal _SIID As String)
        '-----------------------
        Dim _tblDataList As New DataTable
        Dim ParametersName() As String = {"@SIID"}
        Dim ParametersValue() As Object = {_SIID}
        _tblDataList = JS_fReturnDataTable("SI_spPackingListDetail_SIID", _
                                           ParametersName, ParametersValue, True)
        If DataList Is Nothing Then DataList = New DataTable
        DataList.Merge(_tblDataList, True)
    End Sub
    ''' <summary>
    ''' Returns True only when the update finishes; on any error the message is shown and False
    ''' returned. No transaction wraps the adapter, so rows sent before a failing row stay written.
    ''' </summary>
    Function DataSave() As Boolean
        DataSave = False
        '----------------------
        Dim Command As New SqlCommand
        Dim Connection As New SqlConnection(AP_Code.CNN)
        Dim _Command As New SqlCommand
        Dim da As New SqlDataAdapter

        Try
            ' Duyệt danh sách thêm vào trước
            For _Row = 0 To DataList.Rows.Count - 1
                With DataList.Rows(_Row)
                    If .RowState = DataRowState.Deleted Then Continue For
                    If .RowState = DataRowState.Unchanged Then .SetAdded()
                    .EndEdit()
                End With
            Next
            '----------------------
            '----------------------
            ' Mở nối kết server
            If Not Connection.State = ConnectionState.Open Then Connection.Open()
            '----------------------
            '----------------------
            ' Thêm mới vào SQL
            da.InsertCommand = Command
            ' Each mapped parameter reads from the named column of the row being sent; SessionID
            ' is one fixed value repeated for every row.
            With da.InsertCommand
                .Connection = Connection
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure : .Parameters.Clear()
                .CommandText = "SI_spPackingListTmp_Save"
                .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                .Parameters.Add("@SIMRowID", SqlDbType.VarChar, 50, "SIMRowID")
                .Parameters.Add("@ItemID", SqlDbType.VarChar, 50, "ItemID")
                .Parameters.Add("@ItemNo", SqlDbType.VarChar, 50, "ItemNo")
                .Parameters.Add("@ItemName", SqlDbType.NVarChar, 250, "ItemName")
                .Parameters.Add("@ColorID", SqlDbType.VarChar, 50, "ColorID")
                .Parameters.Add("@ItemSize", SqlDbType.Int, 10, "ItemSize")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 18, "InvQty")
                .Parameters.Add("@InvUnit", SqlDbType.Decimal, 18, "InvUnit")
                .Parameters.Add("@OrglAmt", SqlDbType.Decimal, 18, "OrglAmt")
                .Parameters.Add("@PcsInBox", SqlDbType.Decimal, 18, "PcsInBox")
                .Parameters.Add("@NumberBox", SqlDbType.Decimal, 18, "NumberBox")
                .Parameters.Add("@PcsWeight", SqlDbType.Decimal, 18, "PcsWeight")
                .Parameters.Add("@NetWeight", SqlDbType.Decimal, 18, "NetWeight")
                .Parameters.Add("@GrossWeight", SqlDbType.Decimal, 18, "GrossWeight")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.AddWithValue("@SessionID", SessionID)
            End With
            ' Modified rows go through the same procedure as added ones; no DeleteCommand is set,
            ' and the GetChanges filter leaves deleted rows out.
            da.UpdateCommand = da.InsertCommand
            '----------------------
            Dim _tblDetail As DataTable = DataList.GetChanges(DataRowState.Modified Or DataRowState.Added)
            ' GetChanges returns Nothing when no row is Added or Modified, for example an empty
            ' DataList, so the update is skipped and the save still reports True. Update works on
            ' this copy, so DataList keeps its row states afterwards.
            If Not (_tblDetail Is Nothing) Then da.Update(_tblDetail)
            '----------------------
            DataSave = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection was opened explicitly, so the adapter leaves it open and it must be
            ' closed here on both paths.
            Connection.Close() : Connection.Dispose() : Command.Dispose()
        End Try
    End Function
    Function DataDel(ByVal _RowID As String) As Boolean
        DataDel = False
        Dim Connection As New SqlConnection(AP_Code.CNN)
        Dim Command As New SqlCommand
        Dim Transaction As SqlTransaction = Nothing
        Try
            Connection.Open()
            Transaction = Connection.BeginTransaction("A")
            With Command
                .Connection = Connection
                .CommandTimeout = 0 : .Transaction = Transaction
                .Parameters.Clear() : .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_spPackingListDetail_Del"
                .Parameters.AddWithValue("@RowID", _RowID)
                .ExecuteNonQuery()
            End With
            Transaction.Commit()
            DataDel = True
        Catch ex As Exception
            ' Rollback errors are swallowed, for example when Open failed and Transaction is still
            ' Nothing, so the first error is the one shown.
            Try : Transaction.Rollback() : Catch ex2 As Exception : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Connection.Close() : Connection.Dispose() : Command.Dispose()
        End Try
    End Function
End Class
