Imports System.Data.SqlClient
Imports System.Windows.Forms

''' <summary>
''' Every data wrapper here builds a new JS_SQL per call and gives it Common.AP_Code.CNN, so no
''' connection or state is kept in this module between calls.
''' </summary>
Public Module Data
#Region " JS_sConnectString "
    ''' <summary>
    ''' TẠO CHUỖI KẾT NỐI AN TOÀN KÈM MẬT MÃ
    ''' </summary>
    ''' <param name="_Data">DATABASE kết nối</param>
    ''' <returns>Byte: 0 Thành công, 1 Chưa đăng ký kết nối, 2 Không kết nối được Server</returns>
    Public Function JS_sConnectString(ByVal _Data As String) As Byte
        Dim Connection As New JS_CECN
        Dim ConnectString As String

        ' Nothing in CNN is assigned before a failed DataGet, so a return of 1 leaves the earlier
        ' connection settings as they were.
        If Connection.DataGet = True Then
            'L?y toàn b? d? li?u t? Tables
            CNN.JS_SQLLAN = Connection.SQLLAN
            CNN.JS_SQLServer = Connection.SQLServer
            ' Empty _Data falls back to the stored database name. _Data must not be Nothing,
            ' because Equals is called on it.
            If _Data.Equals("") = True Then
                CNN.JS_SQLData = Connection.SQLData
            Else
                CNN.JS_SQLData = _Data
            End If
            CNN.JS_SQLLogin = Connection.SQLUser
            CNN.JS_SQLPass = Common.AP_Code.Decrypt(Connection.SQLPass, Common.JS_OutputName)
        Else
            Return 1
        End If
        ' An empty LAN address skips the LAN attempt and goes straight to the server address.
        If CNN.JS_SQLLAN.Equals("") = True Then
        Else
            'Front, Remote
            If CNN.JS_SQLLogin.Equals("") = True Then
                ConnectString = "Server=" & CNN.JS_SQLLAN & "; Database=" & CNN.JS_SQLData & "; Integrated Security=True; Encrypt=True; TrustServerCertificate=True"
            Else
                ConnectString = "Server=" & CNN.JS_SQLLAN & "; Database=" & CNN.JS_SQLData & "; uid=" & CNN.JS_SQLLogin & "; pwd=" & CNN.JS_SQLPass & "; Encrypt=True; TrustServerCertificate=True"
            End If

            ' A failed LAN test does not return; it falls through to the JS_SQLServer attempt, so
            ' the server address is the fallback.
            If JS_fConnectTest(ConnectString) = False Then
                'Khi kết nối bị lỗi sẽ trả về chuỗi kết nối trong Tables
            Else
                GoTo InfoSQLServer_true
            End If
        End If

        If CNN.JS_SQLServer.Equals("") = False Then

            If CNN.JS_SQLLogin.Equals("") = True Then
                ConnectString = "Server=" & CNN.JS_SQLServer & "; Database=" & CNN.JS_SQLData & "; Integrated Security=True; Encrypt=True; TrustServerCertificate=True"
            Else
                ConnectString = "Server=" & CNN.JS_SQLServer & "; Database=" & CNN.JS_SQLData & "; uid=" & CNN.JS_SQLLogin & "; pwd=" & CNN.JS_SQLPass & "; Encrypt=True; TrustServerCertificate=True"
            End If

            ' The server address is the last option; failing it returns 2 and leaves JS_CNS,
            ' JS_SQLInst and History untouched.
            If JS_fConnectTest(ConnectString) = False Then CNN.JS_SQLPass = Connection.SQLPass : Return 2
            CNN.JS_IsLAN = False
            CNN.JS_SQLInst = CNN.JS_SQLServer
        Else
            CNN.JS_SQLPass = Connection.SQLPass
            Return 2
        End If
        GoTo InfoSQLServer_end
InfoSQLServer_true:
        CNN.JS_IsLAN = True
        CNN.JS_SQLInst = CNN.JS_SQLLAN
InfoSQLServer_end:

        ' ConnectString here is always the string that just passed JS_fConnectTest, stored
        ' encrypted with JS_OutputName as key.
        CNN.JS_CNS = Common.AP_Code.Encrypt(ConnectString, Common.JS_OutputName)  'ENCRYPT CNN String Security
        ' JS_SQLPass is put back to the encrypted value read from storage, so after a successful
        ' call it never holds the plain password; JS_sExcelPivot decrypts it again before use.
        CNN.JS_SQLPass = Connection.SQLPass

        ' History is recorded only after one of the two addresses connected.
        Connection.History()
        Return 0
    End Function
#End Region

#Region " JS_fConnectTest "
    ''' <summary>
    ''' KIỂM TRA KẾT NỐI
    ''' </summary>
    ''' <param name="_CN">CHUỖI KẾT NỐI</param>
    ''' <returns>Boolean: True Kết nối thành công, False Kết nối thất bại </returns>
    Public Function JS_fConnectTest(ByVal _CN As String) As Boolean
        ' Any exception from Open is swallowed and reported as False. The connection is always
        ' closed and disposed, so a test never keeps the connection open.
        Dim _flag As Boolean = False 'Return
        Dim JS_Con As New SqlConnection(_CN)

        Try
            If JS_Con.State <> ConnectionState.Open Then
                JS_Con.Open() : _flag = True
            End If
        Catch ex As Exception
        Finally
            If JS_Con.State = ConnectionState.Open Then JS_Con.Close()
            JS_Con.Dispose()
        End Try

        Return _flag
    End Function
