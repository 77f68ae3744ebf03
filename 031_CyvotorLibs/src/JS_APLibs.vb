' Provides three helpers. JS_Regedit reads a per-user ClientID from the current user's registry
' and creates it on first use. JS_Session stores and clears one user's selection list, keyed by
' SessionID and CFID, through stored procedures. JS_SetAccount builds debit and credit account
' summaries for one journal document. Each database method opens its own connection from
' Common.AP_Code.CNN and closes it in Finally. Each Save method calls Del first, so a save
' replaces what was stored for the same SessionID and CFID.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports Microsoft.Win32
Public Class JS_Regedit
    Property ClientID As String
    ''' <summary>
    ''' Creates the ERP subkey under Software, then reopens it writable and stores a fresh value
    ''' from Funs.JS_NewID() as ClientID.
    ''' </summary>
    Private Sub CreateKey()
        Dim JS_myKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software", True)
        '-- Tạo mới 1 Key --'
        JS_myKey.CreateSubKey("Welvotro\\ERP").Close()
        JS_myKey.Close()
        '-- Thiết lập các tham số --'
        JS_myKey = Registry.CurrentUser.OpenSubKey("Software\\Welvotro\\ERP", True)
        JS_myKey.SetValue("ClientID", Funs.JS_NewID())
        JS_myKey.Close()
    End Sub
    ''' <summary>
    ''' When the key, any value or ClientID is missing, this creates the key and calls itself once
    ''' more, so ClientID is filled from the value just written.
    ''' </summary>
    Private Sub GetKey()
        Dim JS_myKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\\Welvotro\\ERP", True)
        Dim AutoLogin As Integer
        If JS_myKey Is Nothing OrElse JS_myKey.ValueCount <= 0 OrElse _
            JS_myKey.GetValue("ClientID") Is Nothing Then
            AutoLogin = 1
        Else
            AutoLogin = 0
        End If
        If AutoLogin = 1 Then
            CreateKey()
            GetKey()
        Else
            ClientID = JS_myKey.GetValue("ClientID").ToString
        End If
        ' In the recursive branch JS_myKey may still be Nothing, hence the check before closing.
        If JS_myKey IsNot Nothing Then JS_myKey.Close()
    End Sub
    ''' <summary>
    ''' Reading the key in the constructor means ClientID is set as soon as the object exists.
    ''' </summary>
    Public Sub New()
        '-- Init --'
        Subs.JS_SubNewInit()
        '-- Doc Regedit --'
        GetKey()
    End Sub
End Class
Public Class JS_Session
    Public Sub New()
        '-- Init --'
        Subs.JS_SubNewInit()
    End Sub
    Property SessionID As String = ""
    Property CFID As String = ""
    Property EntryID As String = ""
    Property SQLFillter As String = ""
    Private _ColumnID As String = ""
    ''' <summary>
    ''' Falls back to CFID while no column name has been set; for example, with _ColumnID "" and
    ''' CFID "X" the getter returns "X".
    ''' </summary>
    Property ColumnID As String
        Get
            Return IIf(_ColumnID.Equals(""), CFID, _ColumnID)
        End Get
        Set(value As String)
            _ColumnID = value
        End Set
    End Property
    Property CodeID As String
    Property iAllow As Byte = 0

    Property DataList As DataTable

    Public Function Save4() As Boolean
        If Common.JS_IsDesignMode Then Return True
        Del()
        Dim JS_bResult As Boolean = False
        ''''''''''
        '-- Khai bao bien --'
        ''''''''''
        Dim JS_Cnn As New SqlConnection(Common.AP_Code.CNN)
        Dim JS_Cmd As New SqlCommand
        Try
            JS_Cnn.Open()
            With JS_Cmd
                .Connection = JS_Cnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "AP_spSessionList_3Save"
                .Parameters.AddWithValue("@SessionID", SessionID)
                .Parameters.AddWithValue("@UserID", Common.JS_UserID)
                .Parameters.AddWithValue("@CFID", CFID)
                .Parameters.AddWithValue("@CodeID", EntryID)
                .ExecuteNonQuery()
            End With
            JS_bResult = True
        Catch JS_EX2 As Exception
            Try
            Catch JS_Ex As Exception
            End Try
            Subs.JS_sErrShow(JS_EX2.Message, "Thông báo lỗi ...")
        Finally
            JS_Cnn.Close()
            JS_Cnn.Dispose()
            JS_Cmd.Dispose()
        End Try
        Return JS_bResult
    End Function
    ''' <summary>
    ''' Saves every selected row of DataList, one procedure call per row. If DataList has no columns
    ''' it returns True after Del has already cleared the stored rows.
    ''' </summary>
    Public Function Save3() As Boolean
        If Common.JS_IsDesignMode Then Return True
        Del()
        Dim JS_bResult As Boolean = False
        If _DataList.Columns.Count <= 0 Then Return True
        ''''''''''
        '-- Khai bao bien --'
        ''''''''''
        Dim JS_CmdI As New SqlCommand
        Dim JS_Cnn As New SqlConnection(Common.AP_Code.CNN)
        Dim JS_Cmd As New SqlCommand
        Dim JS_dta As New SqlDataAdapter
        'Int
        Dim i As Integer
        'Chi
        Dim dtChange As DataTable
        ''''''''''
        '-- Gan dong moi & cu --'
        ''''''''''
        _DataList.AcceptChanges()
        For i = 0 To _DataList.Rows.Count - 1
            ' Selected rows become Added and the rest Modified. GetChanges(Added) later picks only
            ' the selected ones. With three rows selected True, False, True, two calls are made.
            If CType(_DataList.Rows(i)("Selected"), Boolean) Then
                _DataList.Rows(i).SetAdded()
            Else
                _DataList.Rows(i).SetModified()
            End If
            'Kiem tra xem dong hien tai da bi danh dau la xoa hay chua
            If _DataList.Rows(i).RowState = DataRowState.Deleted Then i += 0 Else _DataList.Rows(i).EndEdit()
        Next
        Try
            ''''''''''
            '-- Cap nhat INSERT --'
            ''''''''''
            If JS_Cnn.State <> ConnectionState.Open Then JS_Cnn.Open()
            JS_dta.InsertCommand = JS_CmdI
            With JS_dta.InsertCommand
                .Connection = JS_Cnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "AP_spSessionList_3Save"
                .Parameters.AddWithValue("@SessionID", SessionID)
                .Parameters.AddWithValue("@UserID", Common.JS_UserID)
                .Parameters.AddWithValue("@CFID", CFID)
                ' Bound as a source column, so @CodeID takes each row's value from the column
                ' named by ColumnID, which is CFID when none was set.
                .Parameters.Add("@CodeID", SqlDbType.VarChar, 50, ColumnID)
            End With
            ''''''''''
            '-- Nap va ket thuc --'
            ''''''''''
            JS_dta.UpdateCommand = JS_dta.InsertCommand
            dtChange = _DataList.GetChanges(DataRowState.Added)
            If Not dtChange Is Nothing Then JS_dta.Update(dtChange)
            JS_bResult = True
        Catch JS_EX1 As Exception
            Subs.JS_sErrShow(JS_EX1.Message, "Thông báo lỗi ...")
        Finally
            JS_Cnn.Close()
            JS_Cnn.Dispose()
        End Try
        Return JS_bResult
    End Function
    ''' <summary>
    ''' Saves a list in one call: the procedure receives CodeID, the filter text and the iAllow flag
    ''' instead of rows from DataList.
    ''' </summary>
    Public Function Save12() As Boolean
        If Common.JS_IsDesignMode Then Return True
        Del()
        Dim JS_bResult As Boolean = False
        ''''''''''
        '-- Khai bao bien --'
        ''''''''''
        Dim JS_CmdI As New SqlCommand
        Dim JS_Cnn As New SqlConnection(Common.AP_Code.CNN)
        Dim JS_Cmd As New SqlCommand
        Try
            If JS_Cnn.State <> ConnectionState.Open Then JS_Cnn.Open()
            With JS_Cmd
                .Connection = JS_Cnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "AP_spSessionList_2Save"
                .Parameters.AddWithValue("@SessionID", SessionID)
                .Parameters.AddWithValue("@UserID", Common.JS_UserID)
                .Parameters.AddWithValue("@CFID", CFID)
                .Parameters.AddWithValue("@CodeID", CodeID)
                .Parameters.AddWithValue("@SQLFillter", SQLFillter)
                .Parameters.AddWithValue("@iAllow", iAllow)
                .ExecuteNonQuery()
            End With
            JS_bResult = True
        Catch JS_Ex2 As Exception
            Subs.JS_sErrShow(JS_Ex2.Message, "Thông báo lỗi ...")
        Finally
            JS_Cnn.Close()
            JS_Cnn.Dispose()
        End Try
        Return JS_bResult
    End Function
    ''' <summary>
    ''' Removes the stored rows for this SessionID and CFID. Failures are shown to the user, not
    ''' returned, so callers go on as if it succeeded.
    ''' </summary>
    Public Sub Del()
        If Common.JS_IsDesignMode Then Exit Sub
        '-----------------------------------------------
        '-- Khai bao cac bien --'
        '-----------------------------------------------
        Dim JS_Cnn As New SqlConnection(Common.AP_Code.CNN)
        Dim JS_Cmd As New SqlCommand
        Dim JS_CmdD As New SqlCommand
        '-----------------------------------------------
        '-- Nap va ket thuc --'
        '-----------------------------------------------
        Try
            If JS_Cnn.State <> ConnectionState.Open Then JS_Cnn.Open()
            With JS_Cmd
                .Connection = JS_Cnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "AP_spSessionList_Del"
                .Parameters.AddWithValue("@SessionID", SessionID)
                .Parameters.AddWithValue("@CFID", CFID)
                .ExecuteNonQuery()
            End With
        Catch JS_Ex As Exception
            Subs.JS_sErrShow(JS_Ex.Message, "Thông báo lỗi ...")
        Finally
            JS_Cnn.Close()
            JS_Cnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Builds a comma-separated list of the key values of rows whose Selected value gives a nonzero
    ''' result from Funs.JS_fC01. Returns "" in design mode or when there is no table or no row.
    ''' </summary>
    Public Function ListSelected() As String
        If Common.JS_IsDesignMode Then Return ""
        '-- Khai bao cac bien --'
        Dim DefaultCol As Integer = 1
        Dim ListText As String = ""
        If _DataList Is Nothing Then Return ListText
        With _DataList
            If .Rows.Count <= 0 Then Return ListText
            ' The key column is 1 when Selected is the first column, otherwise 0. Selected at
            ' ordinal 2 reads column 0.
            If .Columns("Selected").Ordinal > 0 Then DefaultCol = 0
            For i As Integer = 0 To (.Rows.Count - 1)
                If Funs.JS_fC01(.Rows(i)("Selected")) = 0 Then
                Else
                    ' For key values A, B and C selected 1, 0, 1 the result is "A,C".
                    If ListText = "" Then ListText = .Rows(i)(DefaultCol) _
                    Else ListText = ListText & "," & .Rows(i)(DefaultCol)
                End If
            Next
        End With
        Return ListText
    End Function
End Class
Public Class JS_SetAccount
    Property DocumentID As String
    Property DebitText As String
    Property CreditText As String
    Property DebitLine As Byte
    Property CreditLine As Byte

    ''' <summary>
    ''' Loads the debit summary and then the credit summary right away, so all four text and line
    ''' properties are set after construction.
    ''' </summary>
    Public Sub New(_DocID As String)
        Subs.JS_SubNewInit()
        '-- DocX --'
        DocumentID = _DocID
        DataLoad(True)
        DataLoad(False)
    End Sub
    ''' <summary>
    ''' Sums debit or credit per account for the document's MRowID, skipping zero amounts and
    ''' ordering by AccountID. The result is written into the matching Text and Line properties.
    ''' </summary>
    Private Sub DataLoad(_IsDebit As Boolean)
        '-- Khai bao tham so --'
        Dim ArrPara() As SqlParameter
        Dim Sql As String
        Dim dtt As New DataTable
        Dim APSetup As New JS_APSetup
        Dim sTextT As String = ""
        Dim AmountT As String = ""
        '-- Check --'
        If _IsDebit Then
            Sql = "SELECT AccountID, SUM(Debit) AS Amt FROM GJ_tblJournalEntryDetail WHERE (MRowID=@MRowID) AND (Debit<>0) GROUP BY AccountID ORDER BY AccountID"
        Else
            Sql = "SELECT AccountID, SUM(Credit) AS Amt FROM GJ_tblJournalEntryDetail WHERE (MRowID=@MRowID) AND (Credit<>0) GROUP BY AccountID ORDER BY AccountID"
        End If
        ReDim ArrPara(0)
        ArrPara(0) = New SqlParameter
        With ArrPara(0)
            .ParameterName = "@MRowID"
            .Value = DocumentID
        End With
        dtt = Data.JS_fReturnDataTable(Sql, ArrPara, False)
        '-- Get text --'
        If dtt.Rows.Count > 0 Then
            For Each Ri As DataRow In dtt.Rows
                ' Amounts are formatted with APSetup.DecBase decimal places.
                AmountT = FormatNumber(Ri("Amt"), APSetup.DecBase)
                ' Lines are "AccountID: amount" joined by CR LF. If DecBase is 2, sums of 100 on
                ' 111 and 50 on 331 give "111: 100.00" then "331: 50.00".
                sTextT = IIf(sTextT = "", Ri("AccountID").ToString & ": " & AmountT, sTextT & Chr(13) & Chr(10) & Ri("AccountID").ToString & ": " & AmountT)
            Next
        End If
        If _IsDebit Then
            ' The row count is stored in a Byte, so more than 255 accounts raises an overflow
            ' error.
            DebitLine = dtt.Rows.Count
            DebitText = sTextT
        Else
            CreditLine = dtt.Rows.Count
            CreditText = sTextT
        End If
    End Sub
End Class
