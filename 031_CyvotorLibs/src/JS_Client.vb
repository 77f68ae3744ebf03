' Identifies this installation to a central licensing server and keeps its registration in step
' with a local SQL CE store. The constructor builds a hardware site key from the processor ID and
' the C: drive serial. ClientLoad then reads or creates the company ID in the main database and
' the client ID in the local Client table, builds the central connection string, loads the
' customer licence record and reads this session's network identity. IsAllow, Save, Del, Locked
' and Client_Load all connect with that string, and IsUser checks against the licence record.
' InfoFixed creates or alters the local tables and columns that Client_Get, WelvotroSVR and IsWeb
' read.
Imports Cyvotor.Libs.Funs
Imports System.Data.SqlClient
Imports System.Management
Imports Cyvotor.Class
Imports Cyvotor.Libs.Common

Public Class JS_Client
    ''' <summary>
    ''' Central server connection string. It stays empty until WelvotroSVR succeeds, so every method
    ''' that opens it depends on ClientLoad getting at least that far.
    ''' </summary>
    Private Property CNN As String
    ''' <summary>
    ''' Read from the first AP_tblVersion row of the main database by CompanyID_Get, or newly
    ''' generated there by Register.
    ''' </summary>
    Private Property CompanyID As String
    ''' <summary>
    ''' Taken from the matching local Client row, whose key comes from the registry value returned
    ''' by Client_Reg.
    ''' </summary>
    Private Property ClientID As String
    ''' <summary>
    ''' Hardware-derived key from CPUID, computed once per instance in the constructor and sent to
    ''' the server by Save.
    ''' </summary>
    Private Property SiteKeyID As String
    ''' <summary>
    ''' Filled only by Client_Info, the last step of ClientLoad, together with Net_AddressID and
    ''' ClientName; they stay unset if an earlier step returns False.
    ''' </summary>
    Private Property Net_AddressIP As String
    Private Property Net_AddressID As String
    Private Property ClientName As String
    ''' <summary>
    ''' Set by Customer_Get: True when TestSVR reaches the central server, False otherwise.
    ''' </summary>
    Public Property IsWelvotroON As Boolean
    Public Property Customer As JS_Customer
    Public Sub New()
        ' Runs a WMI query and a drive lookup on each construction; CPUID never throws, so
        ' construction never fails here.
        Me.SiteKeyID = CPUID()
    End Sub
    ''' <summary>
    ''' Returns a drive serial padded toward 10 characters. The default "C" means CPUID always reads
    ''' drive C, while an empty letter uses the drive holding the application folder.
    ''' </summary>
    Private Function PartionID(Optional ByVal DriveLetter As String = "C") As String
        Dim ID As String = ""
        Try
            Dim mID As String
            Dim FileSystemObject = CreateObject("Scripting.FileSystemObject")
            Dim JS_Drive
            If Not DriveLetter.Equals("") Then
                JS_Drive = FileSystemObject.GetDrive(DriveLetter)
            Else
                JS_Drive = FileSystemObject.GetDrive(FileSystemObject.GetDriveName(My.Application.Info.DirectoryPath))
            End If
            If JS_Drive.IsReady Then
                ' A drive that is not ready, a non-numeric serial or any exception all yield the
                ' same fixed 10-digit fallback.
                If IsNumeric(JS_Drive.SerialNumber) = True Then
                    mID = JS_fABS(JS_Drive.SerialNumber)
                Else
                    mID = "0123456789"
                End If
            Else
                mID = "0123456789"
            End If
            JS_Drive = Nothing
            FileSystemObject = Nothing

            ' Pads with the serial's own leading digits. For example, "12345678" (8 chars) takes
            ' Left$ of 2 and becomes "1234567812". Serials shorter than 5 characters stay short,
            ' e.g. "123" becomes "123123".
            If Len(mID) < 10 Then
                ID = mID & Left$(mID, 10 - Len(mID))
            Else
                ID = mID
            End If
            Return ID
        Catch ex As Exception
            ID = "0123456789"
            Return ID
        End Try
    End Function
    ''' <summary>
    ''' Returns the decimal form of the first non-blank ProcessorID followed by the 10-character
    ''' drive ID. If no processor ID is found, the drive ID alone is returned.
    ''' </summary>
    Private Function CPUID() As String
        Dim ID As String = ""
        Dim PID As String = ""
        Try
            PID = PartionID()
            Dim mBIOS As ManagementObject = Nothing
            Dim mSearch As ManagementObjectSearcher = New ManagementObjectSearcher("Select ProcessorID From Win32_Processor")
            Dim mObject As ManagementObjectCollection = mSearch.Get
            For Each mBIOS In mObject
                ID = mBIOS("ProcessorID")
                ' Stops at the first processor reporting a non-blank ID, so multi-socket machines
                ' use whichever WMI lists first.
                If Not Trim(ID).Equals("") Then Exit For
            Next
            mSearch.Dispose()
            mSearch = Nothing
            ' With an empty WMI result, mBIOS is still Nothing here and this call throws, which
            ' the Catch turns into the drive ID alone.
            mBIOS.Dispose()
            mBIOS = Nothing
            If ID.Equals("") Then
                ID = PID
            Else
                ' Parses the hex ProcessorID as an unsigned 64-bit number; assigning it to the
                ' String stores its decimal digits. A non-hex value throws and falls back to PID.
                ID = Convert.ToUInt64(ID, 16)
                If ID.ToString.Length < 10 Then ID = ID.ToString + ID.Substring(0, 10 - ID.Length)
                ID = ID + PID
            End If
            Return ID
        Catch ex As Exception
            ID = PID
            Return ID
        End Try
    End Function
    ''' <summary>
    ''' Reads the company ID from the main database. When it is blank, Register writes one and the
    ''' GoTo re-reads it, so success means the stored value is non-blank. An empty AP_tblVersion
    ''' table makes Rows(0) throw out of this method.
    ''' </summary>
    Private Function CompanyID_Get() As Boolean
        Dim SQL As String
