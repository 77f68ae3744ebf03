' Reformats an Excel workbook through COM, lists the tables in Excel or Access files, and copies
' one sheet or table from such a file into a new SQL Server table. An import clears the temp
' table, adds a prefix to its name, and reads the source through OLE DB into a DataTable. It then
' builds a CREATE TABLE statement from that DataTable's columns, runs it, and inserts the rows
' through a SqlDataAdapter. ExcelConnection and AccessConnection choose the ACE or Jet provider
' from Funs.JS_fOfficeVersion and return an open connection that the caller closes. Errors are
' shown through Subs.JS_sErrShow and returned as False or Nothing.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Module IELib

#Region "Export Excel"

    ''' <summary>
    ''' Uses late-bound Excel automation. It opens the file, selects every cell of the first sheet
    ''' and resets the font to plain Arial 10. The returned Application stays running with the
    ''' workbook open, so the caller must close or quit it.
    ''' </summary>
    Public Function JS_fOpenExcel(ByRef _FileName As String) As Object
        Dim oAppExcel As Object = CreateObject("Excel.Application")
        With oAppExcel
            .Workbooks.Open(_FileName)
            .Sheets(1).Select()
            .Cells.Select()
            With .Selection.Font
                .Name = "Arial"
                .Size = 10
                .Strikethrough = False
                .Superscript = False
                .Subscript = False
                .OutlineFont = False
                .Shadow = False
                .Underline = -4142 'xlUnderlineStyleNone
            End With
        End With
        Return oAppExcel
    End Function
#End Region 'Export Excel

#Region "Data Import From Excel"
    ''' <summary>
    ''' Doubles each closing bracket so the name can sit inside [ ] as one identifier, e.g.
    ''' "Sheet]1$" becomes "Sheet]]1$", which is written as [Sheet]]1$].
    ''' </summary>
    Private Function JS_fQuoteName(ByVal sName As String) As String
        Return Replace(sName, "]", "]]")
    End Function

    Private Function ExcelConnection(ByVal sExcelFile As String) As OleDbConnection
        Dim CN As OleDbConnection
        Dim strCN As String

        ' Versions 12 and above use the ACE provider with the Excel 12.0 property. Anything lower
        ' falls back to Jet 4.0 with Excel 8.0.
        If Funs.JS_fOfficeVersion() >= 12 Then
            strCN = "Provider=Microsoft.ACE.OLEDB.12.0; Data Source=" & sExcelFile & ";Extended Properties=Excel 12.0;"
        Else
            strCN = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sExcelFile & ";Extended Properties=Excel 8.0;"
        End If

        CN = New OleDbConnection(strCN)
        ' A newly built connection is closed, so Open always runs here and the caller receives an
        ' open connection.
        If CN.State <> ConnectionState.Open Then
            CN.Open()
        End If

        Return CN
    End Function
    Private Function AccessConnection(ByVal sAccessFile As String) As OleDbConnection
        Dim CN As OleDbConnection
        Dim strCN As String

        If Funs.JS_fOfficeVersion() >= 12 Then
            strCN = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & sAccessFile
        Else
            strCN = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sAccessFile
        End If

        CN = New OleDbConnection(strCN)
        If CN.State <> ConnectionState.Open Then
            CN.Open()
        End If

        Return CN
    End Function

    Public Function JS_sDataImportFromExcel(ByVal sExcelFile As String, ByVal _SheetName As String, ByVal _TableName As String) As Boolean
        ' The table is cleared under its bare name, before the prefix is added. With JS_OutputName
        ' "ABC" and table "Item", the created table is "zABC_Item".
        Data.JS_fTempTableClear(_TableName)
        _TableName = "z" & Common.JS_OutputName & "_" & _TableName

        Dim oCmd As OleDbCommand = Nothing, sCN As SqlConnection = Nothing
        Try
            Dim oDT As DataTable, oDC As DataColumn
            Dim oDA As OleDbDataAdapter

            Dim sDA As SqlDataAdapter, sDT As DataTable
            Dim sCB As SqlCommandBuilder

            Dim sCrSQL As String = ""
            Dim sDR As DataRow

            oCmd = New OleDbCommand
            oDT = New DataTable

            ' The Excel provider addresses a worksheet as "Name$", so "Sheet1" and "Sheet1$" both
            ' end up as "Sheet1$".
            If Right(_SheetName, 1) <> "$" Then
                _SheetName &= "$"
            End If

            With oCmd
                .Connection = ExcelConnection(sExcelFile)
                ' A timeout of 0 lets large sheets load without a time limit.
                .CommandTimeout = 0
                .CommandType = CommandType.Text
                .CommandText = "SELECT * FROM [" & JS_fQuoteName(_SheetName) & "]"
            End With

            oDA = New OleDbDataAdapter(oCmd)
            oDA.Fill(oDT)

            For Each oDC In oDT.Columns
                ' These column names always become DECIMAL(28,4), whatever type the driver
                ' reported. Other columns are mapped by the .NET type name, and any name not
                ' listed falls to NVARCHAR(4000).
                Select Case oDC.ColumnName
                    Case "ItemSize", "Factor", "InvQty", "VolQty", "InvUnit", "VolUnit", _
                        "InvCost", "VolCost", "AmtCost", "CostAmt", "OrglAmtBefDisc", "BaseAmtBefDisc", "DiscPercent", _
                        "OrglAmtDisc", "BaseAmtDisc", "OrglAmtVAT", "BaseAmtVAT", "iRow", "Debit", "Credit"
                        sCrSQL &= ", [" & JS_fQuoteName(oDC.ColumnName) & "] [DECIMAL](28,4)  NULL DEFAULT (0)"
                    Case Else
                        Select Case oDC.DataType.Name.ToUpper
                            Case "GUID"
                                sCrSQL &= ", [" & JS_fQuoteName(oDC.ColumnName) & "] [uniqueidentifier]  NULL DEFAULT (newid())"
                            Case "STRING"
                                sCrSQL &= ", [" & JS_fQuoteName(oDC.ColumnName) & "] [NVARCHAR](" & 4000 & ")"
                            Case "DATETIME"
                                sCrSQL &= ", [" & JS_fQuoteName(oDC.ColumnName) & "] [datetime]  NULL DEFAULT (getdate())"
                            Case "BOOLEAN"
                                sCrSQL &= ", [" & JS_fQuoteName(oDC.ColumnName) & "] [bit]  NULL DEFAULT (0)"
                            Case "DOUBLE", "DECIMAL", "INTEGER", "BYTE"
                                sCrSQL &= ", [" & JS_fQuoteName(oDC.ColumnName) & "] [DECIMAL](28,4)  NULL DEFAULT (0)"
                            Case Else
                                sCrSQL &= ", [" & JS_fQuoteName(oDC.ColumnName) & "] [NVARCHAR](" & 4000 & ")"
                        End Select
                End Select
            Next

            ' Each fragment starts with ", ", so only the first comma is removed. A sheet with no
            ' columns leaves the column list empty, and the statement fails.
            If Left(sCrSQL, 1) = "," Then
                sCrSQL = Microsoft.VisualBasic.Right(sCrSQL, Len(sCrSQL) - 1)
            End If
            sCrSQL = "CREATE TABLE [" & JS_fQuoteName(_TableName) & "]( " & sCrSQL & " ) ON [PRIMARY]"

            ' The table is created before any rows are copied, and nothing here drops it, so a
            ' later failure leaves an empty table behind.
            Data.JS_fExecuteNonQueryNoTrans(sCrSQL)

            sCrSQL = "SELECT * FROM [" & JS_fQuoteName(_TableName) & "]"
            sCN = New SqlConnection(Common.AP_Code.CNN())
            sDT = New DataTable
            If sCN.State <> ConnectionState.Open Then
                sCN.Open()
            End If
            ' SELECT * on the new table returns no rows but gives sDT its schema. The adapter's
            ' select is also what SqlCommandBuilder derives the INSERT from.
            sDA = New SqlDataAdapter(sCrSQL, sCN)
            sDA.Fill(sDT)
            ' The builder attaches itself to sDA, which gives Update an InsertCommand even though
            ' sCB is never read again.
            sCB = New SqlCommandBuilder(sDA)

            For i As Integer = 0 To oDT.Rows.Count - 1
                sDR = sDT.NewRow
                For j As Integer = 0 To oDT.Columns.Count - 1
                    ' Values are copied by position. This works because both tables' columns come
                    ' from the same oDT.Columns loop, in the same order.
                    sDR(j) = oDT.Rows(i).Item(j)
                Next
                sDT.Rows.Add(sDR)
            Next

            Try
                ' Each row added above is sent as one INSERT. A type or conversion error stops the
                ' copy and returns False.
                sDA.Update(sDT)
            Catch ex As Exception
                Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
                Return False
            End Try
            Return True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return False
        Finally
            ' The OLE DB connection is reachable only through oCmd, so it is closed here. This
            ' runs on success and on every failure path.
            If oCmd IsNot Nothing AndAlso oCmd.Connection IsNot Nothing Then oCmd.Connection.Close()
            If sCN IsNot Nothing Then sCN.Close() : sCN.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Follows the same flow as the Excel import with these differences: the table name is used
    ''' without a "$", there is no fixed list of decimal columns, strings are NVARCHAR(250) and
    ''' numbers are DECIMAL(28,10).
    ''' </summary>
    Public Function JS_sDataImportFromAccess(ByVal sAccessFile As String, ByVal _SheetName As String, ByVal _TableName As String) As Boolean
        Data.JS_fTempTableClear(_TableName)
        _TableName = "z" & Common.JS_OutputName & "_" & _TableName

        Dim oCmd As OleDbCommand = Nothing, sCN As SqlConnection = Nothing
        Try
            Dim oDT As DataTable, oDC As DataColumn
            Dim oDA As OleDbDataAdapter

            Dim sDA As SqlDataAdapter, sDT As DataTable
            Dim sCB As SqlCommandBuilder

            Dim sCrSQL As String = ""
            Dim sDR As DataRow

            oCmd = New OleDbCommand
            oDT = New DataTable

            With oCmd
                .Connection = AccessConnection(sAccessFile)
                .CommandTimeout = 0
                .CommandType = CommandType.Text
                .CommandText = "SELECT * FROM [" & JS_fQuoteName(_SheetName) & "]"
            End With

            oDA = New OleDbDataAdapter(oCmd)
            oDA.Fill(oDT)

            For Each oDC In oDT.Columns
                Select Case oDC.DataType.Name.ToUpper
                    Case "GUID"
                        sCrSQL &= ", [" & JS_fQuoteName(oDC.ColumnName) & "] [uniqueidentifier]  NULL DEFAULT (newid())"
                    Case "STRING"
                        sCrSQL &= ", [" & JS_fQuoteName(oDC.ColumnName) & "] [NVARCHAR](" & 250 & ")"
                    Case "DATETIME"
                        sCrSQL &= ", [" & JS_fQuoteName(oDC.ColumnName) & "] [datetime]  NULL DEFAULT (getdate())"
                    Case "BOOLEAN"
                        sCrSQL &= ", [" & JS_fQuoteName(oDC.ColumnName) & "] [bit]  NULL DEFAULT (0)"
                    Case "DOUBLE", "DECIMAL", "INTEGER", "BYTE"
                        sCrSQL &= ", [" & JS_fQuoteName(oDC.ColumnName) & "] [DECIMAL](28,10)  NULL DEFAULT (0)"
                    Case Else
                        sCrSQL &= ", [" & JS_fQuoteName(oDC.ColumnName) & "] [NVARCHAR](" & 250 & ")"
                End Select
            Next

            If Left(sCrSQL, 1) = "," Then
                sCrSQL = Microsoft.VisualBasic.Right(sCrSQL, Len(sCrSQL) - 1)
            End If
            sCrSQL = "CREATE TABLE [" & JS_fQuoteName(_TableName) & "]( " & sCrSQL & " ) ON [PRIMARY]"

            Data.JS_fExecuteNonQueryNoTrans(sCrSQL)

            sCrSQL = "SELECT * FROM [" & JS_fQuoteName(_TableName) & "]"
            sCN = New SqlConnection(Common.AP_Code.CNN())
            sDT = New DataTable
            If sCN.State <> ConnectionState.Open Then
                sCN.Open()
            End If
            sDA = New SqlDataAdapter(sCrSQL, sCN)
            sDA.Fill(sDT)
            sCB = New SqlCommandBuilder(sDA)

            For i As Integer = 0 To oDT.Rows.Count - 1
                sDR = sDT.NewRow
                For j As Integer = 0 To oDT.Columns.Count - 1
                    sDR(j) = oDT.Rows(i).Item(j)
                Next
                sDT.Rows.Add(sDR)
            Next

            Try
                sDA.Update(sDT)
            Catch ex As Exception
                Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
                Return False
            End Try
            Return True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return False
        Finally
            If oCmd IsNot Nothing AndAlso oCmd.Connection IsNot Nothing Then oCmd.Connection.Close()
            If sCN IsNot Nothing Then sCN.Close() : sCN.Dispose()
        End Try
    End Function