#End Region

#Region " JS_fReturn1Value "
    ''' <summary>
    ''' TRẢ VỀ 1 CỘT 1 GIÁ TRỊ & KHÔNG PHÂN BIỆT KIỂU NHẬP (_SQL,IsNumber:Default 0)
    ''' </summary>
    ''' <param name="_SQL">Chuỗi truy vấn</param>
    ''' <param name="IsNumber">Kiểu tra về: True=Number, False=Text</param>
    ''' <returns>Object Nếu _Sql lỗi hoặc không lấy được giá trị thì:True=Number)=0, False=Text=Nothing
    ''' </returns>
    Public Function JS_fReturn1Value(ByVal _SQL As String, Optional ByVal IsNumber As Boolean = False) As Object
        Dim _dt As New DataTable

        _dt = JS_fReturnDataTable(_SQL)
        If _dt.Rows.Count > 0 Then
            ' The first cell is always returned as a String, even when IsNumber is True; IsNumber
            ' only chooses between 0 and Nothing when no row comes back. A DBNull cell becomes "".
            Return _dt.Rows(0)(0).ToString()
        Else
            If IsNumber = True Then Return 0 Else Return Nothing
        End If
    End Function
#End Region

#Region " JS_fReturnDataTable "
    ''' <summary>
    ''' LẤY BẢNG (_SQL,_IsSP:Default false)
    ''' </summary>
    ''' <param name="_SQL">Chuỗi truy vấn</param>
    ''' <param name="_IsSP">Kiểu Store hoặc câu SQL thường</param>
    ''' <returns>DataTable</returns>
    Public Function JS_fReturnDataTable(ByVal _SQL As String, Optional ByVal _IsSP As Boolean = False) As DataTable
        Dim JSL As New JS_SQL
        JSL.CNN = Common.AP_Code.CNN
        Return JSL.DataTable(_SQL, _IsSP)
    End Function

    ''' <summary>
    ''' LẤY BẢNG (_SP,Parameter,_IsSP:Default true)
    ''' </summary>
    ''' <param name="_SP">Tên Store hoặc truy vấn</param>
    ''' <param name="Parameter">Mảng Tham số</param>
    ''' <param name="_IsSP">Kiểu Store hoặc câu SQL thường</param>
    ''' <returns>DataTable</returns>
    Public Function JS_fReturnDataTable(ByVal _SP As String, ByVal Parameter() As SqlParameter, Optional ByVal _IsSP As Boolean = True) As DataTable
        Dim JSL As New JS_SQL
        JSL.CNN = Common.AP_Code.CNN
        Return JSL.DataTable(_SP, Parameter, _IsSP)
    End Function

    ''' <summary>
    ''' LẤY BẢNG (_SP,_paraName(),_paraValue(),_IsSP:Default true)
    ''' </summary>
    ''' <param name="_SP">Tên Store hoặc truy vấn</param>
    ''' <param name="_paraName">Mảng Tên Tham số </param>
    ''' <param name="_paraValue">Mảng Giá Trị Tham số </param>
    ''' <param name="_IsSP">Kiểu Store hoặc câu SQL thường</param>
    ''' <returns>DataTable</returns>
    Public Function JS_fReturnDataTable(ByVal _SP As String, ByVal _paraName As String(), ByVal _paraValue As Object(), Optional ByVal _IsSP As Boolean = True) As DataTable
        Dim JSL As New JS_SQL
        JSL.CNN = Common.AP_Code.CNN
        Return JSL.DataTable(_SP, _paraName, _paraValue, _IsSP)
    End Function

    ''' <summary>
    ''' LẤY BẢNG (_SP,_para(0)=@Name,_para(1)=Value,_IsSP:Default true)
    ''' </summary>
    ''' <param name="_SP">Tên Store hoặc truy vấn</param>
    ''' <param name="_para">Tham số</param>
    ''' <param name="_IsSP">Kiểu Store hoặc câu SQL thường</param>
    ''' <returns>DataTable</returns>
    Public Function JS_fReturnDataTable(ByVal _SP As String, ByVal _para As SqlParameter, Optional ByVal _IsSP As Boolean = True) As DataTable
        Dim JSL As New JS_SQL
        JSL.CNN = Common.AP_Code.CNN
        Return JSL.DataTable(_SP, _para, _IsSP)
    End Function
#End Region

#Region " JS_fExecuteNonQuery "
    ''' <summary>
    ''' CÓ TRANSACTION (_SQL)
    ''' </summary>
    ''' <param name="_SQL">Truy vấn</param>
    Public Function JS_fExecuteNonQuery(ByVal _SQL As String) As Boolean
        Dim JSL As New JS_SQL
        JSL.CNN = Common.AP_Code.CNN
        Return JSL.ExecuteNonQuery(_SQL)
    End Function

    ''' <summary>
    ''' CÓ TRANSACTION (_SP,_Parameter(),_IsSP:Default true)
    ''' </summary>
    ''' <param name="_SP">Tên Store hoặc truy vấn</param>
    ''' <param name="_Parameter">Mảng Tham số</param>
    ''' <param name="_IsSP">Kiểu Store hoặc câu SQL thường</param>
    Public Function JS_fExecuteNonQuery(ByVal _SP As String, ByVal _Parameter() As SqlParameter, Optional ByVal _IsSP As Boolean = True) As Boolean
        Dim JSL As New JS_SQL
        JSL.CNN = Common.AP_Code.CNN
        Return JSL.ExecuteNonQuery(_SP, _Parameter, _IsSP)
    End Function

    ''' <summary>
    ''' CÓ TRANSACTION (_SP,_ParaName(),_ParaValue(),_IsSP:Default true)
    ''' </summary>
    ''' <param name="_SP">Tên Store hoặc truy vấn</param>
    ''' <param name="_ParaName">Mảng Tên Tham số </param>
    ''' <param name="_ParaValue">Mảng Giá Trị Tham số </param>
    ''' <param name="_IsSP">Kiểu Store hoặc câu SQL thường</param>
    Public Function JS_fExecuteNonQuery(ByVal _SP As String, ByVal _ParaName As String(), ByVal _ParaValue As Object(), Optional ByVal _IsSP As Boolean = True) As Boolean
        Dim JSL As New JS_SQL
        JSL.CNN = Common.AP_Code.CNN
        Return JSL.ExecuteNonQuery(_SP, _ParaName, _ParaValue, _IsSP)
    End Function