Loop01:
        SQL = "SELECT TOP(1) CompanyID FROM AP_tblVersion"
        Dim tbl As New DataTable
        tbl = JS_fReturnDataTable(SQL, False)
        CompanyID = tbl.Rows(0).Item("CompanyID")
        If CompanyID.Equals("") Then
            ' Loops only while Register reports success; a failed update ends with False.
            If Me.Register Then GoTo Loop01
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Generates an ID only when none is held yet. The UPDATE has no WHERE, so every AP_tblVersion
    ''' row gets the same CompanyID.
    ''' </summary>
    Private Function Register() As Boolean
        If CompanyID.Equals("") Then CompanyID = JS_NewID()
        Dim SQL As String = "UPDATE AP_tblVersion SET CompanyID = @CompanyID"
        Return JS_fExecuteNonQuery(SQL, _
                                   New String() {"@CompanyID"}, _
                                   New Object() {CompanyID}, False)
    End Function

    ''' <summary>
    ''' Order matters. CompanyID_Get and WelvotroSVR must run before Customer_Get, which takes
    ''' CompanyID and the central connection string CNN. The first False stops the chain, so an
    ''' unreachable central server leaves Net_AddressIP, Net_AddressID and ClientName unset.
    ''' </summary>
    Public Function ClientLoad() As Boolean
        If Not CompanyID_Get() Then Return False
        If Not Client_Get() Then Return False
        If Not WelvotroSVR() Then Return False
        If Not Customer_Get() Then Return False
        If Not Client_Info() Then Return False
        Return True
    End Function
    ''' <summary>
    ''' Finds the local Client row keyed by the registry client ID. If there is none, Client_Set
    ''' replaces the table contents with that key and the GoTo searches again; a failed Client_Set
    ''' returns False.
    ''' </summary>
    Private Function Client_Get() As Boolean
