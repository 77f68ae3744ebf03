Imports System.IO
Imports System.Diagnostics
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' The jobs of the programs beside the main client, through their own forms and classes, against the SQL Server
''' stand-in: the config tool (002, behind its support-code gate), the updater (016), the scheduler window (004) that
''' drives the server's job engine (006).
''' </summary>
Public Class ProgramsTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable
    ''' <summary>
    ''' Kept for Dispose, for the port the config test connects through, and for the store folder
    ''' the started programs copy from.
    ''' </summary>
    Private ReadOnly _Db As SqlServerFixture

    ''' <summary>
    ''' xUnit makes one instance per test, so each test starts pointed at the fixture's store, with
    ''' a working connection and ADMIN at branch CN01 as the current user.
    ''' </summary>
    Public Sub New(ByVal _Fixture As SqlServerFixture)
        _Db = _Fixture
        AppDomain.CurrentDomain.SetData("DataDirectory", _Db.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01"
    End Sub

    ''' <summary>
    ''' xUnit calls Dispose after each test. Design mode, which several tests turn off, is set back
    ''' and the store folder is pointed at again.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Common.JS_IsDesignMode = True
        AppDomain.CurrentDomain.SetData("DataDirectory", _Db.StoreDir)
    End Sub

    ''' <summary>
    ''' Calls an instance method by name, private ones included, with the given arguments. A
    ''' misspelt name fails with a NullReferenceException because GetMethod returns Nothing.
    ''' </summary>
    Private Shared Function Run(ByVal _Obj As Object, ByVal _Name As String, ParamArray _Args() As Object) As Object
        Return _Obj.GetType().GetMethod(_Name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(_Obj, _Args)
    End Function

    ''' <summary>
    ''' A property is tried first, public or private; failing that, a non-public field of that name
    ''' is read, which is how designer controls and private tables are reached.
    ''' </summary>
    Private Shared Function Member(ByVal _Obj As Object, ByVal _Name As String) As Object
        Dim _Property As PropertyInfo = _Obj.GetType().GetProperty(_Name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        If _Property IsNot Nothing Then Return _Property.GetValue(_Obj, Nothing)
        Return _Obj.GetType().GetField(_Name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(_Obj)
    End Function

    ''' <summary>
    ''' Starts a program of bin/ as its own process, from a folder of links to bin/ that holds this fixture's local
    ''' store (a program reads the store beside it).
    ''' </summary>
    Private Function StartProgram(ByVal _Exe As String, Optional ByVal _Host As String = "mono", Optional ByVal _Options As String = "") As Process
        ' The bin folder under the store is filled only once, with symbolic links to every built
        ' file (cp -rs), so later starts reuse it.
        Dim _Dir As String = Path.Combine(_Db.StoreDir, "bin")
        If Not Directory.Exists(_Dir) Then
            Directory.CreateDirectory(_Dir)
            Process.Start("cp", "-rs """ & SqlServerFixture.BinDir & "/."" """ & _Dir & """").WaitForExit()
        End If
        ' The store file is copied afresh on each start, so the program reads the fixture's
        ' current store.
        File.Delete(Path.Combine(_Dir, "Cyvotor.Info.sdf"))
        File.Copy(Path.Combine(_Db.StoreDir, "Cyvotor.Info.sdf"), Path.Combine(_Dir, "Cyvotor.Info.sdf"))
        ' The program runs under the host (mono unless another is given), with its options before
        ' the exe name, from the linked folder. UseShellExecute off lets the caller wait on and
        ' kill the process.
        Return Process.Start(New ProcessStartInfo(_Host, _Options & " " & _Exe) With {.UseShellExecute = False, .WorkingDirectory = _Dir})
    End Function

    ''' <summary>
    ''' Answers the next message box with OK, as the user would.
    ''' </summary>
    Private Shared Sub AnswerMessageBox()
        ' A WinForms timer still fires on the UI thread while a modal box runs its loop, so it
        ' must be started before the call that shows the box. It polls every 200 ms, clicks OK on
        ' the first JS_frmMsgShow it finds and then stops, leaving any later box unanswered.
        Dim _Timer As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler _Timer.Tick, Sub()
                                    Dim _Box As Form = Application.OpenForms.OfType(Of JS_frmMsgShow)().FirstOrDefault()
                                    If _Box Is Nothing Then Exit Sub
                                    _Timer.Stop()
                                    CType(_Box.Controls.Find("btnOK", True)(0), IButtonControl).PerformClick()
                                End Sub
        _Timer.Start()
    End Sub

    <Fact>
    Public Sub Config_SavesANewProfileAsTheOneTheClientConnectsThrough()
        ' Tries begin behind the support-code gate (Confirm): the form is made directly and set up as its Me_Load
        ' does once a code is accepted.
        Using _Cfg As New Cyvotor.CFG.Config
            ' Rights are given and the action bar set from them before Grid, List and Bind build
            ' the form's state.
            Common.JS_IsDesignMode = False
            _Cfg.CanEdit = True : _Cfg.CanAdd = True : _Cfg.CanDel = True
            Dim _Bar As JS_ActionBar = Member(_Cfg, "JS_ActionBar1")
            _Bar.SetAllow(_Cfg)
            Run(_Cfg, "Grid") : Run(_Cfg, "List") : Run(_Cfg, "Bind")

            ' Add must leave Status at 2 before the fields are filled.
            Run(_Cfg, "JS_ActionBar1_AddClick", _Bar, EventArgs.Empty)
            Assert.Equal(2, CInt(_Cfg.Status))
            ' The LAN address is tried first; the WAN address here is a port where nothing listens.
            _Cfg.Controls.Find("txtSQLLAN", True)(0).Text = "127.0.0.1," & _Db.Port
            _Cfg.Controls.Find("txtSQLServer", True)(0).Text = "127.0.0.1,1"
            _Cfg.Controls.Find("txtSQLData", True)(0).Text = "Welvotro"
            _Cfg.Controls.Find("txtSQLLogin", True)(0).Text = "sa"
            _Cfg.Controls.Find("txtSQLPass", True)(0).Text = "sa"
            Run(_Cfg, "JS_ActionBar1_SaveClick", _Bar, EventArgs.Empty)

            ' The store's list must hold exactly one active profile, and the grid must show every
            ' row of the list.
            Dim _List As DataTable = New JS_CECN().DataLoad()
            Assert.Equal(1, _List.AsEnumerable().Count(Function(r) CBool(r("IsActive"))))
            Assert.Equal("127.0.0.1," & _Db.Port, _List.Rows(0)("SQLLAN"))
            Assert.Equal(_List.Rows.Count, CType(Member(_Cfg, "dgvList"), DataGridView).RowCount)
        End Using
        ' Building the connection string anew after the form is gone must succeed, and through the
        ' LAN address saved above.
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Assert.True(CNN.JS_IsLAN)
        Assert.Equal("127.0.0.1," & _Db.Port, CNN.JS_SQLInst)
    End Sub

    <Fact>
    Public Sub DataMaint_TakesOnlyABackupFolderTheServerHas()
        Dim _Folder As String = Path.Combine(_Db.StoreDir, "backup")
        Using _Frm As New Cyvotor.CFG.DataMaint
            _Frm.Show()
            Dim _Path As Control = _Frm.Controls.Find("txtPath", True)(0)
            _Path.Text = _Folder
            ' The box answered is the one raised by a folder that does not exist yet, so the form
            ' stays open with no DialogResult.
            AnswerMessageBox()
            Run(_Frm, "JS_ActionBar1_SaveClick", Nothing, EventArgs.Empty)
            Assert.Equal(DialogResult.None, _Frm.DialogResult)

            ' Once the folder exists, the save closes with OK and no box, and the maintenance
            ' object keeps the path.
            Directory.CreateDirectory(_Folder)
            Run(_Frm, "JS_ActionBar1_SaveClick", Nothing, EventArgs.Empty)
            Assert.Equal(DialogResult.OK, _Frm.DialogResult)
            Assert.Equal(_Folder, CType(Member(_Frm, "_Maint"), JS_DataMaint).Path)
        End Using
    End Sub

    <Fact>
    Public Sub Live_CopiesTheUpdateFolderItsStoreNamesButNotItself()
        Dim _From As String = Path.Combine(_Db.StoreDir, "update")
        Dim _To As String = Path.Combine(_Db.StoreDir, "program")
        ' The update folder holds a new library and a copy of the updater, and the program folder
        ' holds an old library.
        Directory.CreateDirectory(_From) : Directory.CreateDirectory(_To)
        File.WriteAllText(Path.Combine(_From, "Cyvotor.SI.dll"), "new")
        File.WriteAllText(Path.Combine(_To, "Cyvotor.SI.dll"), "old")
        File.WriteAllText(Path.Combine(_From, "Cyvotor.Live.exe"), "new")
        ' The updater's store row is pointed at the local folder with IsUrl 0 before the form is
        ' made.
        Using _Store As New System.Data.SqlServerCe.SqlCeConnection(Cyvotor.Live.SQLCE.JS_fCEString()),
              _Set As New System.Data.SqlServerCe.SqlCeCommand("UPDATE [Update] SET IsUrl=0, Path=@Path", _Store)
            _Set.Parameters.AddWithValue("@Path", _From)
            _Store.Open() : _Set.ExecuteNonQuery()
        End Using

        Using _Live As New Cyvotor.Live.Live
            _Live.Show()
            ' The form must show the path read from its store.
            Assert.Equal(_From, _Live.Controls.Find("txtPath", True)(0).Text)
            ' The program's folder (Application.StartupPath) stands at a folder of the test.
            _Live.GetType().GetField("sToFolder", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(_Live, _To)
            ' After the copy, the library is replaced and the updater's own exe stays out of the
            ' program folder.
            _Live.CopyFiles(_From)
        End Using
        Assert.Equal("new", File.ReadAllText(Path.Combine(_To, "Cyvotor.SI.dll")))
        Assert.False(File.Exists(Path.Combine(_To, "Cyvotor.Live.exe")))
    End Sub

    <Fact>
    Public Sub Scheduler_RunsTheDueJobsOnTheServerThenExits()
        ' All jobs have their dates cleared so each counts as due. A journal entry dated yesterday
        ' is left for the daily job, whose work is checked through IsPosted below.
        Data.JS_fExecuteNonQuery("UPDATE AP_tblCyvotorSVR SET NextDate=NULL, LastDate=NULL")
        Dim _Yesterday As Date = Today.AddDays(-1)
        Data.JS_fExecuteNonQuery("INSERT INTO GJ_tblJournalEntry (MRowID, DocumentID, DocumentDate, TransID) VALUES ('JE1', 'PK01', @Date, 'PK')",
                                 {"@Date"}, {_Yesterday}, False)
        ' A text step of the daily job with a text and a date parameter, and a job that is not due yet.
        Data.JS_fExecuteNonQuery("INSERT INTO AP_tblCyvotorSVRDetail (RowID, MRowID, Ordinal, [SQL], iExec) VALUES ('T1', 'DAILY', 2, " &
                                 "'INSERT INTO UT_tblAlertLog (RowID, AlertID, LogDate) VALUES (@RowID, ''SO'', @LogDate)', 1); " &
                                 "INSERT INTO AP_tblCyvotorSVRSub (RowID, SRowID, Ordinal, ParaName, ParaType, ParaValue) VALUES " &
                                 "('T1A', 'T1', 1, '@RowID', 1, 'A1'), ('T1B', 'T1', 2, '@LogDate', 2, '2026-03-04'); " &
                                 "INSERT INTO AP_tblCyvotorSVR (MRowID, iInterval, NextDate) VALUES ('LATER', 60, DATEADD(DAY, 1, GETDATE()))")

        ' The scheduler starts as its own program and exits after its one pass.
        Using _Program As Process = StartProgram("Cyvotor.SCH.exe")
            ' The scheduler gets up to 60 seconds for its single pass and exit.
            Assert.True(_Program.WaitForExit(60000))
        End Using

        ' Ordered by MRowID, DAILY is row 0 and LATER row 1. The daily job ran and was scheduled
        ' more than 23 hours ahead, while the later job was left alone.
        Dim _Jobs As DataTable = Data.JS_fReturnDataTable("SELECT MRowID, LastDate, NextDate FROM AP_tblCyvotorSVR ORDER BY MRowID", False)
        Assert.False(IsDBNull(_Jobs.Rows(0)("LastDate")))
        Assert.True(CDate(_Jobs.Rows(0)("NextDate")) > Now.AddHours(23))
        Assert.True(IsDBNull(_Jobs.Rows(1)("LastDate")))
        Assert.True(CBool(Data.JS_fReturn1Value("SELECT IsPosted FROM GJ_tblJournalEntry WHERE (MRowID='JE1')", False)))
        ' The text step ran with both parameters: the row key from its text value, and the log
        ' date converted from its text.
        Assert.Equal(New Date(2026, 3, 4), CDate(Data.JS_fReturn1Value("SELECT LogDate FROM UT_tblAlertLog WHERE (RowID='A1')", False)))
    End Sub

    <Fact>
    Public Sub Service_RunsTheDueJobsUnderMonoService()
        Data.JS_fExecuteNonQuery("UPDATE AP_tblCyvotorSVR SET NextDate=NULL, LastDate=NULL WHERE (MRowID='DAILY')")
        ' --no-daemon keeps mono-service in the foreground so the process can be watched and
        ' killed, and the lock file sits in the store folder.
        Using _Service As Process = StartProgram("Cyvotor.SVR.exe", "mono-service", "--no-daemon -l:" & Path.Combine(_Db.StoreDir, "svr.lock"))
            ' The first pass runs a second after the service starts.
            Dim _Until As Date = Now.AddSeconds(60)
            ' Polls every 500 ms for up to 60 seconds until DAILY has a LastDate; an empty string
            ' from JS_fReturn1Value counts as not yet.
            Do While Data.JS_fReturn1Value("SELECT LastDate FROM AP_tblCyvotorSVR WHERE (MRowID='DAILY')", False) = "" AndAlso Now < _Until
                Thread.Sleep(500)
            Loop
            ' The service must still be running after its pass. kill with no signal sends SIGTERM,
            ' and the service then has 20 seconds to stop.
            Assert.False(_Service.HasExited)
            Process.Start("kill", _Service.Id.ToString()).WaitForExit()
            Assert.True(_Service.WaitForExit(20000))
        End Using
        Assert.NotEqual("", Data.JS_fReturn1Value("SELECT LastDate FROM AP_tblCyvotorSVR WHERE (MRowID='DAILY')", False))
    End Sub

    <Fact>
    Public Sub TodoList_LogsInThenAddsListsAndDeletesTheDaysToDos()
        ' The user answers the main client's login, then the add form that a double-click on a day opens.
        Dim _Timer As New System.Windows.Forms.Timer With {.Interval = 200}
        ' The tick handler looks at the last open form every 200 ms and answers the ones it
        ' recognises. After 100 ticks, about 20 seconds, any modal form is cancelled instead.
        Dim _Ticks As Integer = 0
        AddHandler _Timer.Tick, Sub()
                                    Dim _Form As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault()
                                    _Ticks += 1
                                    ' A dialog that will not take the answer is cancelled, so a broken job fails, not hangs.
                                    If _Ticks > 100 AndAlso _Form IsNot Nothing AndAlso _Form.Modal Then
                                        _Form.DialogResult = DialogResult.Cancel
                                    ElseIf TypeOf _Form Is Cyvotor.ERP.AP_frmLogin Then
                                        _Form.Controls.Find("txtUserID", True)(0).Text = "ADMIN"
                                        _Form.Controls.Find("txtPassword", True)(0).Text = "123456"
                                        CType(_Form.Controls.Find("btnOK", True)(0), Button).PerformClick()
                                    ElseIf TypeOf _Form Is Cyvotor.ERP.AP_frmTodoList Then
                                        _Form.Controls.Find("txtSubject", True)(0).Text = "Họp giao ban"
                                        CType(_Form.Controls.Find("btnOK", True)(0), Button).PerformClick()
                                    End If
                                End Sub
        _Timer.Start()
        Try
            Using _Note As New Cyvotor.Note.TodoList
                _Note.Show()
                Application.DoEvents()
                Dim _Calendar As DevComponents.Editors.DateTimeAdv.MonthCalendarAdv = Member(_Note, "MonthCalendarAdv1")
                ' A double-click on today's day is invoked directly, and the timer answers the
                ' login and add forms it opens.
                Run(_Note, "MonthCalendarAdv1_ItemDoubleClick", _Calendar.GetDay(Today), New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))

                Dim _Tree As DevComponents.AdvTree.AdvTree = Member(_Note, "tvTodoList")
                ' The to-do sits one level down under a group node and must be the only one.
                Dim _Node As DevComponents.AdvTree.Node = _Tree.Nodes.Cast(Of DevComponents.AdvTree.Node)().SelectMany(Function(g) g.Nodes.Cast(Of DevComponents.AdvTree.Node)()).Single()
                Assert.Equal("Họp giao ban", _Node.Text)
                _Tree.SelectedNode = _Node
                ' The selected node's value is the row key in UT_tblToDoList.
                Dim _RowID As String = _Tree.SelectedValue
                Assert.Equal("ADMIN", Data.JS_fReturnDataTable("SELECT CreatorID FROM UT_tblToDoList WHERE (RowID=@RowID)", {"@RowID"}, {_RowID}, False).Rows(0)(0))

                ' Deleting must empty both the tree and the table.
                Run(_Note, "mnuNodeDel_Click", Nothing, EventArgs.Empty)
                Assert.Equal(0, _Tree.Nodes.Count)
                Assert.Equal("0", Data.JS_fReturn1Value("SELECT COUNT(*) FROM UT_tblToDoList", True))
            End Using
        Finally
            ' The timer is disposed so it stops answering forms in later tests.
            _Timer.Dispose()
        End Try
    End Sub
End Class