#End Region

#Region " JS_fExecuteNonQueryNoTrans "
    ''' <summary>
    ''' KHÔNG TRANSACTION (_SQL)
    ''' </summary>
    ''' <param name="_SQL">Truy vấn</param>
    Public Function JS_fExecuteNonQueryNoTrans(ByVal _SQL As String) As Boolean
        Dim JSL As New JS_SQL
        JSL.CNN = Common.AP_Code.CNN
        Return JSL.ExecuteNonQueryNoTrans(_SQL)
    End Function

    ''' <summary>
    ''' KHÔNG TRANSACTION (_SP,_Parameter(),_IsSP:Default true)
    ''' </summary>
    ''' <param name="_SP">Tên Store hoặc truy vấn</param>
    ''' <param name="_Parameter">Mảng Tham số</param>
    ''' <param name="_IsSP">Kiểu Store hoặc câu SQL thường</param>
    Public Function JS_fExecuteNonQueryNoTrans(ByVal _SP As String, ByVal _Parameter() As SqlParameter, Optional ByVal _IsSP As Boolean = True) As Boolean
        Dim JSL As New JS_SQL
        JSL.CNN = Common.AP_Code.CNN
        Return JSL.ExecuteNonQueryNoTrans(_SP, _Parameter, _IsSP)
    End Function

    ''' <summary>
    ''' KHÔNG TRANSACTION (_SP,_ParaName(),_ParaValue(),_IsSP:Default true)
    ''' </summary>
    ''' <param name="_SP">Tên Store hoặc truy vấn</param>
    ''' <param name="_ParaName">Mảng Tên Tham số </param>
    ''' <param name="_ParaValue">Mảng Giá Trị Tham số </param>
    ''' <param name="_IsSP">Kiểu Store hoặc câu SQL thường</param>
    Public Function JS_fExecuteNonQueryNoTrans(ByVal _SP As String, ByVal _ParaName As String(), ByVal _ParaValue As Object(), Optional ByVal _IsSP As Boolean = True) As Boolean
        Dim JSL As New JS_SQL
        JSL.CNN = Common.AP_Code.CNN
        Return JSL.ExecuteNonQueryNoTrans(_SP, _ParaName, _ParaValue, _IsSP)
    End Function
#End Region

#Region " JS_fExecuteDataTable "
    ''' <summary>
    ''' EXECUTE DATATABLE (_Data,_Command)
    ''' </summary>
    ''' <param name="_Data">DataTable</param>
    ''' <param name="_Command">SqlCommand</param>
    ''' <returns>Boolean</returns>
    Public Function JS_fExecuteDataTable(ByVal _Data As DataTable, ByVal _Command As SqlCommand)
        ' No As clause, so the result comes back as Object and callers must convert it.
        Dim _JSL As New JS_SQL

        _JSL.CNN = Common.AP_Code.CNN
        Return _JSL.ExecuteNonQuery(_Data, _Command)
    End Function
#End Region

#Region " JS_fSumColums "
    ''' <summary>
    ''' SUM COLUMS DATAGRIDVIEW (dgv.CurrentColumn)
    ''' CỘNG 1 CỘT TRONG GRID (dgv.rows(n).Cells(ColNumber))
    ''' </summary>
    ''' <param name="dgv">DataGridView</param>
    ''' <param name="sColName">Tên cột cần sum</param>
    ''' <returns>Tổng số của 1 cột trong DataTable</returns>
    Public Function JS_fSumColums(ByVal dgv As DataGridView, ByVal sColName As String) As Decimal
        Dim iRow, iColIndex As Integer
        Dim sRet As Decimal = 0

        If dgv.RowCount = 0 Then Return 0
        iColIndex = dgv.Columns.Item(sColName).Index
        For iRow = 0 To dgv.RowCount - 1
            ' Nếu giá trị trong Cell là DbNull => Trả về 0
            sRet += IIf(IsDBNull(dgv(iColIndex, iRow).Value), 0, IIf(TypeOf dgv(iColIndex, iRow).Value Is Boolean, 1, dgv(iColIndex, iRow).Value))
        Next

        Return sRet
    End Function

    ''' <summary>
    ''' TỔNG 1 CỘT TRONG DATATABLE (dt.rows(n)(ColName))
    ''' </summary>
    ''' <param name="dt">Bảng dữ liệu</param>
    ''' <param name="sColName">Tên cột cần sum</param>
    Public Function JS_fSumColums(ByVal dt As DataTable, ByVal sColName As String) As Decimal
        Dim i As Integer
        Dim sRet As Decimal = 0

        ' An empty table returns 0. For values 2.5, DBNull and 4 the total is 6.5.
        If dt.Rows.Count <= 0 Then Return 0
        ' Duyệt từng dòng trên lưới để tính tổng
        For i = 0 To dt.Rows.Count - 1
            ' Reading a field of a Deleted row throws in ADO.NET, so deleted rows must be skipped
            ' before the value is read.
            If dt.Rows(i).RowState = DataRowState.Deleted Then Continue For
            ' Nếu giá trị trong Cell là DbNull => Trả về 0
            sRet += IIf(IsDBNull(dt.Rows(i)(sColName)), 0, dt.Rows(i)(sColName))
        Next
        Return sRet
    End Function
#End Region

#Region " JS_fSumIf "
    ''' <summary>
    ''' TỔNG MũI TÊN DATAGRIDVIEW
    ''' </summary>
    ''' <param name="dgv">DataGridView</param>
    ''' <param name="SumCol">Sẽ được cộng nếu IfCol đúng</param>
    ''' <param name="IfCol">Nếu giá trị đúng thì SumCol được cộng</param>
    ''' <param name="IfValue">Giá trị để so sánh</param>
    ''' <param name="sFunction">Phép so sánh</param>
    ''' <returns>Tổng cộng thỏa du kiện</returns>
    Public Function JS_fSumIf(ByVal dgv As DataGridView, ByVal SumCol As String, ByVal IfCol As String, ByVal IfValue As Object, Optional ByVal sFunction As String = "=") As Decimal
        Dim iRow, iColSum, iColIf As Integer
        Dim sRet As Decimal = 0

        If dgv.RowCount = 0 Then Return 0
        ' A DBNull IfValue becomes "", so the comparison runs against the same fallback the row
        ' values use.
        If IfValue Is DBNull.Value Then IfValue = ""
        ' Get index columns
        iColSum = dgv.Columns.Item(SumCol).Index
        iColIf = dgv.Columns.Item(IfCol).Index
        For iRow = 0 To dgv.RowCount - 1
            ' Xử lý tính tổng theo điều kiện
            Select Case sFunction
                Case "<>"
                    If Funs.JS_fIsNull(dgv(iColIf, iRow).Value, "") <> IfValue Then sRet += IIf(IsDBNull(dgv(iColSum, iRow).Value), 0, dgv(iColSum, iRow).Value)
                Case ">"
                    If Funs.JS_fIsNull(dgv(iColIf, iRow).Value, "") > IfValue Then sRet += IIf(IsDBNull(dgv(iColSum, iRow).Value), 0, dgv(iColSum, iRow).Value)
                Case ">="
                    If Funs.JS_fIsNull(dgv(iColIf, iRow).Value, "") >= IfValue Then sRet += IIf(IsDBNull(dgv(iColSum, iRow).Value), 0, dgv(iColSum, iRow).Value)
                Case "<"
                    If Funs.JS_fIsNull(dgv(iColIf, iRow).Value, "") < IfValue Then sRet += IIf(IsDBNull(dgv(iColSum, iRow).Value), 0, dgv(iColSum, iRow).Value)
                Case "<="
                    If Funs.JS_fIsNull(dgv(iColIf, iRow).Value, "") <= IfValue Then sRet += IIf(IsDBNull(dgv(iColSum, iRow).Value), 0, dgv(iColSum, iRow).Value)
                Case Else  ' =
                    If Funs.JS_fIsNull(dgv(iColIf, iRow).Value, "") = IfValue Then sRet += IIf(IsDBNull(dgv(iColSum, iRow).Value), 0, dgv(iColSum, iRow).Value)
            End Select
        Next
        Return sRet
    End Function

    ''' <summary>
    ''' TỔNG MŨI TÊN DATATABLE
    ''' </summary>
    ''' <param name="_dt">Bảng dữ liệu</param>
    ''' <param name="SumCol">Sẽ được cộng nếu IfCol đúng</param>
    ''' <param name="IfCol">Nếu giá trị đúng thì SumCol được cộng</param>
    ''' <param name="IfValue">Giá trị để so sánh</param>
    ''' <param name="sFunction">Phép so sánh</param>
    ''' <returns>Tổng cộng thỏa du kiện</returns>
    Public Function JS_fSumIf(ByVal _dt As DataTable, ByVal SumCol As String, ByVal IfCol As String, ByVal IfValue As Object, Optional ByVal sFunction As String = "=") As Decimal
        Dim iRow As Integer
        Dim sRet As Decimal = 0

        If _dt.Rows.Count = 0 Then Return 0
        If IfValue Is DBNull.Value Then IfValue = ""

        For iRow = 0 To _dt.Rows.Count - 1
            ' Xử lý tính tổng theo điều kiện
            Select Case sFunction
                Case "<>"
                    If Funs.JS_fIsNull(_dt.Rows(iRow)(IfCol), "") <> IfValue Then sRet += IIf(IsDBNull(_dt.Rows(iRow)(SumCol)), 0, _dt.Rows(iRow)(SumCol))
                Case ">"
                    If Funs.JS_fIsNull(_dt.Rows(iRow)(IfCol), "") > IfValue Then sRet += IIf(IsDBNull(_dt.Rows(iRow)(SumCol)), 0, _dt.Rows(iRow)(SumCol))
                Case ">="
                    If Funs.JS_fIsNull(_dt.Rows(iRow)(IfCol), "") >= IfValue Then sRet += IIf(IsDBNull(_dt.Rows(iRow)(SumCol)), 0, _dt.Rows(iRow)(SumCol))
                Case "<"
                    If Funs.JS_fIsNull(_dt.Rows(iRow)(IfCol), "") < IfValue Then sRet += IIf(IsDBNull(_dt.Rows(iRow)(SumCol)), 0, _dt.Rows(iRow)(SumCol))
                Case "<="
                    If Funs.JS_fIsNull(_dt.Rows(iRow)(IfCol), "") <= IfValue Then sRet += IIf(IsDBNull(_dt.Rows(iRow)(SumCol)), 0, _dt.Rows(iRow)(SumCol))
                Case Else  ' =
                    If Funs.JS_fIsNull(_dt.Rows(iRow)(IfCol), "") = IfValue Then sRet += IIf(IsDBNull(_dt.Rows(iRow)(SumCol)), 0, _dt.Rows(iRow)(SumCol))
            End Select
        Next
        Return sRet
    End Function
#End Region

#Region " JS_fDuplicated "
    ''' <summary>
    ''' KIỂM TRA DỮ LIỆU TRÙNG
    ''' </summary>
    ''' <param name="dt">Bảng dữ liệu</param>
    ''' <param name="ColPri">Giá trị để so sánh</param>
    ''' <returns>Return giá trị lặp lại nếu có, "" Return: Nếu không có giá trị trùng, -1: Không đủ dữ liệu kiểm trả</returns>
    Public Function JS_fDuplicated(ByVal dt As DataTable, ByVal ColPri As String) As String
        Dim dv As New DataView(dt, "", ColPri, DataViewRowState.CurrentRows)
        Dim i As Integer
        Dim strPara(1) As String

        ' Return type is String, so an empty view yields the text "-1", not a number.
        If dv.Count <= 0 Then Return -1
        ' A descending sort puts equal values next to each other, so comparing each value with the
        ' one before finds a duplicate in one pass. For 3, 1, 3 the order becomes 3, 3, 1 and "3"
        ' is returned.
        dv.Sort = ColPri & " DESC"

        strPara(0) = ""
        For i = 0 To dv.Count - 1
            strPara(1) = dv(i)(ColPri).ToString()
            ' Blank values, including DBNull read through ToString, are skipped and never reported
            ' as duplicates.
            If strPara(1) = "" Then Continue For
            If strPara(1) = strPara(0) Then
                Return strPara(0)
            Else
                strPara(0) = strPara(1)
            End If
        Next
        Return "" ' Check Ok
    End Function
#End Region

#Region " JS_fFindInTable "
    ''' <summary>
    ''' TÌM DỮ LIỆU TRONG BẢNG
    ''' </summary>
    ''' <param name="_dt">Bảng dữ liệu</param>
    ''' <param name="_ColName">Tên cột cần tìm</param>
    ''' <param name="_FindValue">Giá trị cần tìm</param>
    ''' <returns>Không tìm thấy giá trị Return: -1, Tìm thấy giá trị Return: Vị trí giá trị cần tìm trong bảng</returns>
    Public Function JS_fFindInTable(ByVal _dt As DataTable, ByVal _ColName As String, ByVal _FindValue As Object) As Integer
        Dim iRet As Integer = -1

        If _dt Is Nothing Then Return iRet
        If Funs.JS_fIsNull(_ColName, "").Equals("") = True Then Return iRet
        ' An empty or null search value returns -1 without scanning, so an empty string cannot be
        ' searched for.
        If Funs.JS_fIsNull(_FindValue, "").Equals("") = True Then Return iRet
        ' The column's DataType picks the match rule, and the first matching row index wins.
        ' DateTime columns match by calendar day with the time of day ignored, String columns
        ' ignore case, and other columns compare as Decimal when the value is numeric, so 5 and
        ' "5.0" match.
        If _dt.Columns(_ColName).DataType = Type.GetType("System.DateTime") Then
            If IsDate(_FindValue) = False Then Return iRet
            Dim dteData As Date
            For i As Integer = 0 To _dt.Rows.Count - 1
                If IsDBNull(_dt.Rows(i)(_ColName)) Then Continue For
                dteData = _dt.Rows(i)(_ColName)
                If DateDiff(DateInterval.Day, dteData, CType(_FindValue, DateTime)) = 0 Then iRet = i
                If iRet >= 0 Then Exit For
            Next
        ElseIf _dt.Columns(_ColName).DataType = Type.GetType("System.String") Then
            _FindValue = _FindValue.ToString.ToUpper
            Dim strData As String
            For i As Integer = 0 To _dt.Rows.Count - 1
                strData = _dt.Rows(i)(_ColName).ToString.ToUpper
                If strData.Equals(_FindValue) = True Then iRet = i
                If iRet >= 0 Then Exit For
            Next
        Else
            If IsNumeric(_FindValue) = True Then
                Dim dCol As Decimal
                For i As Integer = 0 To _dt.Rows.Count - 1
                    If IsDBNull(_dt.Rows(i)(_ColName)) Then Continue For
                    dCol = CDec(_dt.Rows(i)(_ColName))
                    If dCol = CType(_FindValue, Decimal) Then iRet = i
                    If iRet >= 0 Then Exit For
                Next
            Else
                ' A non-numeric value against a non-string, non-date column falls back to
                ' case-insensitive text comparison.
                _FindValue = _FindValue.ToString.ToUpper
                Dim strData As String
                For i As Integer = 0 To _dt.Rows.Count - 1
                    strData = _dt.Rows(i)(_ColName).ToString.ToUpper
                    If strData.Equals(_FindValue.ToString) = True Then iRet = i
                    If iRet >= 0 Then Exit For
                Next
            End If
        End If

        Return iRet
    End Function
