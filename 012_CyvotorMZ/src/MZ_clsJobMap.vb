' Loads, edits and saves the list of sub-jobs and ratios mapped to one parent job, identified by
' JobIDP. DataLoad fills DataList from the database and binds it to BindSource. DataSave then
' writes that table back, so DataLoad is expected to run first. DataSave and DataDel each open
' their own connection and transaction, and both call DelRun to clear the stored mapping. DataSave
' then rewrites every remaining row. DataGetP and DataGetC are standalone lookups that leave
' DataList untouched.
Imports System.Data.SqlClient

Public Class MZ_clsJobMap
    Public Property MenuAllow As Libs.JS_MenuAllow
    Public Property SessionID As String
    Public Property JobIDP As String
#Region "Khai bao"
    Public Property DataList As DataTable
    Public Property BindSource As New BindingSource
#End Region

#Region "Khai bao ham"

    ''' <summary>
    ''' Load du lieu
    ''' </summary>
    Public Sub DataLoad()
        Dim ArrFld() As String = {"@JobIDP"}
        Dim ArrVal() As Object = {JobIDP}

        If DataList Is Nothing Then DataList = New DataTable

        ' Pointing BindSource at the newly returned table keeps any control bound to BindSource
        ' showing the reloaded rows.
        DataList = Libs.Data.JS_fReturnDataTable("MZ_spJobMap_Load", ArrFld, ArrVal, True)
        BindSource.DataSource = DataList
    End Sub

    ''' <summary>
    ''' Trả về 1 datatable
    ''' </summary>
    ''' <returns></returns>
    Public Function DataGetP() As DataTable
        Dim dtResult As New DataTable

        dtResult = Libs.Data.JS_fReturnDataTable("MZ_spJobMap_GetP", True)

        Return dtResult
    End Function
    Public Function DataGetC(ByVal _JobID As String) As DataTable
        Dim dtResult As New DataTable
        Dim ArrFld() As String = {"@JobIDP"}
        Dim ArrVal() As Object = {_JobID}

        dtResult = Libs.Data.JS_fReturnDataTable("MZ_spJobMap_GetC", ArrFld, ArrVal, True)
        Return dtResult
    End Function
    Public Function DataSave() As Boolean
        Dim blResult As Boolean = False
        Dim SqlCom As New SqlCommand
        Dim SqlCon As New SqlConnection(Libs.Common.AP_Code.CNN)
        Dim SqlComIns As New SqlCommand
        Dim MyDta As New SqlDataAdapter
        Dim SqlTran As SqlTransaction = Nothing

        Try
            'Khong lay dong da bi xoa
            Dim MyRows As Integer = DataList.Rows.Count - 1
            For MyR As Integer = 0 To MyRows
                ' Deleted rows need no write, because DelRun already removes the whole stored
                ' mapping and GetChanges below ignores them.
                If DataList.Rows(MyR).RowState = DataRowState.Deleted Then Continue For
                ' Unchanged rows are marked Added so every remaining row is written again, because
                ' the save first clears the whole stored mapping for JobIDP; otherwise untouched
                ' sub-jobs would vanish.
                If DataList.Rows(MyR).RowState = DataRowState.Unchanged Then DataList.Rows(MyR).SetAdded()
                ' Ending any pending edit makes the row's current values and state visible to
                ' GetChanges.
                DataList.Rows(MyR).EndEdit()
            Next

            If SqlCon.State <> ConnectionState.Open Then SqlCon.Open()
            SqlTran = SqlCon.BeginTransaction()


            MyDta.InsertCommand = SqlCom
            'Lenh thuc thi cho table detail
            With MyDta.InsertCommand
                .Connection = SqlCon
                .Transaction = SqlTran
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "MZ_spJobMap_Save"
                ' @JobIDP is one fixed value for every row, while @JobIDC and @Ratio are bound to
                ' source columns, so the adapter fills them from each row in turn.
                .Parameters.AddWithValue("@JobIDP", JobIDP)
                .Parameters.Add("@JobIDC", SqlDbType.VarChar, 20, "JobIDC")
                .Parameters.Add("@Ratio", SqlDbType.Decimal, 18, "Ratio")

            End With

            ' Modified rows go through the same save procedure as added ones. For example, three
            ' kept rows with one edited become two Added and one Modified, and all three are sent
            ' to MZ_spJobMap_Save.
            MyDta.UpdateCommand = MyDta.InsertCommand

            'Danh dau de thuc hien ghi du lieu
            Dim dtChanges As DataTable = DataList.GetChanges(DataRowState.Added Or DataRowState.Modified)
            ' The delete and the row writes share one connection and transaction, so they are
            ' committed together or not at all.
            DelRun(SqlComIns, SqlCon, SqlTran)
            ' GetChanges returns Nothing when no rows remain, so the delete alone is committed and
            ' the stored mapping ends up empty.
            If dtChanges IsNot Nothing Then MyDta.Update(dtChanges)
            SqlTran.Commit()
            blResult = True

        Catch ex As Exception
            Try
                ' Errors from the rollback are swallowed so that the message shown is the original
                ' failure.
                If SqlTran IsNot Nothing Then SqlTran.Rollback()
            Catch ex2 As Exception
            End Try
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SqlCon.Close()
        End Try

        Return blResult
    End Function
    Public Function DataDel() As Boolean
        Dim blResult As Boolean = False
        Dim SqlCon As New SqlConnection(Libs.Common.AP_Code.CNN)
        Dim SqlCom As New SqlCommand
        Dim SqlTran As SqlTransaction = Nothing
        Try
            SqlCon.Open()
            SqlTran = SqlCon.BeginTransaction("A")
            ' Removes the whole stored mapping of JobIDP without reading or changing DataList.
            DelRun(SqlCom, SqlCon, SqlTran)
            SqlTran.Commit()
            blResult = True
        Catch ex As Exception
            Try
                ' Any exception here, including one raised when no transaction was started, is
                ' swallowed so that the original error is reported.
                SqlTran.Rollback()
            Catch ex2 As Exception
            End Try
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SqlCon.Close()
            SqlCon.Dispose()
            SqlCom.Dispose()

        End Try
        Return blResult
    End Function

    ''' <summary>Clears the stored mapping of JobIDP through _Cmd, inside the caller's transaction.</summary>
    Private Sub DelRun(ByVal _Cmd As SqlCommand, ByVal _Cnn As SqlConnection, ByVal _Tran As SqlTransaction)
        With _Cmd
            .Connection = _Cnn
            .Transaction = _Tran
            .CommandTimeout = 0
            .Parameters.Clear()
            .CommandType = CommandType.StoredProcedure
            .CommandText = "MZ_spJobMap_Del"
            .Parameters.AddWithValue("@JobIDP", JobIDP)
            .ExecuteNonQuery()
        End With
    End Sub
#End Region

End Class
