' Wraps ADO.NET access to SQL Server: the DataTable overloads run a query or stored procedure and
' return a disconnected table, the ExecuteNonQuery overloads run a command inside a named
' transaction, the ExecuteNonQueryNoTrans overloads run one without a transaction, and a further
' ExecuteNonQuery pushes a table's rows through a caller-supplied stored-procedure command. Each
' query and command method opens a fresh SqlConnection and disposes it before returning, so no
' connection state is shared between calls. Parameters arrive either as SqlParameter arrays,
' passed through AttachParameters, or as parallel name and value arrays, built by Parameter.
' Failures are caught rather than rethrown: queries return Nothing and commands return False, and
' in most methods JS_sErrShow reports the message only when JS_IsSVRMode is False.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Math
Public Class JS_SQL
    Private _CNN As String
    Public Property CNN() As String
        Get
            ' An unset or empty connection string falls back to AP_Code.CNN and is cached in _CNN,
            ' so later changes to AP_Code.CNN are not seen until CNN is set to Nothing or an empty
            ' string again.
            If _CNN Is Nothing OrElse _CNN.Equals("") Then _CNN = AP_Code.CNN
            Return _CNN
        End Get
        Set(ByVal value As String)
            _CNN = value
        End Set
    End Property
    ''' <summary>Lay Datatable</summary>
    ''' <param name="_SQL">Chuoi SQL</param>
    ''' <param name="_IsSP">Cau lenh thuc thi la Stored Procedure hay String</param>
    ''' <remarks></remarks>
    Public Function DataTable(ByVal _SQL As String, Optional ByVal _IsSP As Boolean = False) As DataTable
        Dim _Cmd As New SqlCommand
        Dim _Conn As New SqlConnection(CNN)
        ' The adapter keeps a reference to _Cmd as its select command, so the settings made on the
        ' command below still apply when Fill runs.
        Dim _Adapter As New SqlDataAdapter(_Cmd)
        Dim _Data As New DataTable
        Try
            If _Conn.State <> ConnectionState.Open Then _Conn.Open()
            With _Cmd
                .Connection = _Conn
                ' A timeout of 0 lets the query run with no time limit, so a long query blocks the
                ' calling thread until the server finishes.
                .CommandTimeout = 0
                ' This overload defaults _IsSP to False, so plain SQL text is assumed, while the
                ' parameter-taking overloads default to True.
                If _IsSP Then
                    .CommandType = CommandType.StoredProcedure
                Else
                    .CommandType = CommandType.Text
                End If
                .CommandText = _SQL
            End With
            _Data.Clear()
            ' The filled table holds no link to the connection, so it stays usable after the
            ' connection is disposed in Finally.
            _Adapter.Fill(_Data)
            Return _Data
        Catch ex As Exception
            ' Nothing is the only failure signal callers get, whether or not the error text is
            ' shown.
            If JS_IsSVRMode = False Then JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return Nothing
        Finally
            _Conn.Dispose()
            _Cmd.Dispose()
            _Adapter.Dispose()
            GC.Collect()
        End Try
    End Function

    ''' <summary>Lay Datatable</summary>
    ''' <param name="sp">StiredProcedure</param>
    ''' <param name="Parameter">Parameter</param>
    ''' <param name="_IsSP">Cau lenh thuc thi la Stored Procedure hay String</param>
    ''' <remarks></remarks>
    Public Function DataTable(ByVal sp As String, ByVal Parameter() As SqlParameter, Optional ByVal _IsSP As Boolean = True) As DataTable
        Dim _Cmd As New SqlCommand
        Dim _Conn As New SqlConnection(CNN)
        Dim _Adapter As New SqlDataAdapter(_Cmd)
        Dim _Data As New DataTable
        Try
            If _Conn.State <> ConnectionState.Open Then _Conn.Open()
            With _Cmd
                .Connection = _Conn
                .CommandTimeout = 0
                If _IsSP Then
                    .CommandType = CommandType.StoredProcedure
                Else
                    .CommandType = CommandType.Text
                End If
                .CommandText = sp
            End With
            ' AttachParameters adds the caller's own SqlParameter objects, so the same instances
            ' cannot be added to another command while this one still holds them.
            AttachParameters(_Cmd, Parameter)
            _Data.Clear()
            _Adapter.Fill(_Data)
            Return _Data
        Catch ex As Exception
            If JS_IsSVRMode = False Then JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return Nothing
        Finally
            _Conn.Dispose()
            _Cmd.Dispose()
            _Adapter.Dispose()
            GC.Collect()
        End Try
    End Function

    ''' <summary>Lay Datatable</summary>
    ''' <param name="sp">StiredProcedure</param>
    ''' <param name="_paraName">Tên Parameter</param>
    ''' <param name="_paraValue">Giá Trị Parameter</param>
    ''' <param name="_IsSP">Cau lenh thuc thi la Stored Procedure hay String</param>
    ''' <remarks></remarks>
    Public Function DataTable(ByVal sp As String, ByVal _paraName() As String, ByVal _paraValue() As Object, Optional ByVal _IsSP As Boolean = True) As DataTable
        Dim _Cmd As New SqlCommand
        Dim _Conn As New SqlConnection(CNN)
        Dim _Adapter As New SqlDataAdapter(_Cmd)
        Dim _Data As New DataTable
        Try
            If _Conn.State <> ConnectionState.Open Then _Conn.Open()
            ' Parameter runs inside Try, so a value array shorter than the name array throws here
            ' and ends as a Nothing result; adding parameters before the command text is set makes
            ' no difference because the two are independent.
            Parameter(_Cmd, _paraName, _paraValue)
            With _Cmd
                .Connection = _Conn
                .CommandTimeout = 0
                If _IsSP Then
                    .CommandType = CommandType.StoredProcedure
                Else
                    .CommandType = CommandType.Text
                End If
                .CommandText = sp
            End With
            _Data.Clear()
            _Adapter.Fill(_Data)
            Return _Data
        Catch ex As Exception
            If JS_IsSVRMode = False Then JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return Nothing
        Finally
            _Conn.Dispose()
            _Cmd.Dispose()
            _Adapter.Dispose()
            GC.Collect()
        End Try
    End Function

    ''' <summary>Lay Datatable</summary>
    ''' <param name="sp">StiredProcedure</param>
    ''' <param name="_para">Parameter</param>
    ''' <param name="_IsSP">Cau lenh thuc thi la Stored Procedure hay String</param>
    ''' <remarks></remarks>
    Public Function DataTable(ByVal sp As String, ByVal _para As SqlParameter, Optional ByVal _IsSP As Boolean = True) As DataTable
        Dim _Cmd As New SqlCommand
        Dim _Conn As New SqlConnection(CNN)
        Dim _Adapter As New SqlDataAdapter(_Cmd)
        Dim _Data As New DataTable
        Try
            If _Conn.State <> ConnectionState.Open Then _Conn.Open()
            With _Cmd
                .Connection = _Conn
                .CommandTimeout = 0
                If _IsSP Then
                    .CommandType = CommandType.StoredProcedure
                Else
                    .CommandType = CommandType.Text
                End If
                .CommandText = sp
                ' The single parameter is added as given; unlike AttachParameters, a Nothing value
                ' is not turned into DBNull.Value.
                .Parameters.Add(_para)
            End With
            _Data.Clear()
            _Adapter.Fill(_Data)
            Return _Data
        Catch ex As Exception
            If JS_IsSVRMode = False Then JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return Nothing
        Finally
            _Conn.Dispose()
            _Cmd.Dispose()
            _Adapter.Dispose()
            GC.Collect()
        End Try
    End Function

    ''' <summary>
    ''' Hàm thực thi câu truy vấn với Transaction
    ''' </summary>
    ''' <param name="_SQL">Câu truy vấn</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ExecuteNonQuery(ByVal _SQL As String) As Boolean
        Dim _restErr As Boolean = False
        Dim _Conn As New SqlConnection(CNN)
        Dim _Cmd As New SqlCommand
        Dim _trans As SqlClient.SqlTransaction = Nothing
        Try
            If _Conn.State <> ConnectionState.Open Then _Conn.Open()
            ' The transaction is opened on the same connection before the command is set up; the
            ' command must be enlisted through .Transaction below, since SqlClient refuses to
            ' execute a command on a connection with a pending transaction it is not part of.
            _trans = _Conn.BeginTransaction("A")
            With _Cmd
                .CommandTimeout = 0
                .CommandText = _SQL
                .Connection = _Conn
                .Transaction = _trans
                .CommandType = CommandType.Text
                .ExecuteNonQuery()
            End With
            ' Commit runs only after ExecuteNonQuery returns without error, so a failing statement
            ' leaves nothing committed.
            _trans.Commit()
            _restErr = True
        Catch ex As Exception
            Try
                ' Rollback sits in its own Try because _trans is still Nothing when Open or
                ' BeginTransaction failed, and a rollback on a broken connection can itself throw;
                ' either error is dropped so the original message is the one reported.
                _trans.Rollback()
            Catch ex1 As Exception
            End Try
            If JS_IsSVRMode = False Then JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Conn.Close()
            _Conn.Dispose()
            _Cmd.Dispose()
        End Try
        ' True only when the commit succeeded; any failure, including one in Open, yields False.
        Return (_restErr)
    End Function

    ''' <summary>
    ''' Hàm thực thi StoredProcedure với Paramater, Transaction
    ''' </summary>
    ''' <param name="sp">Tên StoredProcedure</param>
    ''' <param name="Parameter">Mảng Paramater</param>
    ''' <param name="_IsSP">Dạng Strored Procedure</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ExecuteNonQuery(ByVal sp As String, ByVal Parameter() As SqlParameter, Optional ByVal _IsSP As Boolean = True) As Boolean
        Dim _restErr As Boolean = False
        Dim _Conn As New SqlConnection(CNN)
        Dim _Cmd As New SqlCommand
        Dim _trans As SqlClient.SqlTransaction = Nothing
        Try
            If _Conn.State <> ConnectionState.Open Then _Conn.Open()
            _trans = _Conn.BeginTransaction("A")
            With _Cmd
                .Connection = _Conn
                .CommandTimeout = 0
                .CommandText = sp
                .Transaction = _trans
                If _IsSP Then
                    .CommandType = CommandType.StoredProcedure
                Else
                    .CommandType = CommandType.Text
                End If
                AttachParameters(_Cmd, Parameter)
                ' Output parameter values can be read from the caller's SqlParameter objects after
                ' this call, since AttachParameters added those same instances.
                .ExecuteNonQuery()
            End With
            _trans.Commit()
            _restErr = True
        Catch ex As Exception
            Try
                _trans.Rollback()
            Catch ex1 As Exception
            End Try
            If JS_IsSVRMode = False Then JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Conn.Close()
            _Conn.Dispose()
            _Cmd.Dispose()
            ' _trans is disposed only if BeginTransaction got far enough to return one.
            If _trans IsNot Nothing Then _trans.Dispose()
        End Try
        Return (_restErr)
    End Function

    ''' <summary>
    ''' Hàm thực thi StoredProcedure với Paramater, Transaction
    ''' </summary>
    ''' <param name="sp">Tên StoredProcedure</param>
    ''' <param name="_paraName">Mảng Tên Paramater</param>
    ''' <param name="_paraValue">Mảng Giá trị Paramater</param>
    ''' <param name="_IsSP">Dạng Strored Procedure</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ExecuteNonQuery(ByVal sp As String, ByVal _paraName() As String, ByVal _paraValue() As Object, Optional ByVal _IsSP As Boolean = True) As Boolean
        Dim _restErr As Boolean = False
        Dim _Conn As New SqlConnection(CNN)
        Dim _Cmd As New SqlCommand
        Dim _trans As SqlClient.SqlTransaction = Nothing
        Try
            If _Conn.State <> ConnectionState.Open Then _Conn.Open()
            _trans = _Conn.BeginTransaction("A")
            With _Cmd
                .Connection = _Conn
                .CommandTimeout = 0
                .CommandText = sp
                .Transaction = _trans
                If _IsSP Then
                    .CommandType = CommandType.StoredProcedure
                Else
                    .CommandType = CommandType.Text
                End If
                Parameter(_Cmd, _paraName, _paraValue)
                .ExecuteNonQuery()
            End With
            _trans.Commit()
            _restErr = True
        Catch ex As Exception
            Try
                _trans.Rollback()
            Catch ex1 As Exception
            End Try
            If JS_IsSVRMode = False Then JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Conn.Close()
            _Conn.Dispose()
            _Cmd.Dispose()
            If _trans IsNot Nothing Then _trans.Dispose()
        End Try
        Return (_restErr)
    End Function

    ''' <summary>
    ''' Sử dụng khi cần thực thi một câu ngắn không cần Transaction
    ''' </summary>
    ''' <param name="_SQL"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ExecuteNonQueryNoTrans(ByVal _SQL As String) As Boolean
        Dim _restErr As Boolean = False
        Dim _Conn As New SqlConnection(CNN)
        Dim _Cmd As New SqlCommand
        Try
            If _Conn.State <> ConnectionState.Open Then _Conn.Open()
            With _Cmd
                'Trường hợp Chứng từ quá lớn, cần xử lý lâu 
                'mà chưa định dạng Time out
                'sẽ bị lỗi, nếu thêm .Timeout=0 sẽ khắc phục được lỗi này
                .CommandTimeout = 0
                .CommandText = _SQL
                .Connection = _Conn
                .CommandType = CommandType.Text
                ' Without a transaction, each statement of a multi-statement batch commits on its
                ' own, so a failure partway leaves the earlier statements applied while the method
                ' still returns False.
                .ExecuteNonQuery()
            End With
            _restErr = True
        Catch ex As Exception
            If JS_IsSVRMode = False Then JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Conn.Close()
            _Conn.Dispose()
            _Cmd.Dispose()
        End Try
        Return (_restErr)
    End Function

    ''' <summary>
    ''' Thực thi StoredProcedure với Parameter không Transaction
    ''' </summary>
    ''' <param name="sp">Tên StoredProcedure</param>
    ''' <param name="Parameter">Mảng Parameter</param>
    ''' <param name="_IsSP">Dạng StoredProcedure</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ExecuteNonQueryNoTrans(ByVal sp As String, ByVal Parameter() As SqlParameter, Optional ByVal _IsSP As Boolean = True) As Boolean
        Dim _restErr As Boolean = False
        Dim _Conn As New SqlConnection(CNN)
        Dim _Cmd As New SqlCommand
        Try
            If _Conn.State <> ConnectionState.Open Then _Conn.Open()
            With _Cmd
                .Connection = _Conn
                .CommandTimeout = 0
                .CommandText = sp
                If _IsSP Then
                    .CommandType = CommandType.StoredProcedure
                Else
                    .CommandType = CommandType.Text
                End If
                AttachParameters(_Cmd, Parameter)
                .ExecuteNonQuery()
            End With
            _restErr = True
        Catch ex As Exception
            If JS_IsSVRMode = False Then JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Conn.Close()
            _Conn.Dispose()
            _Cmd.Dispose()
        End Try
        Return (_restErr)
    End Function

    ''' <summary>
    ''' Thực thi StoredProcedure với Parameter không Transaction
    ''' </summary>
    ''' <param name="sp">Tên StoredProcedure</param>
    ''' <param name="_paraName">Mảng Tên Parameter</param>
    ''' <param name="_paraValue">Giá trị Parameter</param>
    ''' <param name="_IsSP">Dạng StoredProcedure</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ExecuteNonQueryNoTrans(ByVal sp As String, ByVal _paraName() As String, ByVal _paraValue() As Object, Optional ByVal _IsSP As Boolean = True) As Boolean
        Dim _restErr As Boolean = False
        Dim _Conn As New SqlConnection(CNN)
        Dim _Cmd As New SqlCommand
        Try
            If _Conn.State <> ConnectionState.Open Then _Conn.Open()
            With _Cmd
                .Connection = _Conn
                .CommandTimeout = 0
                .CommandText = sp
                If _IsSP Then
                    .CommandType = CommandType.StoredProcedure
                Else
                    .CommandType = CommandType.Text
                End If
                Parameter(_Cmd, _paraName, _paraValue)
                .ExecuteNonQuery()
            End With
            _restErr = True
        Catch ex As Exception
            If JS_IsSVRMode = False Then JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Conn.Close()
            _Conn.Dispose()
            _Cmd.Dispose()
        End Try
        Return (_restErr)
    End Function

    ''' <summary>
    ''' Hàm thực thi Command với Datatable
    ''' </summary>
    ''' <param name="_Data">Bảng dữ liệu</param>
    ''' <param name="_Command">Một Command</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ExecuteNonQuery(ByVal _Data As DataTable, ByVal _Command As SqlCommand) As Object
        Dim _restErr As Boolean = False
        Dim _Conn As New SqlConnection(AP_Code.CNN)
        Dim _Adapter As New SqlDataAdapter
        Dim j As Integer = 0
        ' Each row that is not deleted is forced into a changed state: Unchanged rows are marked
        ' Added (SetAdded accepts only Unchanged rows, hence the check) and EndEdit commits any
        ' pending edit. With three rows, one Unchanged, one Modified and one Deleted, the first
        ' becomes Added, the second stays Modified and the third is skipped.
        For i As Integer = j To _Data.Rows.Count - 1
            If _Data.Rows(i).RowState = DataRowState.Deleted Then
            Else
                If _Data.Rows(i).RowState = DataRowState.Unchanged Then _Data.Rows(i).SetAdded()
                _Data.Rows(i).EndEdit()
            End If
        Next
        Try
            If _Conn.State <> ConnectionState.Open Then _Conn.Open()
            With _Command
                .Connection = _Conn
                .CommandTimeout = 0
                ' The caller's command is always run as a stored procedure, whatever CommandType
                ' it arrived with; its parameters must be bound to the table's columns, since
                ' Update fills them from each row.
                .CommandType = CommandType.StoredProcedure
            End With
            ' The same command serves as both insert and update command, so Added and Modified
            ' rows alike go through the one procedure.
            _Adapter.InsertCommand = _Command
            _Adapter.UpdateCommand = _Command

            ' GetChanges copies only Added and Modified rows, leaving deleted ones out; in the
            ' three-row example it returns two rows. It returns Nothing when no row qualifies, for
            ' instance with an empty table, in which case nothing is sent but True is still
            ' returned.
            Dim dtChanged As DataTable = _Data.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If dtChanged IsNot Nothing Then
                ' Update accepts changes on the copy only, so the rows in _Data keep their Added
                ' or Modified state after a successful call.
                _Adapter.Update(dtChanged)
            End If

            _restErr = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Conn.Close()
            _Conn.Dispose()
            _Adapter.Dispose()
        End Try
        Return _restErr
    End Function

    Private Sub Parameter(ByRef _cmd As SqlCommand, ByVal _paraName() As String, ByVal _paraValue() As Object)
        Dim j As Integer = 0
        ' Names and values pair by index and the name array sets the count: extra values are
        ' ignored, a shorter value array throws IndexOutOfRangeException, and a Nothing name array
        ' throws. Each SqlParameter infers its SQL type from its value, and a Nothing value is
        ' left as is rather than replaced by DBNull.Value.
        For i As Integer = j To _paraName.Count - 1
            Dim _Sqlparameter As New SqlParameter
            With _Sqlparameter
                .ParameterName = _paraName(i)
                .Value = _paraValue(i)
            End With
            _cmd.Parameters.Add(_Sqlparameter)
        Next
    End Sub

    Private Sub AttachParameters(ByVal command As SqlCommand, ByVal commandParameters() As SqlParameter)
        ' A missing command is an error, but a missing parameter array simply adds nothing.
        If (command Is Nothing) Then Throw New ArgumentNullException("command")
        If (commandParameters IsNot Nothing) Then
            For Each p As SqlParameter In commandParameters
                '  Check for derived output value with no value assigned 
                If (p IsNot Nothing) Then
                    ' Input and InputOutput parameters left at Nothing are set to DBNull.Value so
                    ' they are sent as SQL NULL, while output and return-value parameters are left
                    ' untouched; this changes the caller's objects in place.
                    If ((p.Direction = ParameterDirection.InputOutput) OrElse (p.Direction = ParameterDirection.Input)) AndAlso (p.Value Is Nothing) Then
                        p.Value = DBNull.Value
                    End If
                    ' Null entries are skipped above; each remaining parameter joins this
                    ' command's collection, and a SqlParameter can belong to only one such
                    ' collection at a time.
                    command.Parameters.Add(p)
                End If
            Next p
        End If
    End Sub

End Class