#End Region 'Data Import From Excel

#Region "System Get"
    ''' <summary>
    ''' The fourth restriction limits the schema rows to TABLE_TYPE "TABLE". A "Selected" column
    ''' that defaults to 0 and rejects nulls is added for the caller to mark choices. Returns
    ''' Nothing on error, so callers must check the result.
    ''' </summary>
    Public Function JS_fExcelSheets(ByVal sExcelFile As String) As DataTable
        Try
            Dim CN As OleDbConnection

            CN = ExcelConnection(sExcelFile)

            Dim JS_dTable As DataTable = CN.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
            ' The schema table is disconnected, so the connection can close before the column is
            ' added.
            CN.Close()
            Dim dColumn As DataColumn = New DataColumn
            With dColumn
                .AllowDBNull = False
                .ColumnName = "Selected"
                .DefaultValue = 0
            End With
            JS_dTable.Columns.Add(dColumn)

            Return JS_dTable
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Does the same as JS_fExcelSheets but for an Access file, so the TABLE_NAME values can be
    ''' passed straight to JS_sDataImportFromAccess.
    ''' </summary>
    Public Function JS_fAccessTables(ByVal sAccesFile As String) As DataTable
        Try
            Dim CN As OleDbConnection

            CN = AccessConnection(sAccesFile)

            Dim JS_dTable As DataTable = CN.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
            CN.Close()
            Dim dColumn As DataColumn = New DataColumn
            With dColumn
                .AllowDBNull = False
                .ColumnName = "Selected"
                .DefaultValue = 0
            End With
            JS_dTable.Columns.Add(dColumn)

            Return JS_dTable
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return Nothing
        End Try
    End Function
#End Region 'System Get

End Module
