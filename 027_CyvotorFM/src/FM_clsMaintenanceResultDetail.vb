' Loads, saves and deletes maintenance result detail rows for one master record through stored
' procedures. DataLoad fills DataList by MRowID, the caller edits that table, and DataSave sends
' every row not marked deleted to a save procedure tagged with SessionID. DataDel removes one row
' by its RowID inside its own transaction. Both writes report errors to the user and return False
' instead of throwing.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.FormView
Imports Cyvotor.Libs.Common
Public Class FM_clsMaintenanceResultDetail
    Public Property MRowID As String
    Public Property SessionID As String
    Public Property AssetID As String
    Public Property DataList As DataTable
#Region "CRUD"
    Public Sub DataLoad()
        Dim ParName() As String = {"@MRowID"}
        Dim ParValue() As Object = {MRowID}
        If DataList Is Nothing Then DataList = New DataTable
        ' The returned table replaces DataList, so any unsaved edits in it are lost.
        DataList = JS_fReturnDataTable("FM_spMaintenanceResultDetail_Load", ParName, ParValue, True)
    End Sub
    Public Function DataSave() As Boolean
        Dim _Ret As Boolean = False
        Dim cmdTmp As New SqlCommand
        Dim cnnTmp As New SqlConnection(AP_Code.CNN())
        Dim objCMD As New SqlCommand
        Dim daTmp As New SqlDataAdapter
        Try
            Dim dtTmp As DataTable

            ' iRow follows the row's position in the table, deleted rows included: if row 0 is
            ' deleted, row 1 gets iRow 2.
            For i As Integer = 0 To DataList.Rows.Count - 1
                If DataList.Rows(i).RowState = DataRowState.Deleted Then Continue For
                ' Marking unchanged rows as added makes GetChanges pick them up, so every
                ' surviving row is resent, not only edited ones.
                If DataList.Rows(i).RowState = DataRowState.Unchanged Then DataList.Rows(i).SetAdded()
                DataList.Rows(i).Item("iRow") = i + 1
                DataList.Rows(i).EndEdit()
            Next

            If cnnTmp.State <> ConnectionState.Open Then cnnTmp.Open()

            daTmp.InsertCommand = cmdTmp
            With daTmp.InsertCommand
                .Connection = cnnTmp
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "FM_spMaintenanceResultDetailTmp_Save"
                ' These parameters take their values per row from the named source columns, so
                ' DataList must contain these columns.
                .Parameters.Add("@DRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@PlanRowID", SqlDbType.VarChar, 50, "PlanRowID")
                .Parameters.Add("@DetailID", SqlDbType.VarChar, 50, "DetailID")
                .Parameters.Add("@ExecutorID", SqlDbType.VarChar, 50, "ExecutorID")
                .Parameters.Add("@DepartmentID", SqlDbType.VarChar, 50, "DepartmentID")
                .Parameters.Add("@ResultDate", SqlDbType.DateTime, 50, "ResultDate")
                .Parameters.Add("@ResultHour", SqlDbType.Decimal, 18, "ResultHour")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 8, "iRow")


                ' These two values are fixed and are the same for every row sent.
                .Parameters.AddWithValue("@IsSelected", 1)
                .Parameters.AddWithValue("@SessionID", SessionID)


            End With
            ' Modified rows go through the same save procedure as added ones.
            daTmp.UpdateCommand = daTmp.InsertCommand

            ' GetChanges returns Nothing when no rows are added or modified; nothing is sent and
            ' the result is still True.
            dtTmp = DataList.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If dtTmp IsNot Nothing Then daTmp.Update(dtTmp)
            'Sửa số liệu tất cả
            _Ret = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnnTmp.Close()
            cnnTmp.Dispose()
        End Try
        Return _Ret
    End Function

    Public Function DataDel(ByVal _RowID As String) As Boolean
        Dim _Ret As Boolean = False
        Dim objCMD As New SqlCommand
        Dim cnnTmp As New SqlConnection(AP_Code.CNN())
        Dim Tran As SqlTransaction = Nothing
        Try
            cnnTmp.Open()
            Tran = cnnTmp.BeginTransaction("A")
            With objCMD
                .Connection = cnnTmp
                .CommandTimeout = 0
                .Transaction = Tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FM_spMaintenanceResultDetail_Del"
                .Parameters.AddWithValue("@RowID", _RowID)
                .ExecuteNonQuery()
            End With
            Tran.Commit()
            _Ret = True
        Catch ex As Exception
            ' Tran is still Nothing if opening the connection or starting the transaction failed,
            ' so any error from the rollback is swallowed and the original message is shown
            ' instead.
            Try : Tran.Rollback() : Catch ex1 As Exception : End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")

        Finally
            cnnTmp.Close()
            cnnTmp.Dispose()
            objCMD.Dispose()
        End Try
        Return _Ret
    End Function

#End Region
End Class
