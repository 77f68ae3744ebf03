' Holds shared data helpers: a lookup of the salesman for an object through a database function,
' and a generic routine that stages a table's rows through a stored procedure.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.AP_Code
Imports Cyvotor.Libs.Power
Imports Cyvotor.Libs.Common
Imports Cyvotor.CZ.Common

Module SubFunc
    Public Function CF_SalemanByObject(ByVal _ObjectID As String) As String
        Dim _Data As New DataTable
        Dim _Key(0) As String
        Dim _Value(0) As Object
        _Key(0) = "@ObjectID" : _Value(0) = _ObjectID
        ' Runs a text query that calls the scalar function. The first cell of the first row is the
        ' answer, and an empty result gives an empty string.
        _Data = JS_fReturnDataTable("SELECT dbo.CF_SalemanByObject(@ObjectID)", _Key, _Value, False)

        If _Data.Rows.Count > 0 Then
            Return CStr(_Data.Rows(0).Item(0))
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Stages every live line of the table, numbered in iRow, under the session through the procedure, with
    ''' @SessionID and one parameter a column (@ColumnName), or the parameters named ("Name" or "Name=Column"; a
    ''' column the table lacks goes as an empty text); False after showing the error.
    ''' </summary>
    Public Function SI_fSaveRows(ByVal _Table As DataTable, ByVal _SP As String, ByVal _SessionID As String, Optional ByVal _Params() As String = Nothing) As Boolean
        Dim _Cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim _da As New SqlClient.SqlDataAdapter
        Try
            ' Numbers only live rows. With three rows where the second is deleted, the first and
            ' third get iRow 1 and 2.
            Dim _iRow As Integer = 0
            For Each _Row As DataRow In _Table.Rows
                If _Row.RowState = DataRowState.Deleted Then Continue For
                If _Row.RowState = DataRowState.Unchanged Then _Row.SetAdded()
                _iRow += 1
                If _Table.Columns.Contains("iRow") Then _Row("iRow") = _iRow
            Next
            _Cnn.Open()
            _da.InsertCommand = New SqlClient.SqlCommand(_SP, _Cnn) With {.CommandType = CommandType.StoredProcedure, .CommandTimeout = 0}
            ' With no names given, every column becomes a parameter of the same name.
            If _Params Is Nothing Then _Params = (From c As DataColumn In _Table.Columns Select c.ColumnName).ToArray()
            For Each _Param As String In _Params
                ' IndexOf gives -1 when there is no "=", so the whole text is the column. "Qty"
                ' binds @Qty to Qty, while "Qty=InvQty" binds @Qty to InvQty.
                Dim _Col As String = _Param.Substring(_Param.IndexOf("=") + 1)
                ' The empty-text value is what goes to the procedure when no matching column is
                ' found, since no SourceColumn is set then.
                Dim _SqlParam As New SqlClient.SqlParameter("@" & _Param.Split("="c)(0), "")
                If _Table.Columns.Contains(_Col) Then _SqlParam.SourceColumn = _Col
                _da.InsertCommand.Parameters.Add(_SqlParam)
            Next
            _da.InsertCommand.Parameters.AddWithValue("@SessionID", _SessionID)
            ' Modified rows go through the same procedure as added ones.
            _da.UpdateCommand = _da.InsertCommand
            Dim _Changes As DataTable = _Table.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If _Changes IsNot Nothing Then _da.Update(_Changes)
            Return True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return False
        Finally
            _Cnn.Close()
        End Try
    End Function
End Module