#End Region
    ''' <summary>
    ''' VỊ TRÍ CỦA DÒNG TRONG BINDINGSOURCE (theo thứ tự đang hiển thị, khi lưới đã sắp xếp hay có dòng đã xóa)
    ''' </summary>
    Public Function JS_fViewIndex(ByVal _bds As BindingSource, ByVal _Row As DataRow) As Integer
        For i As Integer = 0 To _bds.Count - 1
            If CType(_bds(i), DataRowView).Row Is _Row Then Return i
        Next
        Return -1
    End Function

#Region " Nối chuỗi "
    ''' <summary>
    ''' Nối chuỗi trong DB
    ''' </summary>
    ''' <param name="_SQL">Chuỗi truy vấn</param>
    ''' <param name="_Columns">Cột Chuỗi trả về</param>
    ''' <returns>Chuổi được nối bằng dấu phẩy</returns>
    Public Function JS_Data2String(ByVal _SQL As String, ByVal _Columns As String) As String
        ' Values are joined with ", ". Because the separator test is on _str being empty, blanks
        ' before the first non-empty value leave no separator. A, "", B gives "A, , B".
        Dim _dt As New DataTable : Dim _str As String = ""

        _dt = JS_fReturnDataTable(_SQL)
        For i As Integer = 0 To _dt.Rows.Count - 1
            'Kiểm tra có phải giá trị đầu tiên
            If _str = "" Then
                _str = Funs.JS_fIsNull(_dt.Rows(i)(_Columns), "")
            Else
                _str &= ", " & Funs.JS_fIsNull(_dt.Rows(i)(_Columns), "")
            End If
        Next

        Return _str
    End Function
#End Region

#Region " JS_fExistID "
    ''' <summary>
    ''' KIỂM TRA CÓ ĐỊNH DANH KHÔNG
    ''' </summary>
    ''' <param name="sID">Giá trị kiểm tra</param>
    ''' <param name="tbl">Tên bảng kiểm tra</param>
    ''' <param name="ColID">Tên cột kiểm tra</param>
    ''' <returns>True: Đã có trong DB, False: Chưa có trong DB</returns>
    Public Function JS_fExistID(ByVal sID As String, ByVal tbl As String, ByVal ColID As String) As Boolean
        Dim dt As New DataTable
        Dim st As String

        ' An empty table name returns False without querying.
        If tbl = "" Then Return False
        ' Table and column names are bracket-quoted with "]" doubled, and the value goes in as the
        ' @ID parameter. A Nothing sID is sent as "".
        st = "SELECT [" & Replace(ColID, "]", "]]") & "] FROM [" & Replace(tbl, "]", "]]") & "] WHERE ([" & Replace(ColID, "]", "]]") & "] = @ID)"
        dt = JS_fReturnDataTable(st, New String() {"@ID"}, New Object() {If(sID, "")}, False)
        If dt.Rows.Count > 0 Then Return True
        Return False
    End Function

    ''' <summary>
    ''' KIỂM TRA CÓ ĐỊNH DANH KHÔNG
    ''' </summary>
    ''' <param name="_SQL">Chuỗi truy vấn</param>
    ''' <returns>True: Đã có trong DB, False: Chưa có trong DB</returns>
    Public Function JS_fExist(ByVal _SQL As String) As Boolean
        Dim _dt As New DataTable

        If _SQL = "" Then Return False
        _dt = JS_fReturnDataTable(_SQL)
        If _dt.Rows.Count > 0 Then Return True
        Return False
    End Function

    ''' <summary>
    ''' KIỂM TRA CÓ ĐỊNH DANH KHÔNG
    ''' </summary>
    ''' <param name="_SQL">Chuỗi truy vấn</param>
    ''' <param name="_Name">Tên ParameterName</param>
    ''' <param name="_Value">Giá trị ParameterValue</param>
    ''' <returns>True: Đã có trong DB, False: Chưa có trong DB</returns>
    Public Function JS_fExist(ByVal _SQL As String, ByVal _Name As String(), ByVal _Value As Object(), Optional ByVal _IsSP As Boolean = False) As Boolean
        Dim _dt As New DataTable

        If _SQL = "" Then Return False
        _dt = JS_fReturnDataTable(_SQL, _Name, _Value, _IsSP)
        If _dt.Rows.Count > 0 Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Returns the number of rows fetched; an empty SQL string returns 0 without querying.
    ''' </summary>
    Public Function JS_fDataRowCount(ByVal _SQL As String, ByVal _Name As String(), ByVal _Value As Object(), Optional ByVal _IsSP As Boolean = False) As Integer
        Dim iRet As Integer = 0
        If _SQL = "" Then Return iRet
        Dim _dt As New DataTable : _dt = JS_fReturnDataTable(_SQL, _Name, _Value, _IsSP)
        Return _dt.Rows.Count
    End Function
#End Region

#Region " JS_fTempTableCreate "
    ''' <summary>
    ''' TẠO TEMPTABLE
    ''' </summary>
    ''' <param name="_TableName">Tên bảng thật</param>
    ''' <param name="_TempName">Tên bảng tạm</param>
    ''' <param name="_PrimaryID">Tên cột chính trong bản thật</param>
    ''' <returns>Boolean</returns>
    Public Function JS_fTempTableCreate(ByVal _TableName As String, ByVal _TempName As String, ByVal _PrimaryID As String)
        ' No As clause, so the result comes back as Object holding the Boolean flag. Errors are
        ' shown to the user and give False.
        Dim _flag As Boolean = False
        Dim _cn As New SqlConnection(Common.AP_Code.CNN)
        Dim _cm As New SqlCommand
        Dim _tran As SqlTransaction = Nothing

        Try
            _cn.Open() : _tran = _cn.BeginTransaction("A")
            With _cm
                ' CommandTimeout 0 means no time limit, so a long temp-table build is never cut
                ' off by ADO.NET.
                .Connection = _cn : .CommandTimeout = 0 : .Transaction = _tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "AP_spTempTableCreate"
                .Parameters.AddWithValue("@TableName", _TableName)
                .Parameters.AddWithValue("@TempName", _TempName)
                .Parameters.AddWithValue("@PrimaryID", _PrimaryID)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With

            _tran.Commit() : _flag = True
        Catch ex As Exception
            Try : _tran.Rollback() : Catch ex2 As Exception : End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _cn.Close() : _cn.Dispose() : _cm.Dispose()
        End Try

        Return _flag
    End Function

    ''' <summary>
    ''' TẠO TẠM
    ''' </summary>
    ''' <param name="_SQL">Chuỗi truy vấn</param>
    ''' <returns>Boolean</returns>
    Public Function JS_fTempTableCreate(ByVal _SQL As String)
        Dim _flag As Boolean = False
        Dim _cn As New SqlConnection(Common.AP_Code.CNN)
        Dim _cm As New SqlCommand
        Dim _tran As SqlTransaction = Nothing

        Try
            _cn.Open() : _tran = _cn.BeginTransaction("A")
            With _cm
                .Connection = _cn : .CommandTimeout = 0 : .Transaction = _tran
                .Parameters.Clear()
                .CommandType = CommandType.Text
                .CommandText = _SQL
                .ExecuteNonQuery()
            End With

            _tran.Commit() : _flag = True
        Catch ex As Exception
            ' _tran is still Nothing if Open failed, so Rollback is wrapped in its own Try and its
            ' error is dropped; the original message is the one shown.
            Try : _tran.Rollback() : Catch ex2 As Exception : End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _cn.Close() : _cn.Dispose() : _cm.Dispose()
        End Try

        Return _flag
    End Function

    ''' <summary>
    ''' XÓA TEMPTABLE
    ''' </summary>
    ''' <param name="_TempName">Tên Table Tạm cần xóa</param>
    ''' <returns>Boolean</returns>
    Public Function JS_fTempTableClear(Optional ByVal _TempName As String = "%")
        ' The default "%" is passed unchanged to AP_spTempTableDelete along with JS_OutputName.
        Dim _flag As Boolean = False
        Dim _cn As New SqlConnection(Common.AP_Code.CNN)
        Dim _cm As New SqlCommand
        Dim _tran As SqlTransaction = Nothing

        Try
            _cn.Open() : _tran = _cn.BeginTransaction("A")
            With _cm
                .Connection = _cn : .CommandTimeout = 0 : .Transaction = _tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "AP_spTempTableDelete"
                .Parameters.AddWithValue("@TempName", _TempName)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With

            _tran.Commit() : _flag = True
        Catch ex As Exception
            Try : _tran.Rollback() : Catch ex2 As Exception : End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _cn.Close() : _cn.Dispose() : _cm.Dispose()
        End Try

        Return _flag
    End Function
