' Loads, saves, deletes and checks for duplicates among the detail rows of one maintenance plan,
' all through stored procedures. DataLoad fills DataList for the plan in MRowID. The caller edits
' that table, and DataSave sends every row that is not deleted, renumbered, to a save procedure
' along with SessionID. CheckDup calls the duplicate procedure with that same SessionID. DataDel
' removes a single row by its own RowID in a separate transaction.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports System.Data
Imports System.Data.SqlClient
Public Class FM_clsMaintenancePlanDetail
    Public Property MRowID As String
    Public Property SessionID As String
    Public Property AssetID As String
    ''' <summary>
    ''' Working table shared by DataLoad and DataSave. DataSave reads each row's RowState and writes
    ''' the iRow column, so the table must contain iRow and every column named in the save
    ''' parameters.
    ''' </summary>
    Public Property DataList As DataTable
    '---------------------------------------------------------------------------------------------------
    '-- TÌM DỮ LIỆU
    '---------------------------------------------------------------------------------------------------

    Public Sub DataLoad()
        Dim mParam() As String = {"@MRowID"}
        Dim mFields() As Object = {MRowID}
        If DataList Is Nothing Then DataList = New DataTable
        ' Parameter names and values are paired by array position, so mParam and mFields must stay
        ' the same length and in the same order.
        DataList = Data.JS_fReturnDataTable("FM_spMaintenancePlanDetail_Load", mParam, mFields, True)

    End Sub

    '---------------------------------------------------------------------------------------------------
    '-- LƯU DỮ LIỆU
    '---------------------------------------------------------------------------------------------------
    Public Function DataSave() As Boolean
        Dim bRes As Boolean = False
        Dim Cmd As New SqlCommand
        Dim Conn As New SqlConnection(AP_Code.CNN())
        Dim sSQLg_Insert As New SqlCommand
        Dim da As New SqlDataAdapter
        Try
            Dim i As Integer
            ' Deleted rows are skipped because reading or writing their fields throws, and they
            ' are also left out of the send below. Example: rows A, deleted B, C get iRow 1 and 3,
            ' because i also counts the deleted position.
            For i = 0 To DataList.Rows.Count - 1
                If DataList.Rows(i).RowState = DataRowState.Deleted Then
                Else
                    ' SetAdded is allowed only on Unchanged rows, hence the check. It makes rows
                    ' that were loaded but not edited go to the save procedure too, so the whole
                    ' list is resent, not just the edits.
                    If DataList.Rows(i).RowState = DataRowState.Unchanged Then DataList.Rows(i).SetAdded()
                    DataList.Rows(i)("iRow") = i + 1
                    DataList.Rows(i).EndEdit()
                End If
            Next
            With da
                If Conn.State <> ConnectionState.Open Then Conn.Open()
                .InsertCommand = Cmd
                With .InsertCommand
                    .Connection = Conn
                    ' A timeout of 0 lets the command run without a time limit.
                    .CommandTimeout = 0
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Clear()
                    .CommandText = "FM_spMaintenancePlanTmp_Save"
                    ' Each bound parameter reads its value from the named column of the row being
                    ' sent. The RowID column feeds @DRowID.
                    .Parameters.Add("@DRowID", SqlDbType.VarChar, 50, "RowID")
                    .Parameters.Add("@DetailID", SqlDbType.VarChar, 50, "DetailID")
                    .Parameters.Add("@ExecutorID", SqlDbType.VarChar, 50, "ExecutorID")
                    .Parameters.Add("@DepartmentID", SqlDbType.VarChar, 50, "DepartmentID")
                    .Parameters.Add("@PlanDate", SqlDbType.DateTime, 50, "PlanDate")
                    .Parameters.Add("@PlanHour", SqlDbType.Decimal, 18, "PlanHour")
                    .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                    .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                    ' SessionID is a fixed value, identical for every row in this batch.
                    .Parameters.AddWithValue("@SessionID", SessionID)
                End With
                ' Modified rows use the same procedure as added ones, so both kinds are saved the
                ' same way.
                .UpdateCommand = .InsertCommand
                Dim Upd As DataTable = DataList.GetChanges(DataRowState.Added Or DataRowState.Modified)
                ' GetChanges returns a copy, so Update accepts changes only on that copy. DataList
                ' keeps its row states, and a second DataSave resends the same rows. When no row
                ' is added or modified, nothing is sent and the result is still True.
                If Not Upd Is Nothing Then .Update(Upd)
                bRes = True

            End With
        Catch ex As Exception
            ' Any failure, including a DataList that was never loaded, shows the message and
            ' leaves bRes False.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Conn.Close()
            Conn.Dispose()
            Cmd.Dispose()
            sSQLg_Insert.Dispose()
            da.Dispose()
        End Try
        Return bRes
    End Function
    '---------------------------------------------------------------------------------------------------
    '-- DELETE .
    '---------------------------------------------------------------------------------------------------
    Public Function DataDel(_RowID As String) As Boolean
        Dim bRes As Boolean = False
        Dim Conn As New SqlConnection(AP_Code.CNN())
        Dim Cmd As New SqlCommand
        Dim SQLTrans As SqlTransaction
        With Cmd
            Try
                Conn.Open()
                SQLTrans = Conn.BeginTransaction("A")
                With Cmd
                    .Connection = Conn
                    .CommandTimeout = 0
                    .Transaction = SQLTrans
                    .Parameters.Clear()
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "FM_spMaintenancePlanDetail_Del"
                    .Parameters.AddWithValue("@RowID", _RowID)
                    .ExecuteNonQuery()
                End With
                SQLTrans.Commit()
                bRes = True
            Catch ex As Exception
                Try
                    ' Rollback errors are swallowed, including the case where Open failed and
                    ' SQLTrans was never assigned, so the error shown is the original one.
                    SQLTrans.Rollback()
                Catch exRollback As Exception
                End Try
                JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Finally
                Conn.Close()
                Conn.Dispose()
                .Dispose()
            End Try
        End With

        Return bRes
    End Function
    '---------------------------------------------------------------------------------------------------
    '-- KIỂM TRA TRÙNG
    '---------------------------------------------------------------------------------------------------
    Public Function CheckDup() As Boolean
        Dim bRes As Boolean = False
        Dim mParam() As String = {"@SessionID"}
        Dim mFields() As Object = {SessionID}
        Dim tbl As New DataTable
        tbl = Data.JS_fReturnDataTable("FM_spMaintenancePlanDetail_Dup", mParam, mFields, True)
        ' True means the procedure returned at least one row. Those rows are listed to the user
        ' with a message that one maintenance item must not repeat a date.
        If tbl.Rows.Count > 0 Then
            bRes = True
            Subs.JS_sErrorList(tbl, "Cùng một Hạn mục bảo trì không được trùng ngày.")
        End If
        Return bRes
    End Function

End Class
