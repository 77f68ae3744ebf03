Imports System.Data.SqlClient
Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports Cyvotor.ERP
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' Starts the SQL Server stand-in (bin/SqlServerStandIn.exe) on free ports with a fresh data folder, so db/*.sql is
''' loaded into a new database, and gives the tests a local store whose connection profile points at it.
''' </summary>
Public Class SqlServerFixture
    Implements IDisposable
    ''' <summary>
    ''' Both ports are chosen when the fixture is built, before the constructor body runs, because
    ''' field initializers run first. Port is the one the connection profile names. LicencePort is
    ''' written into the local store by the licence test as the central server's address.
    ''' </summary>
    Public ReadOnly Port As Integer = FreePort()
    Public ReadOnly LicencePort As Integer = FreePort()
    ''' <summary>
    ''' A new folder is made for each fixture instance, named from a GUID in "N" form (32 hex
    ''' digits, no hyphens), so no two fixtures share a database folder or a local store.
    ''' </summary>
    Public ReadOnly StoreDir As String = Path.Combine(Path.GetTempPath(), "cyvotor-db-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The server process is started in the constructor and killed in Dispose. Its output pipes
    ''' must keep being read while it runs.
    ''' </summary>
    Private ReadOnly _Server As Process
    ''' <summary>
    ''' Where the build puts the programs and the local store's schema. The runner shares its own domain with the tests,
    ''' so |DataDirectory| is pointed here whenever no test store is in use.
    ''' </summary>
    Public Shared ReadOnly BinDir As String = Path.GetDirectoryName(GetType(SqlServerFixture).Assembly.Location)

    Public Sub New()
        Dim _Bin As String = BinDir
        Directory.CreateDirectory(StoreDir)
        ' mono runs the server program. The paths are quoted so that a temp folder with spaces
        ' stays one argument. UseShellExecute must be False for the output to be redirected, which
        ' lets the constructor wait for the ready line and show stderr if the line never comes.
        _Server = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" --port {1} --licence-port {2} --data ""{3}""",
                                Path.Combine(_Bin, "SqlServerStandIn.exe"), Port, LicencePort, Path.Combine(StoreDir, "sql"))) With {
                                .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        ' Start-up blocks here, reading line by line, until the server prints a line containing
        ' "listening". ReadLine returns Nothing only when the process has closed its output, which
        ' means it ended before it was ready.
        Dim _Line As String = _Server.StandardOutput.ReadLine()
        While _Line IsNot Nothing AndAlso Not _Line.Contains("listening")
            _Line = _Server.StandardOutput.ReadLine()
        End While
        ' Reaching the end of the output without the ready line means the server quit, so whatever
        ' it wrote to stderr goes into the exception to show why.
        If _Line Is Nothing Then
            Throw New Exception("The SQL Server stand-in did not start: " & _Server.StandardError.ReadToEnd())
        End If
        ' What the server writes later is read and dropped, so a full pipe never stops it.
        Threading.Tasks.Task.Run(Function() _Server.StandardOutput.ReadToEnd())
        Threading.Tasks.Task.Run(Function() _Server.StandardError.ReadToEnd())

        ' The local store's schema is copied into StoreDir, so the store that |DataDirectory|
        ' resolves to for these tests has its schema beside it, not in the build folder.
        File.Copy(Path.Combine(_Bin, "Cyvotor.Info.sql"), Path.Combine(StoreDir, "Cyvotor.Info.sql"))
        AppDomain.CurrentDomain.SetData("DataDirectory", StoreDir)
        ' This flag stays True for the fixture's whole life and is set back to False in Dispose.
        Common.JS_IsSVRMode = True
        ' SQLServer uses SQL Server's "host,port" form, so the profile reaches the new server on
        ' Port over loopback. RowID "TEST" is the row the connection test picks from the profile
        ' list.
        Dim _Profile As New JS_CECN With {.RowID = "TEST", .SQLLAN = "", .SQLServer = "127.0.0.1," & Port, .SQLData = "Welvotro",
                                          .SQLUser = "sa", .SQLPass = "sa"}
        ' The profile is written into the local store. That is where each test class's constructor
        ' expects JS_sConnectString to find it and return 0.
        _Profile.Save(2)
    End Sub

    ''' <summary>
    ''' Binding a listener to port 0 makes the OS assign an unused loopback port. The port is read
    ''' from the bound endpoint, then the listener is stopped so the server process can bind that
    ''' port itself.
    ''' </summary>
    Private Shared Function FreePort() As Integer
        Dim _Listener As New TcpListener(IPAddress.Loopback, 0)
        _Listener.Start()
        FreePort = CType(_Listener.LocalEndpoint, IPEndPoint).Port
        _Listener.Stop()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The shared state the constructor changed is put back first: the mode flag, and
        ' |DataDirectory| pointed back at BinDir as that field's note requires.
        Common.JS_IsSVRMode = False
        AppDomain.CurrentDomain.SetData("DataDirectory", BinDir)
        ' The pooled connections to this server go, and the server is gone, before the next class starts its own.
        SqlConnection.ClearAllPools()
        ' Kill on a process that has already exited throws InvalidOperationException, hence the
        ' check.
        If Not _Server.HasExited Then _Server.Kill()
        ' WaitForExit makes sure the process is gone, with its ports and data folder released,
        ' before Dispose returns.
        _Server.WaitForExit()
        _Server.Dispose()
    End Sub
