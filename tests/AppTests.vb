Imports System.Reflection
Imports System.Windows.Forms
Imports Cyvotor.ERP
Imports Cyvotor.Libs
Imports DevComponents.DotNetBar
Imports Xunit

''' <summary>
''' The main client's start (025) through AP_frmMain's own Me_Load, against the SQL Server stand-in: the local store's
''' set-up, the sign-in, the menu bar and the start page built from the database, and the session kept on closing.
''' </summary>
Public Class AppTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Common.JS_IsDesignMode = True
        Common.AP_MainForm = Nothing : Common.AP_DockPanel = Nothing : CNN.JS_CNS = ""
    End Sub

    ''' <summary>
    ''' Answers the sign-in dialog when it opens: first with a wrong password, which must leave it open, then with the
    ''' seeded administrator's.
    ''' </summary>
    Private Shared Sub SignIn(ByVal _Refused As List(Of Boolean))
        Dim _Timer As New Timer With {.Interval = 300}
        AddHandler _Timer.Tick, Sub()
                                    Dim _Login As Form = Application.OpenForms("AP_frmLogin")
                                    If _Login Is Nothing Then Exit Sub
                                    _Timer.Stop()
                                    Dim _OK As IButtonControl = _Login.Controls.Find("btnOK", True)(0)
                                    _Login.Controls.Find("txtUserID", True)(0).Text = "ADMIN"
                                    _Login.Controls.Find("txtPassword", True)(0).Text = "wrong"
                                    _OK.PerformClick()
                                    _Refused.Add(_Login.DialogResult = DialogResult.None)
                                    _Login.Controls.Find("txtPassword", True)(0).Text = "123456"
                                    _OK.PerformClick()
                                End Sub
        _Timer.Start()
    End Sub

    Private Shared Function Leaves(ByVal _Item As BaseItem) As IEnumerable(Of String)
        Return _Item.SubItems.Cast(Of BaseItem).SelectMany(Function(i) If(i.SubItems.Count > 0, Leaves(i), {i.Name}))
    End Function

    <Fact>
    Public Sub Start_SignsInBuildsTheMenuFromTheDatabaseAndKeepsTheSessionOnClosing()
        ' The last session worked in ERP; with no answer from the licence server only SME is licensed.
        Common.AP_Application = ERP_Application.JS_ERP
        Dim _Refused As New List(Of Boolean)
        SignIn(_Refused)
        Using _Main As New AP_frmMain
            _Main.Show()
            Application.DoEvents()

            Assert.Equal({True}, _Refused)
            Assert.Equal("ADMIN", Common.JS_UserID)
            Assert.Equal("CN01", Common.JS_BranchID)
            Assert.True(Common.JS_IsAdmin)
            Assert.Equal(ERP_Application.JS_SME, CType(Common.AP_Application, ERP_Application))
            Assert.StartsWith("Welvotro.SME", _Main.Text)
            Assert.Equal("127.0.0.1," & CNN.JS_CYVOTORPort, SQLCE.JS_sCEDataTable("SELECT [IP] FROM WelvotroSVR").Rows(0)(0))

            Dim _Bar As Bar = _Main.GetType().GetProperty("barMenu", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(_Main, Nothing)
            Dim _Catalogues As BaseItem = _Bar.Items.Cast(Of BaseItem).Single(Function(i) i.Name = "CF")
            Assert.Contains("CFO", Leaves(_Catalogues))

            Dim _Start As Form = Application.OpenForms("AP_frmMenu")
            Dim _Tree As TreeView = _Start.Controls.Find("tvMenu", True)(0)
            Assert.Single(_Tree.Nodes.Find("CFO", True))

            ' A close that a form still in an edit cancels leaves the temp tables to it.
            Dim _Temp As String = "z" & Common.JS_OutputName & "_AppTests"
            Assert.True(Data.JS_fExecuteNonQuery("CREATE TABLE [" & _Temp & "] (A int)"))
            Using _Busy As New JS_Form With {.Name = "Busy", .CloseButton = False}
                _Busy.Show()
                _Main.Close()
                Assert.Equal(1, CInt(Data.JS_fReturn1Value("SELECT COUNT(*) FROM sys.tables WHERE name = '" & _Temp & "'", False)))
                _Busy.CloseButton = True
            End Using

            _Main.Close()
        End Using

        Dim _History As DataTable = SQLCE.JS_sCEDataTable("SELECT * FROM History")
        Assert.Equal("ADMIN", _History.Rows(0)("UserID"))
        Assert.Equal("CF", _History.Rows(0)("ModuleID"))
        Assert.Equal(2, CInt(_History.Rows(0)("iApp")))
    End Sub
End Class
