Imports System.Windows.Forms
Imports Cyvotor.ALL
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' The shared selectors of 021_CyvotorALL as the report and entry screens use them: the filter text of
''' each option, the session rows the report procedures read, and the period pickers' dates and
''' periods, against the SQL Server stand-in.
''' </summary>
Public Class ALLTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test. It points
    ''' DataDirectory at the fixture's store folder and checks that JS_sConnectString returns 0. It
    ''' also resets the shared Common session to ADMIN on branch CN01 with admin rights, since a
    ''' test such as the message one changes JS_UserID.
    ''' </summary>
    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01" : Common.JS_IsAdmin = True
        ' Screens are created with JS_IsDesignMode False for the length of one test only; Dispose
        ' sets it back to True.
        Common.JS_IsDesignMode = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Common.JS_IsDesignMode = True
    End Sub

    ''' <summary>
    ''' Lists the codes written for one session and filter field, sorted and comma-joined, so a
    ''' whole set is compared at once; an empty string means no row was written.
    ''' </summary>
    Private Shared Function SessionCodes(ByVal _SessionID As String, ByVal _CFID As String) As String
        Dim _Rows As DataTable = Data.JS_fReturnDataTable("SELECT CodeID FROM AP_tblSessionList WHERE (SessionID=@SessionID) AND (CFID=@CFID) ORDER BY CodeID",
                                                          {"@SessionID", "@CFID"}, {_SessionID, _CFID}, False)
        Return String.Join(",", _Rows.AsEnumerable().Select(Function(r) r.Field(Of String)("CodeID")))
    End Function

    <Fact>
    Public Sub Selectors_GiveTheFilterOfTheChosenOption()
        Dim _Account As New CF_AccountSelect
        ' Value 2 is the pattern option: the typed "11*" comes back with its asterisk turned into
        ' the SQL wildcard %, and TextSelected prefixes the title. Value 1 then ignores the
        ' pattern, giving "%" and "Tất cả".
        _Account.Value = 2 : _Account.Text = "11*"
        Assert.Equal("11%", _Account.Text)
        Assert.Equal("Tài khoản: 11%; ", _Account.TextSelected)
        _Account.Value = 1
        Assert.Equal("%", _Account.Text)
        Assert.Equal("Tài khoản: Tất cả; ", _Account.TextSelected)

        ' A fresh CF_ObjectList with no option chosen already filters on "%" and labels itself
        ' with the title it was given.
        Dim _Object As New CF_ObjectList With {.TextTitle = "Khách hàng"}
        Assert.Equal("%", _Object.Text)
        Assert.Equal("Khách hàng: Tất cả; ", _Object.TextSelected)
    End Sub

    <Fact>
    Public Sub BranchSelect_RefusesAnEmptyPatternBeforeWritingTheSession()
        ' Value 2 asks for a pattern but none is typed, so Save returns False, and the empty
        ' SessionCodes result shows no row reached AP_tblSessionList.
        Dim _Branch As New AP_BranchSelect With {.Value = 2}
        Assert.False(_Branch.Save("S-BRANCH"))
        Assert.Equal("", SessionCodes("S-BRANCH", "BranchID"))
    End Sub

    <Fact>
    Public Sub DocumentList_WritesItsCodesUnderTheSessionAndDeletesThem()
        Dim _List As New AP_DocumentList With {.SessionID = "S-DOC"}
        ' Codes are added out of order; SessionCodes sorts them, so "M1,M2" checks that both were
        ' stored under MRowID, and after Del none remain.
        _List.RowAdd("M2") : _List.RowAdd("M1")
        Assert.True(_List.Save())
        Assert.Equal("M1,M2", SessionCodes("S-DOC", "MRowID"))
        _List.Del()
        Assert.Equal("", SessionCodes("S-DOC", "MRowID"))
    End Sub

    <Fact>
    Public Sub ItemList_ASecondSaveOfTheSessionReplacesItsLines()
        ' The material plan (PB) stages its products' needs, then under the same session the stock each takes, and
        ' reserves what the session holds (PM_spProductionMaterialP_RS).
        For Each _Qty As Decimal In {10D, 4D}
            ' Each pass saves one line for the same session and item, first 10 then 4. The
            ' reservation reads back exactly one line of 4, so the second Save replaced the first
            ' rather than adding to it; two lines would fail Single, and a total of 14 would fail
            ' the value.
            Dim _Lines As New AP_ItemList With {.SessionID = "S-ITEM", .iData = 1, .ItemID = "TP-RS", .InvQty = _Qty}
            _Lines.RowAdd()
            Assert.True(_Lines.Save())
        Next
        Dim _Reserved As DataTable = Data.JS_fReturnDataTable("PM_spProductionMaterialP_RS", {"@SessionID"}, {"S-ITEM"}, True)
        Assert.Equal(4D, CDec(_Reserved.Rows.Cast(Of DataRow)().Single()("InvQtyRS")))
    End Sub

    <Fact>
    Public Sub PeriodPickers_TakeTheDatesOfThePeriodAndThePeriodsOfTheDates()
        Dim _Period As New AP_PeriodDate
        ' With no filter the picker starts on a single whole-month period: Date1 and Date2 are
        ' that month's first and last days.
        _Period.Data("")
        Assert.Equal(New Date(2026, 12, 1), _Period.Date1)
        Assert.Equal(New Date(2026, 12, 31), _Period.Date2)
        ' Moving Date1 alone re-derives PeriodID1 from the month of the new date and leaves
        ' PeriodID2 on the starting period.
        _Period.Date1 = New Date(2026, 3, 15)
        Assert.Equal("2026/03", _Period.PeriodID1)
        Assert.Equal("2026/12", _Period.PeriodID2)

        ' Sets the payroll dates of the later periods five days before their calendar dates. A
        ' picker with IsHRM set therefore reads HRDate1: its Date1 falls five days before the
        ' month begins, while PeriodID1 still names the same period.
        Assert.True(Data.JS_fExecuteNonQuery("UPDATE AP_tblPeriodList SET HRDate1=DATEADD(DAY, -5, Date1), HRDate2=DATEADD(DAY, -5, Date2) WHERE (PeriodID>='2026/11')"))
        Dim _Payroll As New AP_PeriodDate With {.IsHRM = True}
        _Payroll.Data("")
        Assert.Equal(New Date(2026, 11, 26), _Payroll.Date1)
        Assert.Equal("2026/12", _Payroll.PeriodID1)

        ' AP_Period works the other way round: two period IDs yield the first day of the first and
        ' the last day of the second. QuarterID2 is the quarter holding the second (month 05 is in
        ' quarter 02), and Year1 is the year of the first.
        Dim _Range As New AP_Period
        _Range.Data("")
        _Range.PeriodID1 = "2026/02" : _Range.PeriodID2 = "2026/05"
        Assert.Equal(New Date(2026, 2, 1), _Range.Date1)
        Assert.Equal(New Date(2026, 5, 31), _Range.Date2)
        Assert.Equal("Q2026/02", _Range.QuarterID2)
        Assert.Equal(2026, _Range.Year1)
    End Sub

    <Fact>
    Public Sub ItemSum_SpreadsANewTotalOverTheLinesOfTheProduct()
        Dim _Lines As New DataTable
        For Each _Col As String In {"ItemID", "ItemName", "ColorID", "ItemSize"}
            _Lines.Columns.Add(_Col)
        Next
        _Lines.Columns.Add("InvQty", GetType(Decimal))
        ' Two lines of product A with the same colour and size, quantities 1 and 2, and one line
        ' of B with 5.
        _Lines.Rows.Add("A", "Áo", "RED", "1", 1D) : _Lines.Rows.Add("B", "Quần", "RED", "1", 5D) : _Lines.Rows.Add("A", "Áo", "RED", "1", 2D)
        Using _Form As New AP_frmItemSum With {.Data = _Lines, .iStatus = 3}
            _Form.Show()
            Dim _Sum As DataTable = CType(CType(_Form.Controls.Find("dgvList", True)(0), DataGridView).DataSource, DataTable)
            ' The first summary row is A with 1 + 2 = 3. Setting its NewQty to 10 and pressing
            ' Chọn spreads 10 over A's lines in proportion to their quantities: 10 × 1/3 = 3.33
            ' and 10 × 2/3 = 6.67, while B keeps 5.
            Assert.Equal(3D, _Sum.Rows(0)("InvQty"))
            _Sum.Rows(0)("NewQty") = 10D
            ' The action bar's buttons sit in a ToolStrip inside it, so Chọn is found by its text,
            ' ampersand included, and clicked as a user would.
            Dim _Bar As ToolStrip = CType(_Form.Controls.Find("JS_ActionBar1", True)(0), Control).Controls.OfType(Of ToolStrip)().First()
            _Bar.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = "&Chọn").PerformClick()
        End Using
        Assert.Equal({3.33D, 5D, 6.67D}, _Lines.AsEnumerable().Select(Function(r) r.Field(Of Decimal)("InvQty")))
    End Sub

    Private Shared Function Rows(ByVal _SQL As String) As String
        ' Fields are joined by commas and rows by semicolons; a NULL field prints as an empty
        ' string, as the ",," in the message test shows.
        Return String.Join(";", Data.JS_fReturnDataTable(_SQL, False).AsEnumerable().Select(Function(r) String.Join(",", r.ItemArray)))
    End Function

    ''' <summary>
    ''' Answers each message dialog with its OK button, as the user would, closes an error dialog, and keeps their texts.
    ''' </summary>
    Private Shared Function Answering(ByVal _Texts As List(Of String)) As Timer
        ' A Windows Forms timer ticks on the UI thread, and a modal dialog keeps pumping messages,
        ' so the tick fires while the code under test waits inside the dialog. The caller must
        ' Stop it.
        Answering = New Timer With {.Interval = 150}
        AddHandler Answering.Tick, Sub()
                                       Dim _Err As Form = Application.OpenForms("JS_frmErrShow")
                                       If _Err IsNot Nothing Then _Texts.Add(CStr(_Err.GetType().GetProperty("Msg").GetValue(_Err))) : _Err.Close()
                                       Dim _Msg As Form = Application.OpenForms("JS_frmMsgShow")
                                       If _Msg Is Nothing Then Exit Sub
                                       _Texts.Add(CStr(_Msg.GetType().GetProperty("Msg").GetValue(_Msg)))
                                       CType(_Msg.Controls.Find("btnOK", True)(0), IButtonControl).PerformClick()
                                   End Sub
        Answering.Start()
    End Function

    Private Shared Sub Run(ByVal _Form As Form, ByVal _Handler As String)
        ' The handler gets Nothing as sender and empty event args, and runs just as its button
        ' would raise it.
        _Form.GetType().GetMethod(_Handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(_Form, New Object() {Nothing, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub CodeChange_RenumbersTheCodeInEveryTableAndMergesOnlyWhenAsked()
        ' Seeds two stores and uses of K01 in an inventory line, a transfer from K01 to K02 and
        ' one user's allowed codes.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblStoreList (StoreID, StoreName) VALUES ('K01', N'Kho 1'), ('K02', N'Kho 2'); " &
            "INSERT INTO IV_tblIEInventoryDetail (RowID, MRowID, ItemID, StoreID, InvQty) VALUES ('D1', 'I1', 'H01', 'K01', 5); " &
            "INSERT INTO IV_tblTransferItemDetail (RowID, MRowID, ItemID, StoreID1, StoreID2, InvQty) VALUES ('T1', 'T1', 'H01', 'K01', 'K02', 2); " &
            "INSERT INTO AP_tblUserAllow (UserID, CFID, CodeID) VALUES ('NV01', 'StoreID', 'K01')"))
        ' Takes one column from each table holding a store code; store list rows carry a "|"
        ' prefix so they stand apart in the joined text.
        Const _Moved As String = "SELECT StoreID FROM IV_tblIEInventoryDetail UNION ALL SELECT StoreID1 + '>' + StoreID2 FROM IV_tblTransferItemDetail " &
            "UNION ALL SELECT CodeID FROM AP_tblUserAllow UNION ALL SELECT '|' + StoreID FROM CF_tblStoreList"
        Using _Form As New JS_frmCFIDChange With {.TransID = "StoreID", .MenuID = "CFS", .ID1 = "K01"}
            ' No new code, the old one, and a code in use without merging are each refused.
            For Each _ID2 As String In {"", "K01", "K02"}
                ' An empty code, the unchanged K01 and the taken K02 without merging each leave
                ' DialogResult at None, and the unchanged rows confirm nothing was written.
                _Form.ID2 = _ID2
                Run(_Form, "JS_ActionBar1_SaveClick")
                Assert.Equal(DialogResult.None, _Form.DialogResult)
            Next
            Assert.Equal("K01;K01>K02;K01;|K01;|K02", Rows(_Moved))
            ' A free code renames K01 in every table at once: the inventory line, the transfer's
            ' source, the user's right and the store list all show K09.
            _Form.ID2 = "K09"
            Run(_Form, "JS_ActionBar1_SaveClick")
            Assert.Equal(DialogResult.OK, _Form.DialogResult)
        End Using
        Assert.Equal("K09;K09>K02;K09;|K02;|K09", Rows(_Moved))

        Dim _Texts As New List(Of String)
        Dim _Timer As Timer = Answering(_Texts)
        Using _Form As New JS_frmCFIDChange With {.TransID = "StoreID", .MenuID = "CFS", .ID1 = "K09", .ID2 = "K02"}
            ' With chkIsDel ticked, K09 is merged into the existing K02. One message is answered
            ' along the way, every use becomes K02, the transfer now runs from K02 to K02, and the
            ' K09 row leaves the store list.
            CType(_Form.Controls.Find("chkIsDel", True)(0), CheckBox).Checked = True
            Run(_Form, "JS_ActionBar1_SaveClick")
            Assert.Equal(DialogResult.OK, _Form.DialogResult)
        End Using
        _Timer.Stop()
        Assert.Single(_Texts)
        Assert.Equal("K02;K02>K02;K02;|K02", Rows(_Moved))
    End Sub

    <Fact>
    Public Sub Message_GoesToTheTickedUsersAndTheReplyToItsSender()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblUserList (UserID, UserName) VALUES ('NV01', N'Nhân viên 1')"))
        Dim _Texts As New List(Of String)
        Dim _Timer As Timer = Answering(_Texts)
        Try
            Using _Form As New UT_frmMessage With {.MenuID = "GJ", .EntryID = "M-PK01", .Subject = "Công nợ", .DocID = "PK01"}
                _Form.Show()
                ' The first Add, with nobody ticked, raises one message and the form stays open;
                ' once NV01 is ticked, the same Add sends and closes with OK.
                Run(_Form, "JS_ActionBar1_AddClick")
                Assert.Single(_Texts)
                CType(_Form.Controls.Find("tvUser", True)(0), DevComponents.AdvTree.AdvTree).Nodes.Find("NV01", True)(0).Checked = True
                Run(_Form, "JS_ActionBar1_AddClick")
                Assert.Equal(DialogResult.OK, _Form.DialogResult)
            End Using
            ' The reply is opened as NV01 from the detail row addressed to that user. Its subject
            ' gains "Re:", and sending it raises no further message, as the still-single text list
            ' shows.
            Dim _RowID As String = Data.JS_fReturn1Value("SELECT RowID FROM UT_tblMessageDetail WHERE (RecipientID='NV01')", False)
            Common.JS_UserID = "NV01"
            Using _Reply As New UT_frmMessage With {.IsReply = True, .RowID = _RowID}
                _Reply.Show()
                Assert.Equal("Re:Công nợ", _Reply.Subject)
                Run(_Reply, "JS_ActionBar1_AddClick")
            End Using
            Assert.Single(_Texts)
        Finally
            _Timer.Stop()
            ' Common.JS_UserID is shared by every test, so it goes back to ADMIN even when an
            ' assertion fails.
            Common.JS_UserID = "ADMIN"
        End Try
        ' The left self-join shows each message beside its parent's subject and never joins a
        ' message to itself. The first message therefore has an empty parent subject, while the
        ' reply shows "Công nợ" and goes to ADMIN.
        Assert.Equal("ADMIN,Công nợ,,NV01;NV01,Re:Công nợ,Công nợ,ADMIN",
                     Rows("SELECT M.SenderID, M.[Subject], P.[Subject], D.RecipientID FROM UT_tblMessage M INNER JOIN UT_tblMessageDetail D " &
                          "ON D.MRowID = M.MRowID LEFT JOIN UT_tblMessage P ON P.MRowID = M.PRowID AND P.MRowID <> M.MRowID ORDER BY M.SenderID"))
    End Sub

    <Fact>
    Public Sub ItemPicker_SavesAnItemPickedTwiceOnce()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblItemList (ItemID, ItemName) VALUES ('H-PICK', N'Hàng chọn')"))
        Using _Form As New AL_frmItemSelected With {.RowID = "S-PICK"}
            _Form.Show()
            Dim _Found As DataTable = Data.JS_fReturnDataTable("SELECT * FROM CF_tblItemList WHERE (ItemID='H-PICK')", False)
            ' The private _dtList and the grid are loaded with the one item, so the double-click
            ' handler has a row to read at cell (0, 0).
            _Form.GetType().GetField("_dtList", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(_Form, _Found)
            Dim _List As DataGridView = CType(_Form.Controls.Find("dgvList", True)(0), DataGridView)
            _List.DataSource = _Found
            ' The user double-clicks the same item twice.
            For Each _Click As Integer In {1, 2}
                ' The same cell is double-clicked twice; the single row saved under S-PICK shows
                ' that picking an item already chosen adds nothing.
                _Form.GetType().GetMethod("dgvList_CellContentDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(_Form, New Object() {_List, New DataGridViewCellEventArgs(0, 0)})
            Next
            Run(_Form, "JS_ActionBar1_AddClick")
            Assert.Equal(DialogResult.OK, _Form.DialogResult)
        End Using
        Assert.Equal("H-PICK", Rows("SELECT ItemID FROM AP_tblItemList WHERE (SessionID='S-PICK')"))
    End Sub

    <Fact>
    Public Sub AutoMail_SavingWithoutAChangeKeepsTheChosenLayout()
        ' Seeds two layouts and an automatic mail for PO that already uses the second one, RPO2.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblFastReportList (RowID, ReportID, ReportName, ReportFile) VALUES ('RPO1', 'PO.1', N'Mẫu 1', 'PO1.frx'), ('RPO2', 'PO.2', N'Mẫu 2', 'PO2.frx'); " &
            "INSERT INTO UT_tblAutoMail (TransID, UserID, RptRowID, IsAuto) VALUES ('PO', 'ADMIN', 'RPO2', 1)"))
        Using _Form As New UT_frmAutoMail With {.MenuRun = New JS_MenuRun With {.MenuID = "PO", .TransID = "PO", .ReportID = "PO.%"}}
            _Form.Show()
            ' Edit then Save with nothing changed must write back RPO2 and IsAuto as they were.
            Run(_Form, "JS_ActionBar1_EditClick")
            Run(_Form, "JS_ActionBar1_SaveClick")
        End Using
        Assert.Equal("RPO2,True", Rows("SELECT RptRowID, IsAuto FROM UT_tblAutoMail WHERE (TransID='PO') AND (UserID='ADMIN')"))
    End Sub
End Class