#End Region

#Region " JS_sExcelPivot "
    ''' <summary>
    ''' XUẤT EXCEL - PIVOTTABLE 12
    ''' </summary>
    ''' <param name="_SQL">Chuỗi truy vấn</param>
    ''' <param name="_ReportName">Tiêu đề báo cáo</param>
    ''' <param name="_TimeRange">Thời gian báo cáo</param>
    Public Sub JS_sExcelPivot(ByVal _SQL As String, Optional ByVal _ReportName As String = "", Optional ByVal _TimeRange As String = "", Optional ByVal _FileName As String = "", Optional ByVal _IsAutoSave As Boolean = False)
        ' Excel is late bound through CreateObject. Any error jumps to Err_Excel, which shows
        ' the message and then closes the Excel instance.
        On Error GoTo Err_Excel

        Dim _exc, _pas As String
        Dim Mrc = CreateObject("Excel.Application")

        ' The pivot cache opens its own ODBC connection, so it needs the plain password and the
        ' same address that JS_sConnectString chose through JS_IsLAN.
        _pas = Common.AP_Code.Decrypt(CNN.JS_SQLPass, Common.JS_OutputName)
        _exc = IIf(CNN.JS_IsLAN = False, CNN.JS_SQLServer, CNN.JS_SQLLAN)

        With Mrc 'With Object Excel
            .Workbooks.Add
            With .ActiveWorkbook.PivotCaches.Add(2)
                ' With no login, the ODBC string carries no UID or PWD, matching the
                ' integrated-security branch used for the SqlClient string.
                If CNN.JS_SQLLogin.Equals("") Then
                    .Connection = "ODBC;DRIVER=SQL Server;SERVER=" & _exc & ";Trusted_Connection=Yes;Persist Security Info=True;DATABASE=" & CNN.JS_SQLData
                Else
                    .Connection = "ODBC;DRIVER=SQL Server;SERVER=" & _exc & ";UID=" & CNN.JS_SQLLogin & ";PWD=" & _pas & ";DATABASE=" & CNN.JS_SQLData
                End If
                .CommandType = 2
                .CommandText = _SQL
                .CreatePivotTable(Mrc.Range("B6"), "CYVOTOR").RefreshOnFileOpen = False
                .SourceConnectionFile = ""
                ' A server name that starts with a digit keeps the password in the pivot cache
                ' only when its first three characters are "192". A name that starts with a letter
                ' always keeps it.
                If IsNumeric(Left(_exc, 1)) Then
                    If Left(_exc, 3).Equals("192") Then
                        .SavePassword = True
                    Else
                        .SavePassword = False
                    End If
                Else
                    .SavePassword = True
                End If
            End With
            .ActiveSheet.PivotTables("CYVOTOR").SmallGrid = False
            .ActiveSheet.PivotTables("CYVOTOR").Format(16)
            ' The sheet name keeps at most 25 characters of _FileName plus "...", 28 in all, which
            ' stays under Excel's 31-character limit. An empty _FileName gives "...".
            .ActiveSheet.Name = Left(_FileName, 25) & "..."
            .Range("B1").Select
            .ActiveCell.FormulaR1C1 = UCase(_ReportName)
            .Range("B1").Select
            With .selection.Font
                .Name = "Arial"
                .Size = 18
            End With
            .Range("B2").Select
            .ActiveCell.FormulaR1C1 = "(Time Range: " & _TimeRange & ")"
            .Range("B5").Select
            If _IsAutoSave = False Then

            Else
                ' Auto-save writes <application folder>\Excel Reports\<_FileName>.xls. An existing
                ' file is never overwritten, and an empty _FileName skips saving and only shows
                ' the workbook.
                Dim PathName As String = My.Application.Info.DirectoryPath ' Default path name of a file in Report project
                PathName += "\Excel Reports\" & _FileName & ".xls"
                If Funs.JS_fFileExists(PathName) = False Then
                    If _FileName = "" Then GoTo ShowFrm_Exc
                    .ActiveWorkbook.SaveAs(Filename:=PathName)
                End If
            End If
        End With
ShowFrm_Exc:
        ' Excel is left open and visible for the user; only this reference is released.
        Mrc.Visible = True
        Mrc = Nothing
        Exit Sub

Err_Excel:
        Funs.JS_fMsgBox(Err.Description, MsgBoxStyle.OkCancel, JS_Enum.JS_MsgImage.StopOrQuit, JS_Enum.JS_MsgButton.OKOnly)
        If Mrc IsNot Nothing Then Mrc.DisplayAlerts = False : Mrc.Quit() : Mrc = Nothing
    End Sub
#End Region

End Module
