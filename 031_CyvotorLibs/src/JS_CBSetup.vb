''' <summary>
''' Holds setup flags and a discount account ID, filling them from the first active CB_tblSetup row
''' on construction and writing them back through the CB_spSetup_Save stored procedure. The
''' constructor queries the database at once, so creating an instance needs a working connection.
''' When no active row exists, the initializers stay in place: IsCBLessZero True, the other flags
''' False, DiscAcctID empty. Save sends the current property values plus the global JS_UserID, so
''' callers change properties between construction and Save.
''' </summary>
Public Class JS_CBSetup
    Public Property IsCBLessZero As Boolean = True
    Public Property IsDebtAPLessZero As Boolean = False
    Public Property IsDebtARLessZero As Boolean = False
    Public Property IsAllowOverDP As Boolean = False
    Public Property IsAllowOverDR As Boolean = False
    Public Property IsDPAutoClose As Boolean = False
    Public Property IsDRAutoClose As Boolean = False
    Public Property IsShift As Boolean = False
    Public Property DiscAcctID As String = ""
    Public Sub New()
        Dim tblSetup As New DataTable, strSQL As String
        strSQL = "SELECT TOP(1) * FROM CB_tblSetup WHERE (IsActive=1)"
        tblSetup = JS_fReturnDataTable(strSQL, False)
        ' With zero rows the defaults above are kept, and TOP(1) means only one active row is ever
        ' read even if several exist.
        If tblSetup.Rows.Count > 0 Then
            '----------------------------------------
            IsCBLessZero = CBool(tblSetup.Rows(0).Item("IsCBLessZero"))
            IsDebtAPLessZero = CBool(tblSetup.Rows(0).Item("IsDebtAPLessZero"))
            IsDebtARLessZero = CBool(tblSetup.Rows(0).Item("IsDebtARLessZero"))
            IsAllowOverDP = CBool(tblSetup.Rows(0).Item("IsAllowOverDP"))
            IsAllowOverDR = CBool(tblSetup.Rows(0).Item("IsAllowOverDR"))
            IsDPAutoClose = CBool(tblSetup.Rows(0).Item("IsDPAutoClose"))
            IsDRAutoClose = CBool(tblSetup.Rows(0).Item("IsDRAutoClose"))
            IsShift = CBool(tblSetup.Rows(0).Item("IsShift"))
            ' Only DiscAcctID gets a null fallback through JS_fIsNull; the flag columns go
            ' straight through CBool with none.
            DiscAcctID = JS_fIsNull(tblSetup.Rows(0).Item("DiscAcctID"), "")
        End If
    End Sub
    Public Function Save() As Boolean
        Dim UpdateOK As Boolean = False
        Dim cmd As SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        cmd = New SqlClient.SqlCommand
        Dim tnx As SqlClient.SqlTransaction = Nothing
        Try
            'Open Connect
            '-------------------------------------------------------------------
            cnn.Open()

            ' The single stored-procedure call runs inside this transaction, so whatever the
            ' procedure writes is committed or rolled back as one unit.
            tnx = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                ' In SqlClient a CommandTimeout of 0 means the call waits without limit.
                .CommandTimeout = 0
                .Transaction = tnx
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CB_spSetup_Save"
                'Insert Parameters
                .Parameters.AddWithValue("@IsCBLessZero", IsCBLessZero)
                .Parameters.AddWithValue("@IsDebtAPLessZero", IsDebtAPLessZero)
                .Parameters.AddWithValue("@IsDebtARLessZero", IsDebtARLessZero)
                .Parameters.AddWithValue("@IsAllowOverDP", IsAllowOverDP)
                .Parameters.AddWithValue("@IsAllowOverDR", IsAllowOverDR)
                .Parameters.AddWithValue("@IsDPAutoClose", IsDPAutoClose)
                .Parameters.AddWithValue("@IsDRAutoClose", IsDRAutoClose)
                .Parameters.AddWithValue("@IsShift", IsShift)
                .Parameters.AddWithValue("@DiscAcctID", DiscAcctID)
                '-------------------------------------------------------------------
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                '-------------------------------------------------------------------
                .ExecuteNonQuery()
            End With

            tnx.Commit()
            UpdateOK = True

        Catch ex As Exception
            ' tnx is still Nothing if cnn.Open fails, so Rollback has its own Try to keep that
            ' first exception as the one reported.
            Try
                tnx.Rollback()
            Catch
            End Try
            ' The error is shown to the user instead of rethrown, and UpdateOK stays False, so the
            ' caller sees False.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' This runs on success and failure alike, closing the connection opened for this one
            ' call.
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        '-------------------------------------------------------------------
        Return UpdateOK
    End Function
End Class
