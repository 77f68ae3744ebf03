Imports System.Reflection
Imports Cyvotor.Libs
Imports Cyvotor.QC
Imports Xunit

''' <summary>
''' The rules of 026_CyvotorQC's check categories that hold before anything is saved: "Sao chép"
''' adds a copy of the current category, which starts unlocked, and puts the screen in add mode.
''' </summary>
Public Class QCTests

    ''' <summary>
    ''' Sets the ADO.NET DataDirectory from the fixture's shared BinDir, because this class takes no
    ''' fixture instance; the test below builds its categories in memory and saves nothing.
    ''' </summary>
    Public Sub New()
        AppDomain.CurrentDomain.SetData("DataDirectory", SqlServerFixture.BinDir)
    End Sub

    <Fact>
    Public Sub CheckingCate_CopyAddsAnUnlockedCopyInAddMode()
        ' The form is disposed by Using when the test ends, whether the asserts pass or fail.
        Using _Form As New QC_frmCheckingCate
            Dim _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
            ' Reads the form's private _List field by reflection, so that the test can replace its
            ' DataList before anything is bound.
            Dim _List As QC_clsCheckingCate = GetType(QC_frmCheckingCate).GetField("_List", _Flags).GetValue(_Form)
            _List.DataList = New DataTable
            ' The six columns built here are the ones the form's bindings and the asserts read:
            ' three text columns here, then three Boolean flags.
            For Each _Col As String In {"CateID", "CateName1", "CateName2"}
                _List.DataList.Columns.Add(_Col, GetType(String))
            Next
            For Each _Col As String In {"IsCalcPer", "IsDebt", "IsLocked"}
                _List.DataList.Columns.Add(_Col, GetType(Boolean))
            Next
            ' The single source row is locked (IsLocked True), so the later assert that the copy
            ' is unlocked shows the flag is not carried over from it.
            _List.DataList.Rows.Add("KT1", "Kiểm tra nhập", "Receipt check", True, False, True)
            ' Pointing BindSource at the table makes the only row current, at position 0, which is
            ' the row Copy works from.
            _List.BindSource.DataSource = _List.DataList
            ' CreateControl builds the form's handles without showing it, so the bindings made by
            ' Bind can take effect.
            _Form.CreateControl()
            GetType(QC_frmCheckingCate).GetMethod("Bind", _Flags).Invoke(_Form, Nothing)

            ' The handler is expected to tell the action by the item's Tag, so a bare menu item
            ' carrying "Copy" stands in for a click on that entry.
            Dim _Copy As New ToolStripMenuItem With {.Tag = "Copy"}
            GetType(QC_frmCheckingCate).GetMethod("JS_ActionBar1_SubItemClick", _Flags).Invoke(_Form, New Object() {_Copy, EventArgs.Empty})

            ' Two rows means the copy was added to DataList itself, next to the original.
            Assert.Equal(2, _List.DataList.Rows.Count)
            ' Position 1 is the added row, so after Copy the new row, not the original, is the
            ' current one.
            Assert.Equal(1, _List.BindSource.Position)
            ' The copy carries the source row's English name.
            Assert.Equal("Receipt check", _List.DataList.Rows(1)("CateName2"))
            ' The lock box is cleared for the copy even though the source row had IsLocked True.
            Assert.False(CType(GetType(QC_frmCheckingCate).GetProperty("chkIsLocked", _Flags).GetValue(_Form, Nothing), CheckBox).Checked)
            ' Status is read through its integer value; 2 is the value this test expects after
            ' Copy, the add mode named in the class summary.
            Assert.Equal(2, CInt(CType(GetType(QC_frmCheckingCate).GetProperty("JS_ActionBar1", _Flags).GetValue(_Form, Nothing), JS_ActionBar).Status))
        End Using
    End Sub
End Class