Loop1:
        Client_Get = False
        Dim tbl As New DataTable
        ' The registry value is quote-doubled because it is concatenated into the SQL text rather
        ' than passed as a parameter.
        Dim SQL As String = "SELECT TOP(1) * FROM Client WHERE (ClientID='" & Replace(Client_Reg(), "'", "''") & "')"
        tbl = SQLCE.JS_sCEDataTable(SQL)
        If tbl.Rows.Count > 0 Then
            Me.ClientID = tbl.Rows(0).Item("ClientID")
            Client_Get = True
        Else
            If Client_Set() Then GoTo Loop1
        End If
    End Function
    Private Function Client_Info() As Boolean
        Client_Info = False
        Dim tbl As New DataTable
        Dim SQL As String = "SELECT TOP(1) client_net_address, connect_time, hostname, net_address " & _
            "FROM MASTER.sys.dm_exec_connections  ec INNER JOIN MASTER.dbo.sysprocesses sp ON sp.spid = ec.session_id " & _
            "WHERE  (sp.spid = @@spid)"
        tbl = JS_fReturnDataTable(SQL, False)
        If tbl.Rows.Count > 0 Then
            Me.Net_AddressIP = tbl.Rows(0).Item("client_net_address")
            Me.Net_AddressID = tbl.Rows(0).Item("net_address")
            Me.ClientName = tbl.Rows(0).Item("hostname")
            Client_Info = True
        End If
    End Function
    ''' <summary>
    ''' Empties Client before inserting, so the table holds only the row for the current registry
    ''' ID.
    ''' </summary>
    Private Function Client_Set() As Boolean
        Client_Set = False
        Dim SQL As String = "DELETE FROM Client"
        If SQLCE.JS_sCEExeQuery(SQL) Then
            SQL = "INSERT INTO Client(ClientID, SiteKeyID, IsWeb) VALUES(@ClientID, @SiteKeyID, @IsWeb)"
            ' Me.IsWeb() runs after the DELETE, finds no row and returns its default True, so a
            ' newly created row always starts with IsWeb = True.
            If SQLCE.JS_sCEExeQuery(SQL, New String() {"@ClientID", "@SiteKeyID", "@IsWeb"}, _
                                    New Object() {Client_Reg(), Me.SiteKeyID, Me.IsWeb}) Then Client_Set = True
        End If
    End Function
    Private Function Client_Reg() As String
        Dim reg As New JS_Regedit
        Return reg.ClientID
    End Function
    ''' <summary>
    ''' Builds the central licensing server connection string from the first local WelvotroSVR
    ''' row. A missing row makes ClientLoad fail.
    ''' </summary>
    Private Function WelvotroSVR() As Boolean
        WelvotroSVR = False
        Dim tbl As New DataTable
        Dim SQL As String = "SELECT TOP(1)* FROM WelvotroSVR"
        tbl = SQLCE.JS_sCEDataTable(SQL)
        If tbl.Rows.Count > 0 Then
            Dim IP, Data, Login, Pass As String
            IP = tbl.Rows(0).Item("IP")
            Data = tbl.Rows(0).Item("Data")
            Login = tbl.Rows(0).Item("Login")
            Pass = tbl.Rows(0).Item("Pass")
            Me.CNN = "Server=" & IP & "; Database=" & Data & "; uid=" & Login & "; pwd=" & Pass & ""
            WelvotroSVR = True
        End If
    End Function
    ''' <summary>
    ''' Calls the central stored procedure Client_Get, not the private method of that name, and
    ''' returns the first column of its first row. No row at all counts as allowed (True).
    ''' </summary>
    Public Function IsAllow() As Boolean
        Dim s As New JS_SQL
        s.CNN = Me.CNN
        Dim tbl As New DataTable
        Const SPName As String = "Client_Get"
        tbl = s.DataTable(SPName, _
                          New String() {"@CompanyID", _
                                        "@ClientID"}, _
                          New Object() {Me.CompanyID, _
                                        Me.ClientID}, True)
        If tbl.Rows.Count > 0 Then
            Return tbl.Rows(0).Item(0)
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Reads IsWeb for the loaded ClientID; a missing row gives True, matching the column default
    ''' that AddIsWeb sets.
    ''' </summary>
    Public Function IsWeb() As Boolean
        Dim ret As Boolean = True
        Dim tbl As New DataTable
        Dim SQL As String = "SELECT TOP(1) * FROM Client WHERE (ClientID='" & Replace(Me.ClientID, "'", "''") & "')"
        tbl = SQLCE.JS_sCEDataTable(SQL)
        If tbl.Rows.Count > 0 Then
            ret = tbl.Rows(0).Item("IsWeb")
        End If
        Return ret
    End Function
    Public Sub SaveWeb(ByVal _IsWeb As Boolean)
        ' Has no WHERE, so it updates every Client row; Client_Set keeps that to the single
        ' current row.
        Dim SQL As String = "UPDATE Client SET IsWeb=@IsWeb"
        SQLCE.JS_sCEExeQuery(SQL, New String() {"@IsWeb"}, _
                             New Object() {_IsWeb})
    End Sub
    ''' <summary>
    ''' Sends the client, company, site key, branch details, local database name and instance, and
    ''' session network identity to Client_Save in one transaction. Errors are rolled back, shown,
    ''' and returned as False.
    ''' </summary>
    Public Function Save() As Boolean
        Dim branch As JS_BranchInfo = New JS_BranchInfo(JS_BranchID)
        Save = False
        Dim cmd As New SqlCommand
        Dim sqlCnn As New SqlConnection(Me.CNN)
        ' Opened outside the Try, so an unreachable server throws to the caller instead of
        ' returning False.
        sqlCnn.Open()
        Dim trans As SqlTransaction = sqlCnn.BeginTransaction("A")
        Try
            With cmd
                .Connection = sqlCnn
                ' Zero removes the command timeout, so a slow procedure blocks the caller
                ' indefinitely.
                .CommandTimeout = 0
                .Transaction = trans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "Client_Save"
                .Parameters.AddWithValue("@ClientID", Me.ClientID)
                .Parameters.AddWithValue("@CompanyID", Me.CompanyID)
                .Parameters.AddWithValue("@SiteKeyID", Me.SiteKeyID)
                .Parameters.AddWithValue("@DataName", Cyvotor.Libs.CNN.JS_SQLData)
                .Parameters.AddWithValue("@BranchID", JS_BranchID)
                .Parameters.AddWithValue("@BranchName", branch.BranchName)
                .Parameters.AddWithValue("@BranchAddress", branch.Address)
                .Parameters.AddWithValue("@Tel", branch.Tel)
                .Parameters.AddWithValue("@Email", branch.Email)
                .Parameters.AddWithValue("@TaxCode", branch.TAXCode)
                .Parameters.AddWithValue("@SVR_AddressIP", Cyvotor.Libs.CNN.JS_SQLInst)
                .Parameters.AddWithValue("@Net_AddressIP", Me.Net_AddressIP)
                .Parameters.AddWithValue("@Net_AddressID", Me.Net_AddressID)
                .Parameters.AddWithValue("@ClientName", Me.ClientName)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .ExecuteNonQuery()
            End With
            trans.Commit()
            Save = True
        Catch ex As Exception
            ' A failing rollback is swallowed so the original error message is still shown.
            Try
                trans.Rollback()
            Catch ex2 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            sqlCnn.Close()
            sqlCnn.Dispose()
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Same transaction pattern as Save, calling Client_Del for any client ID passed in, not only
    ''' this one.
    ''' </summary>
    Public Function Del(ByVal _ClientID As String) As Boolean
        Del = False
        Dim cmd As New SqlCommand
        Dim sqlCnn As New SqlConnection(Me.CNN)
        sqlCnn.Open()
        Dim trans As SqlTransaction = sqlCnn.BeginTransaction("A")
        Try
            With cmd
                .Connection = sqlCnn
                .CommandTimeout = 0
                .Transaction = trans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "Client_Del"
                .Parameters.AddWithValue("@ClientID", _ClientID)
                .ExecuteNonQuery()
            End With
            trans.Commit()
            Del = True
        Catch ex As Exception
            Try
                trans.Rollback()
            Catch ex2 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            sqlCnn.Close()
            sqlCnn.Dispose()
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Same pattern as Save, setting the server-side lock flag of the given client through
    ''' Client_Locked.
    ''' </summary>
    Public Function Locked(ByVal _ClientID As String, ByVal _IsLocked As Boolean) As Boolean
        Locked = False
        Dim cmd As New SqlCommand
        Dim sqlCnn As New SqlConnection(Me.CNN)
        sqlCnn.Open()
        Dim trans As SqlTransaction = sqlCnn.BeginTransaction("A")
        Try
            With cmd
                .Connection = sqlCnn
                .CommandTimeout = 0
                .Transaction = trans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "Client_Locked"
                .Parameters.AddWithValue("@ClientID", _ClientID)
                .Parameters.AddWithValue("@IsLocked", _IsLocked)
                .ExecuteNonQuery()
            End With
            trans.Commit()
            Locked = True
        Catch ex As Exception
            Try
                trans.Rollback()
            Catch ex2 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            sqlCnn.Close()
            sqlCnn.Dispose()
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Enforces the licensed user count. An iUser of 0 means no limit. Otherwise, distinct
    ''' host/address pairs connected to the current database are counted. With iUser = 3, four pairs
    ''' give False and three give True. Customer must already be set, normally by Customer_Get.
    ''' </summary>
    Public Function IsUser() As Boolean
        If Me.Customer.iUser = 0 Then Return True
        Dim iUser As Integer = 0
        Dim tbl As New DataTable
        ' DISTINCT collapses several connections from the same host and address into one user.
        Dim SQL As String = "SELECT DISTINCT HOSTNAME, c.client_net_address, db_name(dbid) AS DataName " & _
                "FROM sys.dm_exec_connections c INNER JOIN master..sysprocesses p ON c.session_id=p.spid " & _
                "WHERE (db_name(dbid)=@SQLData)"
        tbl = JS_fReturnDataTable(SQL, _
                                  New String() {"@SQLData"}, _
                                  New Object() {Cyvotor.Libs.CNN.JS_SQLData}, False)
        If tbl.Rows.Count > 0 Then
            iUser = tbl.Rows.Count
        End If
        If iUser > Me.Customer.iUser Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Lists all central Client rows for this company; it needs both CNN and CompanyID from
    ''' ClientLoad.
    ''' </summary>
    Public Function Client_Load() As DataTable
        Client_Load = New DataTable
        Dim SQL As String
        SQL = "SELECT * FROM Client WHERE (CompanyID=@CompanyID)"
        Dim s As New JS_SQL
        s.CNN = Me.CNN
        Client_Load = s.DataTable(SQL, New String() {"@CompanyID"}, _
                                   New Object() {CompanyID}, False)
    End Function
    ''' <summary>
    ''' Loads the licence record over CNN. If the server answers but has no record, it saves
    ''' defaults (no modules, 3 users, SME only, unregistered) and reloads them. An unreachable
    ''' server returns False, which stops ClientLoad before Client_Info.
    ''' </summary>
    Private Function Customer_Get() As Boolean
        If Customer Is Nothing Then Customer = New JS_Customer
        With Customer
            .CNN = Me.CNN
            .CompanyID = Me.CompanyID
            If .TestSVR Then
                Me.IsWelvotroON = True
                If .DataGet Then
                    Return True
                Else
                    .RegPass = "<REG_PASS>"
                    .iModule = 0
                    .iUser = 3
                    .IsERP = False
                    .IsSME = True
                    .IsHRM = False
                    .IsRegisted = False
                    If .DataSave Then
                        ' Reloads after saving so Customer reflects what the server actually
                        ' stored; this call's result is not checked.
                        .DataGet()
                        Return True
                    Else
                        Return False
                    End If
                End If
            Else
                Me.IsWelvotroON = False
                ' Marks the customer registered when the server cannot be reached.
                Me.Customer.IsRegisted = True
                Return False
            End If

        End With
    End Function
    Public Sub InfoFixed()
        ' Sets up the local store: the Client table with its IsWeb column, the LAN and RowID columns of CNN, and the
        ' licence server's row, pointed at this machine on the licence port (CNN.JS_CYVOTORPort).
        Funs.ZZZ()
        ' Must run before AddIsWeb, which alters the Client table this call creates.
        Client_Add()
        WelvotroSVR_Add()
        ' Must follow WelvotroSVR_Add, whose delete-and-insert would otherwise overwrite this IP.
        SQLCE.JS_sCEExeQuery("UPDATE WelvotroSVR SET [IP]=@IP", New String() {"@IP"}, _
                             New Object() {"127.0.0.1," & Cyvotor.Libs.CNN.JS_CYVOTORPort})
        SQLLAN()
        CNRowID()
        AddIsWeb()
    End Sub
    ''' <summary>
    ''' Creates Client only when absent and without IsWeb; AddIsWeb adds that column separately so
    ''' older stores get it too.
    ''' </summary>
    Private Sub Client_Add()
        Dim tbl As New DataTable
        Dim SQL As String = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE (TABLE_NAME='Client')"
        tbl = SQLCE.JS_sCEDataTable(SQL)
        If tbl.Rows.Count <= 0 Then
            SQL = "CREATE TABLE [Client]( [ClientID] nvarchar(50) NOT NULL PRIMARY KEY, [SiteKeyID] nvarchar(50) NOT NULL)"
            SQLCE.JS_sCEExeQuery(SQL)
        End If
    End Sub
    ''' <summary>
    ''' Replaces whatever rows exist with one fixed row, which WelvotroSVR later reads as the server
    ''' address.
    ''' </summary>
    Private Sub WelvotroSVR_Add()
        Dim tbl As New DataTable
        Dim SQL As String = "DELETE FROM WelvotroSVR"
        SQLCE.JS_sCEExeQuery(SQL)
        SQL = "INSERT INTO [WelvotroSVR]([IP],[Data],[Login],[Pass]) " & _
            "VALUES('live.example,6666','Welvotro.SVR','<LOGIN>','<PASSWORD>')"
        SQLCE.JS_sCEExeQuery(SQL)
    End Sub
    Private Sub SQLLAN()
        Dim tbl As New DataTable
        ' Any table having a SQLLAN column counts as done, since the check does not filter on
        ' TABLE_NAME.
        Dim SQL As String = "SELECT COLUMN_NAME FROM INFORMATION_SCHEMA.COLUMNS WHERE (COLUMN_NAME='SQLLAN')"
        tbl = SQLCE.JS_sCEDataTable(SQL)
        If tbl.Rows.Count <= 0 Then
            SQL = "ALTER TABLE CNN ADD SQLLAN NVARCHAR(30)"
            SQLCE.JS_sCEExeQuery(SQL)
        End If
    End Sub
    Private Sub CNRowID()
        Dim tbl As New DataTable
        Dim SQL As String = "SELECT COLUMN_NAME FROM INFORMATION_SCHEMA.COLUMNS WHERE ((COLUMN_NAME='RowID') AND (TABLE_NAME='CNN'))"
        tbl = SQLCE.JS_sCEDataTable(SQL)
        ' RowID values are filled only on the run that adds the column; rows added to CNN later
        ' get none from here.
        If tbl.Rows.Count <= 0 Then
            SQL = "ALTER TABLE CNN ADD RowID NVARCHAR(50)"
            SQLCE.JS_sCEExeQuery(SQL)
            SQL = "UPDATE CNN SET RowID=NEWID()"
            SQLCE.JS_sCEExeQuery(SQL)
        End If
    End Sub
    Private Sub AddIsWeb()
        Dim tbl As New DataTable
        Dim SQL As String = "SELECT COLUMN_NAME FROM INFORMATION_SCHEMA.COLUMNS WHERE (COLUMN_NAME='IsWeb')"
        tbl = SQLCE.JS_sCEDataTable(SQL)
        If tbl.Rows.Count <= 0 Then
            ' The default of 1 gives existing rows IsWeb = True when the column is added.
            SQL = "ALTER TABLE Client ADD IsWeb BIT NOT NULL DEFAULT(1)"
            SQLCE.JS_sCEExeQuery(SQL)
        End If
    End Sub
End Class
