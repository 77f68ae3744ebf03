' Runs SQL against a SQL Server Compact database whose connection string comes from
' Common.AP_Code.CE(), either as non-query statements inside a transaction or as queries filled
' into a DataTable. Each public call opens its own connection and closes and disposes it in
' Finally, so no connection is shared between calls. The parameterized overloads turn parallel
' name and value arrays into SqlCeParameter objects with JS_fParameterCE and attach them with
' AttachParameterCE before running. Errors inside the Try are shown with JS_sErrShow and reported
' as False or Nothing instead of being rethrown.
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports System.Windows.Forms

Public Module SQLCE
    ' Execute SQL (Insert, Update, Delete)
    Public Function JS_sCEExeQuery(ByVal sSQL As String) As Boolean
        'connection string
        Dim connection As New SqlCeConnection(Common.AP_Code.CE())
        Dim command As New SqlCeCommand()
        ' Open runs before the Try, so an exception while opening reaches the caller directly and
        ' is neither shown nor cleaned up by the Finally below.
        If connection.State <> ConnectionState.Open Then
            connection.Open()
        End If
        ' BeginTransaction needs the open connection, which is why it follows Open, and the
        ' command must be given this transaction before it executes.
        Dim SQLtrans As SqlCeTransaction = connection.BeginTransaction()
        Try
            With command
                .CommandText = sSQL
                .Connection = connection
                .Transaction = SQLtrans
                .CommandType = CommandType.Text
                .ExecuteNonQuery()
            End With
            SQLtrans.Commit()
            Return True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Try
                ' Rollback sits in its own Try so that a failing rollback cannot hide the original
                ' error, and the function still returns False.
                SQLtrans.Rollback()
            Catch ex2 As Exception

            End Try
            Return False
        Finally
            'đóng kết nối
            connection.Close()
            ' The Finally also runs after the Return statements above, so every exit from the Try
            ' disposes the connection, command and transaction.
            connection.Dispose()
            command.Dispose()
            SQLtrans.Dispose()
        End Try
    End Function
    Public Function JS_sCEExeQuery(ByVal sSQL As String, _
                                   _paraName() As String, _
                                   _paraValue() As Object) _
                                    As Boolean
        'connection string
        Dim connection As New SqlCeConnection(Common.AP_Code.CE())
        Dim command As New SqlCeCommand()
        If connection.State <> ConnectionState.Open Then
            connection.Open()
        End If

        Dim sqlParameterCollection(_paraName.Count() - 1) As SqlCeParameter
        ' Names and values are paired by position. The value array needs at least as many entries
        ' as the name array, and this call happens outside the Try, so a mismatch reaches the
        ' caller.
        sqlParameterCollection = JS_fParameterCE(_paraName, _paraValue)

        AttachParameterCE(command, sqlParameterCollection)

        Dim SQLtrans As SqlCeTransaction = connection.BeginTransaction()
        Try
            With command
                .CommandText = sSQL
                .Connection = connection
                .Transaction = SQLtrans
                .CommandType = CommandType.Text
                .ExecuteNonQuery()
            End With
            SQLtrans.Commit()
            Return True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Try
                SQLtrans.Rollback()
            Catch ex2 As Exception

            End Try
            Return False
        Finally
            'đóng kết nối
            connection.Close()
            connection.Dispose()
            command.Dispose()
            SQLtrans.Dispose()
        End Try
    End Function
    Public Function JS_sCEDataTable(ByVal sSQL As String) As DataTable
        Dim connection As New SqlCeConnection(Common.AP_Code.CE())
        Dim adapter As New SqlCeDataAdapter(sSQL, connection)
        Dim datatable As New DataTable()
        If connection.State <> ConnectionState.Open Then
            connection.Open()
        End If
        Try
            adapter.Fill(datatable)
            JS_sCEDataTable = datatable
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            ' Callers must check for Nothing before using the result, because a failed query gives
            ' no empty table.
            JS_sCEDataTable = Nothing
        Finally
            'đóng kết nối
            connection.Close()
            connection.Dispose()
            adapter.Dispose()
        End Try
    End Function
    Public Function JS_sCEDataTable(ByVal sSQL As String, _
                                    _paraName() As String, _
                                    _paraValue() As Object) _
                                    As DataTable
        Dim connection As New SqlCeConnection(Common.AP_Code.CE())
        Dim adapter As New SqlCeDataAdapter(sSQL, connection)
        Dim command As New SqlCeCommand()
        Dim datatable As New DataTable()
        If connection.State <> ConnectionState.Open Then
            connection.Open()
        End If
        Try
            With command
                .Connection = connection
                .CommandTimeout = 0 ' no timeout
                .CommandType = CommandType.Text
                .CommandText = sSQL
            End With
            Dim sqlParameterCollection(_paraName.Count() - 1) As SqlCeParameter
            sqlParameterCollection = JS_fParameterCE(_paraName, _paraValue)

            AttachParameterCE(command, sqlParameterCollection)
            ' The adapter's select command, built from sSQL, is replaced by the parameterized
            ' command so that the parameters apply when Fill runs.
            adapter.SelectCommand = command

            adapter.Fill(datatable)
            JS_sCEDataTable = datatable
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            JS_sCEDataTable = Nothing
        Finally
            'đóng kết nối
            connection.Close()
            connection.Dispose()
            adapter.Dispose()
        End Try
    End Function

    Private Sub AttachParameterCE(cmd As SqlCeCommand,
                                   cmdPara() As SqlCeParameter)
        ' A null parameter array and null entries inside it are skipped, but a missing command is
        ' rejected.
        If cmd Is Nothing Then Throw New ArgumentNullException("command")
        If cmdPara IsNot Nothing Then
            For Each p As SqlCeParameter In cmdPara
                If p IsNot Nothing Then
                    ' input parameters without a value get DBNull
                    If (p.Direction = ParameterDirection.InputOutput OrElse p.Direction = ParameterDirection.Input) AndAlso p.Value Is Nothing Then
                        ' For example, a name paired with Nothing gets DBNull.Value, so the
                        ' provider sends SQL NULL for that parameter.
                        p.Value = DBNull.Value
                    End If
                    cmd.Parameters.Add(p)
                End If
            Next
        End If
    End Sub
    Public Function JS_fParameterCE(ByVal _ParaName() As String, _
                                    ByVal _ParaValue As Object) _
                                    As SqlCeParameter()
        ' The array is sized from the name count, so an empty name array gives an empty result and
        ' the loop does not run.
        Dim _Para(_ParaName.Count() - 1) As SqlCeParameter
        For intCount As Integer = 0 To _ParaName.Count() - 1 '(0->Upperbound(_Para))
            _Para(intCount) = New SqlCeParameter()
            _Para(intCount).ParameterName = _ParaName(intCount)
            _Para(intCount).Value = _ParaValue(intCount)
        Next
        Return _Para
    End Function


End Module
