Imports System.Data.SqlServerCe

''' <summary>
''' Every call opens its own connection to the SQL Server Compact file and closes it before
''' returning.
''' </summary>
Public Module SQLCE
    Function JS_fCEString() As String
        Return "Data Source=|DataDirectory|\Cyvotor.Info.sdf;Password=YOUR_DB_PASSWORD"
    End Function

    ''' <summary>
    ''' Runs one statement inside its own transaction. It returns True after commit, or False after
    ''' showing the error and rolling back.
    ''' </summary>
    Public Function JS_sCEExeQuery(ByVal sSQL As String) As Boolean

        Dim oCeCon As New SqlCeConnection(JS_fCEString())
        Dim oCeCom As New SqlCeCommand


        If oCeCon.State <> ConnectionState.Open Then oCeCon.Open()
        Dim oCeTran As SqlCeTransaction = oCeCon.BeginTransaction
        Try
            With oCeCom
                .CommandText = sSQL
                .Connection = oCeCon
                .Transaction = oCeTran
                .CommandType = CommandType.Text
                .ExecuteNonQuery()
            End With
            oCeTran.Commit()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            ' A failing rollback is ignored, so the caller still gets False.
            Try : oCeTran.Rollback() : Catch oExx As Exception : End Try
            Return False
        Finally
            oCeCon.Close()
            oCeCon.Dispose()
            oCeCom.Dispose()
            oCeTran.Dispose()

        End Try
    End Function

    ''' <summary>
    ''' Returns the filled table, or Nothing after showing the error, so callers must check for
    ''' Nothing.
    ''' </summary>
    Public Function JS_sCEDataTable(ByVal sSQL As String) As DataTable
        Dim oCeCon As New SqlCeConnection(JS_fCEString())
        Dim oCeCom As New SqlCeDataAdapter(sSQL, oCeCon)
        Dim oDt As New DataTable
        ' The connection is opened before the Try, so an open failure reaches the caller as an
        ' exception rather than a message.
        If oCeCon.State <> ConnectionState.Open Then oCeCon.Open()
        Try
            oCeCom.Fill(oDt)
            Return oDt
        Catch ex As Exception
            MsgBox(ex.Message)
            Return Nothing
        Finally
            oCeCon.Close()
            oCeCon.Dispose()
            oCeCom.Dispose()

        End Try
    End Function

End Module
