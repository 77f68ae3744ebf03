''' <summary>
''' Reads, lists, saves and deletes connection profiles kept in a local SQL Server Compact table
''' CNN, and loads values from the first row of its History table into globals. DataGet copies one
''' profile into the properties, preferring a row flagged IsActive. Save writes the properties back
''' as either an insert or an update keyed on RowID, always marking that row active. SetActive
''' clears the flag on all rows, so calling it before Save leaves the saved row as the one active
''' row. Each write opens its own connection on AP_Code.CE inside a transaction, shows any error and
''' returns False rather than throwing.
''' </summary>
Public Class JS_CECN
    Private _RowID As String, _WelvotroIP As String, _SQLServer As String, _SQLData As String, _SQLUser As String, _SQLPass As String, _SQLLAN As String
    Public Sub New()
        Funs.ZZZ()
    End Sub
#Region "Properties"
    Public Property RowID() As String
        Get
            Return _RowID
        End Get
        Set(ByVal Value As String)
            _RowID = Value
        End Set
    End Property
    Public Property WelvotroIP() As String
        Get
            Return _WelvotroIP
        End Get
        Set(ByVal Value As String)
            _WelvotroIP = Value
        End Set
    End Property
    Public Property SQLServer() As String
        Get
            Return _SQLServer
        End Get
        Set(ByVal Value As String)
            _SQLServer = Value
        End Set
    End Property
    Public Property SQLData() As String
        Get
            Return _SQLData
        End Get
        Set(ByVal Value As String)
            _SQLData = Value
        End Set
    End Property
    Public Property SQLUser() As String
        Get
            Return _SQLUser
        End Get
        Set(ByVal Value As String)
            _SQLUser = Value
        End Set
    End Property
    Public Property SQLPass() As String
        Get
            ' Reading returns AP_Code.Encrypt applied to the stored field with JS_OutputName,
            ' while the setter stores its input unchanged, so the getter and the field hold
            ' different forms of the password.
            Return AP_Code.Encrypt(_SQLPass, JS_OutputName)
        End Get
        Set(ByVal Value As String)
            _SQLPass = Value
        End Set
    End Property
    Public Property SQLLAN() As String
        Get
            Return _SQLLAN
        End Get
        Set(ByVal Value As String)
            _SQLLAN = Value
        End Set
    End Property

#End Region
#Region "Functions"
    ''' <summary>
    ''' Returns True and fills the properties from one CNN row, or returns False and leaves them
    ''' untouched when the table is empty.
    ''' </summary>
    Public Function DataGet() As Boolean
        Dim Result As Boolean = True
        '----------------------------------------------------------
        Dim tblCNN As New DataTable, strSQL As String
        strSQL = "SELECT TOP(1) * FROM CNN WHERE (IsActive=1)"
        tblCNN = SQLCE.JS_sCEDataTable(strSQL)
        ' With no row flagged active, any row is taken as a fallback, so a non-empty table always
        ' yields a profile.
        If tblCNN.Rows.Count <= 0 Then
            strSQL = "SELECT TOP(1) * FROM CNN"
            tblCNN = SQLCE.JS_sCEDataTable(strSQL)
        End If

        If tblCNN.Rows.Count > 0 Then
            ' RowID and SQLData are assigned without the JS_fIsNull fallback used for the other
            ' columns.
            RowID = tblCNN.Rows(0).Item("RowID")
            WelvotroIP = JS_fIsNull(tblCNN.Rows(0).Item("WelvoTroIP"), "")
            SQLLAN = JS_fIsNull(tblCNN.Rows(0).Item("SQLLAN"), "")
            SQLServer = JS_fIsNull(tblCNN.Rows(0).Item("SQLServer"), "")
            SQLData = tblCNN.Rows(0).Item("SQLData")
            SQLUser = JS_fIsNull(tblCNN.Rows(0).Item("SQLUser"), "")
            ' The column goes into _SQLPass through the setter as is; Encrypt is applied only when
            ' SQLPass is read.
            SQLPass = JS_fIsNull(tblCNN.Rows(0).Item("SQLPass"), "")
        Else
            Result = False
        End If

        Return Result
    End Function
    Public Function DataLoad() As DataTable
        Dim tblCNN As New DataTable, strSQL As String
        ' Active rows sort first, then by server and database name, for display of all profiles.
        strSQL = "SELECT * FROM CNN ORDER BY IsActive DESC, SQLServer ASC, SQLData ASC"
        tblCNN = SQLCE.JS_sCEDataTable(strSQL)
        Return tblCNN
    End Function
    ''' <summary>
    ''' _Status 2 inserts a new row with the current RowID; any other value updates the row whose
    ''' RowID matches.
    ''' </summary>
    Public Function Save(ByVal _Status As Byte) As Boolean
        Dim UpdateOK As Boolean = False
        Dim cmd As SqlServerCe.SqlCeCommand
        Dim cnn As New SqlServerCe.SqlCeConnection(AP_Code.CE)
        cmd = New SqlServerCe.SqlCeCommand
        Dim tnx As SqlServerCe.SqlCeTransaction = Nothing
        Try
            If cnn.State <> ConnectionState.Open Then cnn.Open()
            tnx = cnn.BeginTransaction
            With cmd
                If _Status = 2 Then
                    .CommandText = "INSERT INTO CNN(RowID, WelvoTroIP, SQLLAN, SQLServer, SQLData, SQLUser, SQLPass, IsActive) VALUES(@RowID, @WelvoTroIP, @SQLLAN, @SQLServer, @SQLData, @SQLUser, @SQLPass, @IsActive)"
                Else
                    .CommandText = "UPDATE CNN SET WelvoTroIP=@WelvoTroIP, SQLLAN=@SQLLAN, SQLServer=@SQLServer, SQLData=@SQLData, SQLUser=@SQLUser, SQLPass=@SQLPass, IsActive=@IsActive WHERE (RowID=@RowID)"
                End If
                .Connection = cnn
                .Transaction = tnx
                .CommandType = CommandType.Text
                .Parameters.AddWithValue("@RowID", RowID)
                ' The WelvoTroIP column is given a fixed literal, independent of the WelvotroIP
                ' property.
                .Parameters.AddWithValue("@WelvoTroIP", "Welvotro")
                .Parameters.AddWithValue("@SQLLAN", SQLLAN)
                .Parameters.AddWithValue("@SQLServer", SQLServer)
                .Parameters.AddWithValue("@SQLData", SQLData)
                .Parameters.AddWithValue("@SQLUser", SQLUser)
                ' The raw field is written, not the SQLPass getter, so the stored value is the one
                ' DataGet or the setter put there, without the Encrypt step.
                .Parameters.AddWithValue("@SQLPass", _SQLPass)
                ' Every saved row is flagged active; pairing this with SetActive first is what
                ' leaves exactly one active row.
                .Parameters.AddWithValue("@IsActive", 1)
                ' The affected-row count is ignored, so an update whose RowID matches nothing
                ' still commits and returns True.
                .ExecuteNonQuery()
            End With
            tnx.Commit()
            UpdateOK = True
        Catch ex As Exception
            ' The message is shown before Rollback runs; the nested Try covers tnx being Nothing
            ' when Open failed.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Try
                tnx.Rollback()
            Catch
            End Try

        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
            ' tnx is disposed only when BeginTransaction was reached.
            If tnx IsNot Nothing Then tnx.Dispose()
        End Try
        Return UpdateOK
    End Function
    ''' <summary>
    ''' Sets IsActive to 0 on every CNN row, with no WHERE clause, despite the name; it activates
    ''' nothing.
    ''' </summary>
    Public Function SetActive() As Boolean
        Dim UpdateOK As Boolean = False
        Dim cmd As SqlServerCe.SqlCeCommand
        Dim cnn As New SqlServerCe.SqlCeConnection(AP_Code.CE)
        cmd = New SqlServerCe.SqlCeCommand
        Dim tnx As SqlServerCe.SqlCeTransaction = Nothing
        Try
            If cnn.State <> ConnectionState.Open Then cnn.Open()
            tnx = cnn.BeginTransaction
            With cmd
                .CommandText = "UPDATE CNN SET IsActive=@IsActive"
                .Connection = cnn
                .Transaction = tnx
                .CommandType = CommandType.Text
                .Parameters.AddWithValue("@IsActive", 0)
                .ExecuteNonQuery()
            End With
            tnx.Commit()
            UpdateOK = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Try
                tnx.Rollback()
            Catch

            End Try
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
            If tnx IsNot Nothing Then tnx.Dispose()
        End Try
        Return UpdateOK
    End Function
    ''' <summary>
    ''' Deletes by the given _RowID rather than the RowID property, and returns True even when no
    ''' row matched.
    ''' </summary>
    Public Function Del(ByVal _RowID As String) As Boolean
        Dim UpdateOK As Boolean = False
        Dim cmd As SqlServerCe.SqlCeCommand
        Dim cnn As New SqlServerCe.SqlCeConnection(AP_Code.CE)
        cmd = New SqlServerCe.SqlCeCommand
        Dim tnx As SqlServerCe.SqlCeTransaction = Nothing
        Try
            If cnn.State <> ConnectionState.Open Then cnn.Open()
            tnx = cnn.BeginTransaction
            With cmd
                .CommandText = "DELETE FROM CNN WHERE (RowID=@RowID)"
                .Connection = cnn
                .Transaction = tnx
                .CommandType = CommandType.Text
                .Parameters.AddWithValue("@RowID", _RowID)
                .ExecuteNonQuery()
            End With
            tnx.Commit()
            UpdateOK = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Try
                tnx.Rollback()
            Catch

            End Try
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
            If tnx IsNot Nothing Then tnx.Dispose()
        End Try
        Return UpdateOK
    End Function
    ''' <summary>
    ''' Copies the first History row into the globals JS_UserID, JS_BranchID, JS_Lang, JS_ModuleID
    ''' and AP_Application, returning False and leaving them unchanged when the table is empty.
    ''' </summary>
    Public Function History() As Boolean
        Dim Result As Boolean = True
        Dim tblHistory As New DataTable
        Dim strSQL As String
        strSQL = "SELECT TOP(1)* FROM History"
        tblHistory = SQLCE.JS_sCEDataTable(strSQL)
        If tblHistory.Rows.Count > 0 Then
            JS_UserID = JS_fIsNull(tblHistory.Rows(0).Item("UserID"), "")
            JS_BranchID = JS_fIsNull(tblHistory.Rows(0).Item("BranchID"), "")
            JS_Lang = JS_fIsNull(tblHistory.Rows(0).Item("LangID"), "")
            JS_ModuleID = JS_fIsNull(tblHistory.Rows(0).Item("ModuleID"), "")
            ' Unlike the string columns above, iApp is assigned without a null fallback.
            AP_Application = tblHistory.Rows(0).Item("iApp")
        Else
            Result = False
        End If
        Return Result
    End Function
#End Region
End Class