''' <summary>
''' 026_CyvotorQC against the SQL Server stand-in, through its data classes and report screen as the program joins them:
''' a check saved with its items and the errors found, charged to its vendor and deleted; the check status of receipts.
''' </summary>
Public Class QCCheckingTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' Each test's constructor resets the shared globals (data directory, user, branch, admin
    ''' flag), since the data classes and procedures read them and tests may run in any order within
    ''' the class. The connect-string call must return 0 before any test touches the database.
    ''' </summary>
    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01" : Common.JS_IsAdmin = True
    End Sub

    ''' <summary>
    ''' The codes of @_CFID matching @_CodeID picked under @_SessionID, as Libs' JS_Session.Save12 saves them (which does
    ''' nothing while the tests run, as in a designer).
    ''' </summary>
    Friend Shared Sub Picked(ByVal _SessionID As String, ByVal _CFID As String, ByVal _CodeID As String)
        ' Saves the pick for user ADMIN with an empty filter and iAllow 1. Callers then pass the
        ' same session ID to a report or search so that it reads these picks; "%" is used to pick
        ' every code.
        Assert.True(Data.JS_fExecuteNonQuery("AP_spSessionList_2Save", {"@SessionID", "@UserID", "@CFID", "@CodeID", "@SQLFillter", "@iAllow"},
                                             {_SessionID, "ADMIN", _CFID, _CodeID, "", 1}, True))
    End Sub

    ''' <summary>A check of @_ItemID with its lines staged under one session, then saved, as QC_frmChecking saves.</summary>
    Private Shared Function Save(ByVal _MRowID As String, ByVal _ItemID As String, ByVal _InvQty As Decimal, ByVal _InvQtyE As Decimal) As QC_clsChecking
        ' One new session ID ties the staged item lines and error lines to the master saved below,
        ' which is given the same SessionID.
        Dim _Session As String = Funs.JS_NewID()
        Dim _Item As New QC_clsCheckingItem With {.MRowID = _MRowID, .SessionID = _Session}
        Dim _Sub As New QC_clsCheckingSub With {.MRowID = _MRowID, .SessionID = _Session}
        ' With a new MRowID these loads find no rows but give the tables their columns, which
        ' NewRow needs.
        _Item.DataLoad() : _Sub.DataLoad()
        Dim _Row As DataRow = _Item.DataList.NewRow()
        ' The item line's RowID is the check's ID plus "D" ("Q1" gives "Q1D"), and the error line
        ' below points back to it through DRowID.
        _Row("RowID") = _MRowID & "D" : _Row("ItemID") = _ItemID : _Row("InvQty") = _InvQty : _Row("InvQtyE") = _InvQtyE : _Row("iRow") = 1
        _Item.DataList.Rows.Add(_Row)
        _Row = _Sub.DataList.NewRow()
        ' The error line's quantity is the item line's error quantity, so a check of 10 with 2 in
        ' error stages one error E1 of 2.
        _Row("RowID") = _MRowID & "S" : _Row("DRowID") = _MRowID & "D" : _Row("ErrorID") = "E1" : _Row("InvQty") = _InvQtyE : _Row("iRow") = 1
        _Sub.DataList.Rows.Add(_Row)
        ' AndAlso saves the error lines only after the item lines saved, and both are staged
        ' before the master save picks them up.
        Assert.True(_Item.DataSave() AndAlso _Sub.DataSave())
        ' The check is charged to vendor NCC1 on account 331 under transaction II; iSave 2 and the
        ' shared SessionID are passed the way the screen passes them.
        Dim _List As New QC_clsChecking With {.MRowID = _MRowID, .DocumentID = _MRowID, .DocumentDate = #12/10/2026#, .MemoVN = "", .MemoEG = "",
            .ObjectID = "NCC1", .DebtAcctID = "331", .BranchID = "CN01", .QCTransID = "II", .AutomaticText = "", .iSave = 2, .SessionID = _Session}
        Assert.True(_List.DataSave())
        Return _List
    End Function

    <Fact>
    Public Sub Checking_IsSavedWithItsItemsAndErrorsPostedAndDeleted()
        Dim _List As QC_clsChecking = Save("Q1", "SPA", 10D, 2D)
        ' Picks every branch under the check's own session before the check is read back.
        Picked(_List.SessionID, "BranchID", "%")
        _List.DataGet("Q1")
        ' The period comes back as the document date's year and month joined by a slash, derived
        ' when the check was saved.
        Assert.Equal("2026/12", _List.PeriodID)
        Assert.Equal("II", _List.QCTransID)
        ' New objects with no SessionID read the saved lines of Q1, not the staged ones.
        Dim _Item As New QC_clsCheckingItem With {.MRowID = "Q1"}
        Dim _Sub As New QC_clsCheckingSub With {.MRowID = "Q1"}
        _Item.DataLoad() : _Sub.DataLoad()
        Assert.Equal(2D, CDec(_Item.DataList.Rows(0)("InvQtyE")))
        Assert.Equal("Q1D", _Sub.DataList.Rows(0)("DRowID"))
        ' Posting through the procedure marks the check posted for ADMIN; the re-read below must
        ' see IsPosted.
        Assert.True(Data.JS_fExecuteNonQuery("QC_spChecking_Post", {"@MRowID", "@IsPosted", "@CreatorID"}, {"Q1", True, "ADMIN"}, True))
        _List.DataGet("Q1")
        Assert.True(_List.IsPosted)
        ' Deleting the check also removes its item lines, which the reload below shows.
        Assert.True(_List.DataDel())
        _Item.DataLoad()
        Assert.Equal(0, _Item.DataList.Rows.Count)
    End Sub

    <Fact>
    Public Sub CheckingScreen_OpensOnThePeriodsChecksWithTheCurrentChecksItems()
        ' Saving Q4 first means at least one check exists for the screen to open on.
        Save("Q4", "SPE", 3D, 1D)
        ' The screen's Load does its real loading only outside design mode. The global is restored
        ' in Finally because other tests expect design mode.
        Common.JS_IsDesignMode = False
        ' What the screen's Load throws reaches the program's handler, which ends the client.
        Dim _Errors As New List(Of Exception)
        ' Exceptions raised on the UI thread are collected here rather than left to the program's
        ' handler, and the handler is removed in Finally.
        Dim _Handler As Threading.ThreadExceptionEventHandler = Sub(o, e) _Errors.Add(e.Exception)
        AddHandler Application.ThreadException, _Handler
        Try
            Using _Form As New QC_frmChecking With {.MenuRun = New JS_MenuRun With {.MenuID = "QCK"}, .MenuAllow = New JS_MenuAllow("QCK")}
                ' Show runs Load, so any exception it raised is already in _Errors when the assert
                ' below runs.
                _Form.Show()
                Assert.Empty(_Errors)
                Const _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
                ' The label is read late-bound through Object and only its Text is used.
                Dim _MRowID As String = CType(GetType(QC_frmChecking).GetProperty("lblMRowID", _Flags).GetValue(_Form, Nothing), Object).Text
                Dim _Items As DataTable = CType(GetType(QC_frmChecking).GetProperty("dgvItem", _Flags).GetValue(_Form, Nothing), JS_GridX).DataSource
                Assert.NotEqual("", _MRowID)
                ' The grid must hold at least one line, and every line must belong to the check
                ' the label shows.
                Assert.True(_Items.Rows.Count > 0 AndAlso _Items.AsEnumerable().All(Function(r) CStr(r("MRowID")) = _MRowID))
            End Using
        Finally
            RemoveHandler Application.ThreadException, _Handler
            Common.JS_IsDesignMode = True
        End Try
    End Sub

    <Fact>
    Public Sub Checking_ReadsTheLinesOfTheDocumentOfTheCheckedTransaction()
        ' Document NK03 is a receipt (II) of vendor NCC3 with two lines, SPC at iRow 0 and SPD at
        ' iRow 1.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO IV_tblIEInventory (MRowID, DocumentID, DocumentDate, TransID, BranchID, ObjectID) VALUES " &
            "('R3', 'NK03', '2026-12-07', 'II', 'CN01', 'NCC3'); INSERT INTO IV_tblIEInventoryDetail (RowID, MRowID, ItemID, InvQty, iRow) VALUES " &
            "('R3a', 'R3', 'SPC', 5, 0), ('R3b', 'R3', 'SPD', 7, 1)"))
        Dim _Lines As DataTable = Data.JS_fReturnDataTable("QC_spCheckingItem_Doc", {"@TransID", "@DocumentID"}, {"II", "NK03"}, True)
        ' The lines come in iRow order, each with the header's ObjectID, and quantities are
        ' formatted without decimals.
        Assert.Equal("NCC3 SPC 5, NCC3 SPD 7", String.Join(", ", _Lines.AsEnumerable().Select(Function(r) String.Format("{0} {1} {2:0}", r("ObjectID"), r("ItemID"), r("InvQty")))))
        ' The same document number under transaction IE gives no rows, so the transaction code
        ' must match as well.
        Assert.Equal(0, Data.JS_fReturnDataTable("QC_spCheckingItem_Doc", {"@TransID", "@DocumentID"}, {"IE", "NK03"}, True).Rows.Count)
    End Sub

    <Fact>
    Public Sub CheckingStatus_SetsEachReceivedItemAgainstWhatTheChecksTook()
        ' The check takes 4 of SPB, 1 of them in error.
        Save("Q2", "SPB", 4D, 1D)
        ' SPB is received as 6 on R1 (II) and issued as 9 on R2 (IE); only transaction II is
        ' picked below.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO IV_tblIEInventory (MRowID, DocumentID, DocumentDate, TransID, BranchID, ObjectID) VALUES " &
            "('R1', 'NK01', '2026-12-05', 'II', 'CN01', 'NCC1'), ('R2', 'XK01', '2026-12-06', 'IE', 'CN01', 'NCC1'); " &
            "INSERT INTO IV_tblIEInventoryDetail (RowID, MRowID, ItemID, InvQty) VALUES ('R1a', 'R1', 'SPB', 6), ('R2a', 'R2', 'SPB', 9)"))
        Dim _FR As New JS_MenuRun With {.SessionID = Funs.JS_NewID(), .Date1 = #12/1/2026#, .Date2 = #12/31/2026#, .ObjectID = "%"}
        Picked(_FR.SessionID, "BranchID", "%")
        Picked(_FR.SessionID, "TransID", "II")
        Using _Form As New QC_rptCheckingStatus
            ' RunSP is private and is called by reflection with the filled JS_MenuRun, as the
            ' report's run would pass it.
            Assert.True(CBool(GetType(QC_rptCheckingStatus).GetMethod("RunSP", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(_Form, {_FR})))
        End Using
        ' The report writes to a table named from JS_OutputName, read here as plain SQL.
        Dim _Status As DataRow = Data.JS_fReturnDataTable("SELECT * FROM [z" & Common.JS_OutputName & "_QC_tmpCheckingStatus]", False).Rows(0)
        Assert.Equal("SPB", _Status("ItemID"))
        ' Only the receipt's 6 counts; the issue of 9 under IE is left out by the TransID pick.
        Assert.Equal(6D, CDec(_Status("InvQty")))
        Assert.Equal(1D, CDec(_Status("ErrorQty")))
        ' Unchecked quantity is received minus checked: 6 − 4 = 2, with the 1 error reported
        ' apart.
        Assert.Equal(2D, CDec(_Status("UnCheckQty")))
    End Sub

    <Fact>
    Public Sub CheckingCate_DeleteLogsTheCodeOfTheDeletedCategory()
        ' Two categories are inserted, so the deleted one must be picked out by position and not
        ' by being the only row.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO QC_tblCheckingCate (CateID, CateName1) VALUES ('DC1', 'DC1'), ('DC2', 'DC2')"))
        Const _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Using _Form As New QC_frmCheckingCate With {.MenuID = "QCC"}
            Dim _List As QC_clsCheckingCate = GetType(QC_frmCheckingCate).GetField("_List", _Flags).GetValue(_Form)
            ' The load is limited to the two DC rows, which leaves DC1 first and current after
            ' Bind.
            _List.DataLoad(" WHERE CateID LIKE 'DC%'")
            _Form.CreateControl()
            GetType(QC_frmCheckingCate).GetMethod("Bind", _Flags).Invoke(_Form, Nothing)
            ' The delete handler is called with a null sender and works on the current row.
            GetType(QC_frmCheckingCate).GetMethod("JS_ActionBar1_DeleteClick", _Flags).Invoke(_Form, {Nothing, EventArgs.Empty})
        End Using
        ' Only the newest log row for this menu and action is read (highest RowID), and its
        ' EntryID must be the code of the current row, DC1.
        Assert.Equal("DC1", CStr(Data.JS_fReturn1Value("SELECT TOP 1 EntryID FROM UT_tblAuditLog WHERE MenuID = 'QCC' AND ActionID = 'Delete' ORDER BY RowID DESC", False)))
    End Sub
End Class