End Class

''' <summary>
''' The product's database (db/) through the Libs data wrappers, as the program joins them: the connection profile,
''' the start-up procedures, text queries, transactions, the rights on menus and the licence check.
''' </summary>
Public Class DataTests
    Implements IClassFixture(Of SqlServerFixture)
    ''' <summary>
    ''' Kept for StoreDir, which points |DataDirectory| at this class's store, and for LicencePort,
    ''' which the licence test uses.
    ''' </summary>
    Private ReadOnly _Db As SqlServerFixture

    ''' <summary>
    ''' xUnit builds a new DataTests for each test, so this runs before every test. It points the
    ''' store at StoreDir again and requires a successful connect (0). It then resets the session to
    ''' ADMIN in branch CN01 as an administrator, the state the tests assume and restore.
    ''' </summary>
    Public Sub New(ByVal _Fixture As SqlServerFixture)
        _Db = _Fixture
        AppDomain.CurrentDomain.SetData("DataDirectory", _Db.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01" : Common.JS_IsAdmin = True
    End Sub

    <Fact>
    Public Sub ConnectString_TriesTheStoredProfileAndReportsAServerThatIsDown()
        ' DOWN points at port 1 on loopback, where no server is expected, so the first connect
        ' must fail before the good profile is picked from the list.
        Dim _Down As New JS_CECN With {.RowID = "DOWN", .SQLLAN = "", .SQLServer = "127.0.0.1,1", .SQLData = "Welvotro", .SQLUser = "sa", .SQLPass = "sa"}
        Try
            ' SetActive makes DOWN the profile tried next. AndAlso means Save runs only if
            ' SetActive returned True.
            Assert.True(_Down.SetActive() AndAlso _Down.Save(2))
            ' 2 is what the call returns here for a server it cannot reach, against 0 for success
            ' in the constructor.
            Assert.Equal(2, CInt(Data.JS_sConnectString("")))
            ' The start then offers the stored profiles (AP_frmDataList), and the one picked becomes the one tried.
            Using _List As New AP_frmDataList
                _List.Show()
                ' Controls.Find with True searches nested containers, so the grid is found
                ' wherever it sits on the form.
                Dim _Grid As DataGridView = CType(_List.Controls.Find("dgvList", True)(0), DataGridView)
                Dim _Row As Integer = _Grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("RowID").Value) = "TEST").Index
                ' The picked row is made current, as a double-click would do, and then the private
                ' handler is invoked by reflection with that row's cell arguments. DialogResult OK
                ' confirms the pick was taken.
                _Grid.CurrentCell = _Grid(0, _Row)
                GetType(AP_frmDataList).GetMethod("dgvList_CellDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(
                    _List, {_Grid, New DataGridViewCellEventArgs(0, _Row)})
                Assert.Equal(Windows.Forms.DialogResult.OK, _List.DialogResult)
            End Using
        Finally
            ' This runs even when an assertion fails, so the unreachable profile never stays
            ' behind for the next constructor's connect.
            _Down.Del("DOWN")
        End Try
        ' After the pick, connecting again succeeds and the database name comes from the picked
        ' profile. A count on the seeded users proves the connection works; the value is compared
        ' as text because JS_fReturn1Value gives back an object.
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Assert.Equal("Welvotro", CNN.JS_SQLData)
        Assert.Equal("1", Data.JS_fReturn1Value("SELECT COUNT(*) FROM AP_tblUserList WHERE (UserID='ADMIN')", True).ToString())
    End Sub

    <Fact>
    Public Sub StartUp_LoadsSetupModulesAndTheMenuTree()
        ' The setup classes read their periods from the seeded database when they are built.
        Assert.Equal("2026/12", New JS_APSetup().PeriodID)
        Assert.Equal("2026/01", New JS_HRSetup().PeriodID1)

        ' The application and language are set before the menu is built, because the menu name
        ' asserted below is the Vietnamese one.
        Common.AP_Application = 0 : Common.JS_Lang = "VN"
        Dim _Menu As New AP_clsMenuList
        Dim _Modules As DataTable = _Menu.ModuleList()
        Assert.Contains("CF", _Modules.AsEnumerable().Select(Function(r) r.Field(Of String)("ModuleID")))
        ' MenuList() loads the module's menus first. The overload with a parent ID then returns
        ' that parent's children, and "" returns the top level.
        _Menu.ModuleID = "CF" : _Menu.MenuList()
        Dim _Top As List(Of DataRow) = _Menu.MenuList("")
        Assert.True(_Top.Count > 0 AndAlso _Top.All(Function(r) CBool(r("IsParent"))))
        Dim _Leaves As List(Of DataRow) = _Menu.MenuList(_Top(0).Field(Of String)("MenuID"))
        ' Single also checks that CFO appears exactly once under the first top-level menu.
        Dim _Object As DataRow = _Leaves.Single(Function(r) r.Field(Of String)("MenuID") = "CFO")
        Assert.Equal("Đối tượng", _Object("MenuName"))
        ' The session is an administrator, so the entry is allowed without any rights rows.
        Assert.True(CBool(_Object("IsAllow")) AndAlso Not CBool(_Object("IsParent")))

        ' The cached lists are loaded before the item-list procedure is called with a raw WHERE
        ' clause as its @Where text.
        DataLoad.WelvotroCache("")
        Assert.NotNull(Data.JS_fReturnDataTable("CF_spItemList_Get", {"@Where"}, {"WHERE (IsERP=1)"}, True))
        Assert.True(CBool(Data.JS_fTempTableClear("%")))
    End Sub

    <Fact>
    Public Sub TextQuery_ReadsTheSeededAdministratorsPassword()
        ' The last argument False runs the first argument as SQL text with the @UserID parameter.
        ' The tests pass True when the first argument is a procedure name.
        Dim _User As DataTable = Data.JS_fReturnDataTable("SELECT UserPass, UserSalt FROM AP_tblUserList WHERE (UserID=@UserID)",
                                                          {"@UserID"}, {"ADMIN"}, False)
        ' The stored salt seeds the JS_Encryp instance, and VerifyCode checks the seeded plain
        ' password against the stored UserPass.
        Dim _Code As New JS_Encryp(_User.Rows(0).Field(Of String)("UserSalt"))
        Assert.True(_Code.VerifyCode("123456", _User.Rows(0).Field(Of String)("UserPass")))
    End Sub

    <Fact>
    Public Sub ExecuteNonQuery_CommitsAndRollsBackOnAServerError()
        ' Adding ADMIN's favourite for CFO through the procedure must commit; the count that
        ' follows reads it back as exactly one row.
        Assert.True(Data.JS_fExecuteNonQuery("AP_spMenuFavorite_Add", {"@MenuID", "@UserID", "@FavoriteID"}, {"CFO", "ADMIN", "1"}, True))
        Assert.Equal(1, Data.JS_fReturnDataTable("SELECT RowID FROM AP_tblMenuFavorite WHERE (UserID='ADMIN') AND (MenuID='CFO')", False).Rows.Count)

        ' The two inserts share FillterID and CodeID, so the second one fails on the server. The
        ' call returns False instead of throwing, and the zero count after it shows the first
        ' insert of the same batch was rolled back too.
        Assert.False(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblSystemList(FillterID, CodeID, CodeName) VALUES('TEST', 'A', N'a'); " &
                                              "INSERT INTO AP_tblSystemList(FillterID, CodeID, CodeName) VALUES('TEST', 'A', N'b')"))
        Assert.Equal(0, Data.JS_fReturnDataTable("SELECT CodeID FROM AP_tblSystemList WHERE (FillterID='TEST')", False).Rows.Count)
        ' A procedure that fails on the server, here for a RowID that was never seeded, also comes
        ' back as False.
        Assert.False(Data.JS_fExecuteNonQuery("UT_spMessage_Set", {"@ColName", "@RowID"}, {"Subject", "X"}, True))
    End Sub

    <Fact>
    Public Sub Rights_MenusAndEntryDatesFollowTheUsersGroupsAndLocks()
        ' Seeds group G1, allowed on CFO to run and add with iPri 2, and user U1 of branch CN01 in
        ' G1 with no rights of its own. It also adds a date lock for U1 of 3 and 3 days.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblUserList(UserID, UserName, IsGroup) VALUES('G1', N'Kế toán', 1); " &
            "INSERT INTO AP_tblUserList(UserID, UserName, BranchID) VALUES('U1', N'Người dùng', 'CN01'); " &
            "INSERT INTO AP_tblUserMap(UserID, GroupID) VALUES('U1', 'G1'); " &
            "INSERT INTO AP_tblMenuAllow(UserID, MenuID, IsRun, IsAdd, iPri) VALUES('G1', 'CFO', 1, 1, 2); " &
            "INSERT INTO AP_tblDateLocked(UserID, iLocked, iDate1, iDate2) VALUES('U1', 1, 3, 3)"))
        Try
            ' As a non-administrator, U1 gets its rights only from the rows seeded above.
            Common.JS_UserID = "U1" : Common.JS_IsAdmin = False
            ' IsShowMsg False keeps a refusal from showing a message box during the test.
            Dim _Object As New JS_MenuAllow("CFO") With {.IsShowMsg = False}
            Assert.True(_Object.Allow())
            ' CanAdd comes from the group's IsAdd. No delete right was seeded, so CanDel is False.
            Assert.True(_Object.CanAdd AndAlso Not _Object.CanDel)
            Assert.Equal(2, CInt(_Object.iPri))
            ' No allow row exists for CFI, either for U1 or for G1, so it is refused.
            Dim _Item As New JS_MenuAllow("CFI") With {.IsShowMsg = False}
            Assert.False(_Item.Allow())

            ' With the lock set to 3 days, an entry date 3 days back passes and one 4 days back is
            ' refused.
            Assert.True(CBool(Funs.JS_fDateVerified(Today.AddDays(-3))))
            Assert.False(CBool(Funs.JS_fDateVerified(Today.AddDays(-4))))
        Finally
            ' The session is restored in Finally, so a failing assertion does not leave the next
            ' test running as U1.
            Common.JS_UserID = "ADMIN" : Common.JS_IsAdmin = True
        End Try
    End Sub

    <Fact>
    Public Sub DocumentFind_ListsTheSessionBranchesDocumentsThatMatchTheGridClauses()
        ' Three vouchers are seeded. V1 and V3 are in the same period, in branches CN01 and CN09.
        ' V2 is in CN01 in the period before. U9 belongs to CN09.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblBranchList(BranchID, BranchName) VALUES('CN09', N'Chi nhánh 9'); " &
            "INSERT INTO AP_tblUserList(UserID, UserName, BranchID) VALUES('U9', N'Thu ngân', 'CN09'); " &
            "INSERT INTO CB_tblPRVoucher(MRowID, DocumentID, DocumentDate, PeriodID, TransID, BranchID) VALUES " &
            "('V1', 'PT01', '2026-12-01', '2026/12', 'RV', 'CN01'), ('V2', 'PT02', '2026-11-01', '2026/11', 'RV', 'CN01'), " &
            "('V3', 'PT03', '2026-12-02', '2026/12', 'RV', 'CN09')"))
        ' The flag is cleared for the find and set back in Finally.
        Common.JS_IsDesignMode = False
        Try
            Common.JS_UserID = "U9" : Common.JS_IsAdmin = False
            ' A session row allowing all BranchID codes ("%") is saved for U9 under S9; the find
            ' reads it back through @SessionID.
            With New JS_Session With {.CFID = "BranchID", .SessionID = "S9", .CodeID = "%", .iAllow = 1}
                Assert.True(.Save12())
            End With
            ' For non-administrator U9, the period filter leaves V1 and V3, and only V3, in U9's
            ' own branch, is returned.
            Dim _Found As DataTable = Data.JS_fReturnDataTable("CB_spPRVoucher_Find", {"@SessionID", "@Where1", "@Where2", "@OutputName"},
                                                               {"S9", " WHERE (G.PeriodID='2026/12')", "", "T"}, True)
            Assert.Equal({"PT03"}, _Found.AsEnumerable().Select(Function(r) r.Field(Of String)("DocumentID")).ToArray())

            ' For ADMIN, the same period filter plus the @Where2 clause, given without a WHERE
            ' keyword, returns both branches' vouchers of that period.
            Common.JS_UserID = "ADMIN" : Common.JS_IsAdmin = True
            With New JS_Session With {.CFID = "BranchID", .SessionID = "S1", .CodeID = "%", .iAllow = 1}
                Assert.True(.Save12())
            End With
            _Found = Data.JS_fReturnDataTable("CB_spPRVoucher_Find", {"@SessionID", "@Where1", "@Where2", "@OutputName"},
                                              {"S1", " WHERE (G.PeriodID='2026/12')", "(G.TransID='RV')", "T"}, True)
            Assert.Equal({"PT01", "PT03"}, _Found.AsEnumerable().Select(Function(r) r.Field(Of String)("DocumentID")).ToArray())
        Finally
            Common.JS_IsDesignMode = True : Common.JS_UserID = "ADMIN" : Common.JS_IsAdmin = True
            ' Cleanup empties CB_tblPRVoucher completely and removes U9 and CN09.
            Data.JS_fExecuteNonQuery("DELETE FROM CB_tblPRVoucher; DELETE FROM AP_tblUserList WHERE UserID='U9'; DELETE FROM AP_tblBranchList WHERE BranchID='CN09'")
        End Try
    End Sub

    <Fact>
    Public Sub AlertCentre_ShowsOnlyAdministratorsEveryUserOfAGroup()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblUserList(UserID, UserName, IsGroup) VALUES('G7', N'Kho', 1); " &
            "INSERT INTO AP_tblUserList(UserID, UserName) VALUES('U7', N'Thủ kho'), ('U8', N'Kế toán kho'); " &
            "INSERT INTO AP_tblUserMap(UserID, GroupID) VALUES('U7', 'G7'), ('U8', 'G7')"))
        Try
            ' Returns the UserIDs the procedure lists for an acting user and a group, with @iApp
            ' 0.
            Dim _Users = Function(_UserID As String, _GroupID As String) Data.JS_fReturnDataTable("AP_spUserAssign_Get",
                {"@UserID", "@GroupID", "@iApp"}, {_UserID, _GroupID, 0}, True).AsEnumerable().Select(Function(r) r.Field(Of String)("UserID")).ToArray()
            ' An administrator sees every member of G7, while a member sees only itself. With
            ' group "JS", ADMIN is listed and U7 is not.
            Assert.Equal({"U7", "U8"}, _Users("ADMIN", "G7"))
            Assert.Equal({"U7"}, _Users("U7", "G7"))
            Assert.Contains("ADMIN", _Users("ADMIN", "JS"))
            Assert.DoesNotContain("U7", _Users("ADMIN", "JS"))
            ' The alert levels under parent PM, with @IsParent 0, must include PM8.
            Dim _Levels = Data.JS_fReturnDataTable("UT_spAlertList_Get", {"@ParentID", "@IsParent"}, {"PM", 0}, True)
            Assert.Contains("PM8", _Levels.AsEnumerable().Select(Function(r) r.Field(Of String)("CodeID")))
        Finally
            ' The map rows are removed before the users they refer to.
            Data.JS_fExecuteNonQuery("DELETE FROM AP_tblUserMap WHERE GroupID='G7'; DELETE FROM AP_tblUserList WHERE UserID IN ('G7', 'U7', 'U8')")
        End Try
    End Sub

    <Fact>
    Public Sub Licence_TheCentralServerRefusesThisWorkstation()
        ' The Client table is created in the local store only when INFORMATION_SCHEMA shows it is
        ' missing, so a store that already has it is left as it is.
        If SQLCE.JS_sCEDataTable("SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE (TABLE_NAME='Client')").Rows.Count = 0 Then
            Assert.True(SQLCE.JS_sCEExeQuery("CREATE TABLE [Client]([ClientID] nvarchar(50) NOT NULL PRIMARY KEY, [SiteKeyID] nvarchar(50) NOT NULL, IsWeb BIT NOT NULL DEFAULT(1))"))
        End If
        ' The server table is emptied so the row inserted next, on loopback at LicencePort, is the
        ' only central server the client can try.
        Assert.True(SQLCE.JS_sCEExeQuery("DELETE FROM WelvotroSVR"))
        Assert.True(SQLCE.JS_sCEExeQuery("INSERT INTO WelvotroSVR([IP], [Data], [Login], [Pass]) VALUES(@IP, 'Welvotro.SVR', 'sa', 'sa')",
                                         {"@IP"}, {"127.0.0.1," & _Db.LicencePort}))

        Dim _Client As New JS_Client
        ' ClientLoad reads that server row. The ON flag being True shows the central server was
        ' reached, and the workstation, not registered there, is then refused by IsAllow.
        Assert.True(_Client.ClientLoad())
        Assert.True(_Client.IsWelvotroON)
        Assert.False(_Client.Customer.IsRegisted)
        Assert.False(_Client.IsAllow())
    End Sub
End Class
