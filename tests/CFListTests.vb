Imports System.Reflection
Imports System.Windows.Forms
Imports Cyvotor.CF
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' 001_CyvotorCF's master lists against the SQL Server stand-in, through their screens' own handlers and data classes:
''' a list kept by its buttons, the item list's rules, an item's names by customer, the rights on objects that the
''' object cache reads, the setup, the cost import and the list print.
''' </summary>
Public Class CFListTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so this runs before every one. DataDirectory is
    ''' set before the connection string is built, and the test stops at once unless
    ''' JS_sConnectString returns 0. The user, branch and admin flag go into Common's shared fields,
    ''' which the screens and procedures read, so they are set before any form opens.
    ''' </summary>
    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01" : Common.JS_IsAdmin = True
        Common.JS_IsDesignMode = False
    End Sub

    ''' <summary>
    ''' Runs after every test and sets the shared JS_IsDesignMode flag back to True, undoing the
    ''' constructor.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Common.JS_IsDesignMode = True
    End Sub

    ''' <summary>
    ''' Instance members of either visibility, so the reflection below reaches the forms' private
    ''' handlers, fields and properties.
    ''' </summary>
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>
    ''' Searches the whole control tree, nested containers included, and takes the first match; an
    ''' unknown name gives an empty array, so indexing it throws.
    ''' </summary>
    Private Shared Function Ctl(ByVal _Form As Form, ByVal _Name As String) As Control
        Return _Form.Controls.Find(_Name, True)(0)
    End Function

    ''' <summary>An action bar button's handler, as its click raises it.</summary>
    Private Shared Sub Press(ByVal _Form As Form, ByVal _Handler As String)
        ' An unknown handler name makes GetMethod return Nothing, and Invoke then throws. DoEvents
        ' pumps the queued window messages so work the handler posted is done before the test
        ' asserts.
        _Form.GetType().GetMethod(_Handler, Flags).Invoke(_Form, New Object() {Nothing, EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The rights are checked first, and MenuAllow is set in the initializer before Show raises the
    ''' form's load. The caller owns the shown form, so each test opens it in a Using block.
    ''' </summary>
    Friend Shared Function Open(Of T As {JS_Form, New})(ByVal _MenuID As String) As T
        Dim _Allow As New JS_MenuAllow(_MenuID)
        Assert.True(_Allow.Allow())
        Dim _Form As New T With {.MenuAllow = _Allow}
        _Form.Show()
        Application.DoEvents()
        Return _Form
    End Function

    ''' <summary>
    ''' Runs plain SQL text, which these tests mark with False; the stored procedure calls pass
    ''' True.
    ''' </summary>
    Private Shared Function Rows(ByVal _SQL As String) As DataRowCollection
        Return Data.JS_fReturnDataTable(_SQL, False).Rows
    End Function

    <Fact>
    Public Sub ObjectList_KeepsWhatWasTypedBeforeTheBarsSaveOnScreenAndInTheNextSave()
        Using _Form As CF_frmObjectList = Open(Of CF_frmObjectList)("CFO")
            ' The bar's own Lưu: the boxes typed into are not validated into the row, as a click on the bar leaves them.
            Dim _Bar As JS_ActionBar = Ctl(_Form, "JS_ActionBar1")
            ' Reaches the bar's private click handler by reflection, so the save takes the bar's
            ' route and not the form's SaveClick handler that Press calls.
            Dim _Save As Action = Sub()
                                      _Bar.GetType().GetMethod("btnSave_Click", Flags).Invoke(_Bar, New Object() {Nothing, EventArgs.Empty})
                                      Application.DoEvents()
                                  End Sub
            Press(_Form, "JS_ActionBar1_AddClick")
            Ctl(_Form, "txtObjectID").Text = "KH-B"
            Ctl(_Form, "txtObjectName").Text = "Khach B"
            Ctl(_Form, "txtAddress").Text = "Q3"
            _Save()
            ' In these tests Status 1 follows a completed save or an undo, and 2 follows a refused
            ' save or a copy not yet saved.
            Assert.Equal(CByte(1), _Form.Status)
            Assert.Equal("Q3", Ctl(_Form, "txtAddress").Text)
            ' Only the name changes in this edit, so the second save must still carry the address
            ' typed before the first save.
            Press(_Form, "JS_ActionBar1_EditClick")
            Ctl(_Form, "txtObjectName").Text = "Khach BB"
            _Save()
        End Using
        ' Read after the form is disposed; both columns are joined so one assert checks name and
        ' address together.
        Dim _Saved As DataRow = Rows("SELECT ObjectName, Address FROM CF_tblObjectList WHERE ObjectID='KH-B'")(0)
        Assert.Equal("Khach BB Q3", _Saved("ObjectName") & " " & _Saved("Address"))
    End Sub

    <Fact>
    Public Sub StoreList_AddsEditsDeletesAndRefusesAnEmptyCode()
        Using _Form As CF_frmStoreList = Open(Of CF_frmStoreList)("CFS")
            ' K02 is added last, so it is the current row for the Edit and Delete that follow.
            For Each _ID As String In {"K01", "K02"}
                ' The second Add binds a new row while the first is on screen: its empty number and check leave the boxes as they are.
                Press(_Form, "JS_ActionBar1_AddClick")
                Ctl(_Form, "txtStoreID").Text = _ID
                Ctl(_Form, "txtStoreName").Text = "Kho " & _ID
                CType(Ctl(_Form, "nudiStore"), JS_NumericUpDown).Value = 2
                Press(_Form, "JS_ActionBar1_SaveClick")
                Assert.Equal(CByte(1), _Form.Status)
            Next
            Press(_Form, "JS_ActionBar1_EditClick")
            Ctl(_Form, "txtStoreName").Text = "Kho hai"
            Press(_Form, "JS_ActionBar1_SaveClick")
            Assert.Equal("Kho hai", Rows("SELECT StoreName FROM CF_tblStoreList WHERE StoreID='K02'")(0)(0))

            ' Delete acts on K02, the current row; the final count of one shows that neither it
            ' nor the refused blank row stayed.
            Press(_Form, "JS_ActionBar1_DeleteClick")
            Press(_Form, "JS_ActionBar1_AddClick")
            Ctl(_Form, "txtStoreName").Text = "Kho rong"
            Press(_Form, "JS_ActionBar1_SaveClick")
            Assert.Equal(CByte(2), _Form.Status)
            Assert.Equal("Dữ liệu này bắt buộc nhập.", Common.AP_Err.GetError(Ctl(_Form, "txtStoreID")))
            ' Undo reads the list again while the unsaved row is current.
            Press(_Form, "JS_ActionBar1_UndoClick")
            Assert.Equal(CByte(1), _Form.Status)
        End Using
        ' The whole table is read, so rows left by another test sharing the fixture's store would
        ' change the count.
        Dim _Saved As DataRowCollection = Rows("SELECT StoreID, iStore, BranchID FROM CF_tblStoreList")
        Assert.Equal(1, _Saved.Count)
        Assert.Equal("K01", _Saved(0)("StoreID"))
        Assert.Equal(2, CInt(_Saved(0)("iStore")))
        ' A new store starts in the signed-in branch.
        Assert.Equal("CN01", _Saved(0)("BranchID"))
    End Sub

    ''' <summary>
    ''' The code contains a quote mark, so DataSave, DataExists, DataGet and DataDel must each
    ''' handle it for the round trip to pass.
    ''' </summary>
    <Fact>
    Public Sub PackList_DataClassSavesFindsAndDeletesByCode()
        Dim _Pack As New CF_clsPackList With {.PackID = "P'1", .PackName1 = "Thùng 24", .PackName2 = "", .iPack = 24, .PackText1 = "",
                                             .PackText2 = "", .PackText3 = "", .IsLocked = False}
        Assert.True(_Pack.DataSave())
        Assert.True(_Pack.DataExists("P'1"))
        Dim _Read As New CF_clsPackList
        _Read.DataGet("P'1")
        Assert.Equal("Thùng 24", _Read.PackName1)
        Assert.Equal(CByte(24), _Read.iPack)
        ' The instance that only read the row deletes it, and the original instance then finds
        ' nothing, so both go by the code.
        Assert.True(_Read.DataDel())
        Assert.False(_Pack.DataExists("P'1"))
    End Sub

    <Fact>
    Public Sub ItemList_TakesItsGroupMakesTheNextCodeKeepsBothFactorsOrOneUnitAndRefusesATakenCode()
        ' Group BIA gives CHAI as the inventory unit, THUNG as the volume unit, iItem 2 and a code
        ' length of 7; BIA-004 is the group's highest code.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblUMList (UMID, UMName) VALUES ('CHAI', N'Chai'), ('THUNG', N'Thùng'); " &
            "INSERT INTO CF_tblItemGrpList (ItemGrpID, ItemGrpName, InvUMID, VolUMID, iItem, iLength, DashText, IsUseGrpID, IsAutoByGrpID, IsUseGrpName) " &
            "VALUES ('BIA', N'Bia', 'CHAI', 'THUNG', 2, 7, '-', 1, 1, 1); INSERT INTO CF_tblItemList (ItemID, ItemName, ItemGrpID) VALUES ('BIA-004', N'Bia cũ', 'BIA')"))
        Using _Form As CF_frmItemList = Open(Of CF_frmItemList)("CFI")
            Press(_Form, "JS_ActionBar1_AddClick")
            CType(Ctl(_Form, "cmbItemGrpID"), JS_ComboEx).Text = "BIA"
            ' Picking the group fills the volume unit; the saved row later also shows the group's
            ' inventory unit and iItem.
            Assert.Equal("THUNG", Ctl(_Form, "cmbVolUMID").Text)
            CType(Ctl(_Form, "cmbItemGrpID2"), JS_ComboEx).Text = "BIA"
            Ctl(_Form, "txtItemName").Text = "lon 330ml"
            Press(_Form, "btnCreate_Click")
            ' The prefix is BIA- and the highest number is 4, so 5 is padded to the length of 7:
            ' BIA-005. The name gains the group name in front.
            Assert.Equal("BIA-005", Ctl(_Form, "txtID").Text)
            Assert.Equal("Bia lon 330ml", Ctl(_Form, "txtItemName").Text)
            ' Only Factor2 is set; the saved Factor1 is its inverse, 1/24 = 0.0416666… rounded to
            ' 0.041667.
            CType(Ctl(_Form, "nudFactor2"), JS_NumericUpDown).Value = 24
            Press(_Form, "JS_ActionBar1_SaveClick")
            Assert.Equal(CByte(1), _Form.Status)

            ' Items of one unit only: the first saved with it as its second unit, which the documents' lines compare; the
            ' second refused for its taken code.
            For Each _New As String() In {New String() {"LE-1", "Chai lẻ", "1"}, New String() {"BIA-005", "trùng mã", "2"}}
                Press(_Form, "JS_ActionBar1_AddClick")
                Ctl(_Form, "txtID").Text = _New(0)
                Ctl(_Form, "txtItemName").Text = _New(1)
                CType(Ctl(_Form, "cmbInvUMID"), JS_ComboEx).Text = "CHAI"
                Press(_Form, "JS_ActionBar1_SaveClick")
                ' The expected Status is each row's third string, so LE-1 expects a completed save
                ' and BIA-005 a refusal.
                Assert.Equal(CByte(_New(2)), _Form.Status)
            Next
            ' The error belongs to the second row, the duplicate BIA-005.
            Assert.Equal("Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.", Common.AP_Err.GetError(Ctl(_Form, "txtID")))
        End Using
        Dim _Item As DataRow = Rows("SELECT * FROM CF_tblItemList WHERE ItemID='BIA-005'")(0)
        Assert.Equal("CHAI", _Item("InvUMID"))
        Assert.Equal(2, CInt(_Item("iItem")))
        Assert.Equal(0.041667D, CDec(_Item("Factor1")))
        Assert.Equal(24D, CDec(_Item("Factor2")))
        ' LE-1 has CHAI in both unit columns, with a factor of 1.
        _Item = Rows("SELECT * FROM CF_tblItemList WHERE ItemID='LE-1'")(0)
        Assert.Equal("CHAI", _Item("VolUMID"))
        Assert.Equal(1D, CDec(_Item("Factor1")))
    End Sub

    <Fact>
    Public Sub ItemDelete_DropsTheItemsFactorsPropertiesCustomerNamesAndPictures()
        ' X1 and X2 each get an item row and a factor row; only X1 also gets property,
        ' customer-name and picture rows.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblItemList (ItemID, ItemName) VALUES ('X1', N'Xóa'), ('X2', N'Giữ'); " &
            "INSERT INTO CF_tblItemFactor (ItemID, UMID, Factor) VALUES ('X1', 'LOC', 6), ('X2', 'LOC', 6); INSERT INTO CF_tblItemPro (ItemID) VALUES ('X1'); " &
            "INSERT INTO CF_tblItemCus (ItemID, ObjectID) VALUES ('X1', 'KH'); INSERT INTO CF_tblItemPicture (RowID, ItemID) VALUES ('PX1', 'X1')"))
        ' True marks a stored procedure, with parameter names and values passed as parallel
        ' arrays.
        Assert.True(Data.JS_fExecuteNonQuery("CF_spItemList_Del", {"@ItemID"}, {"X1"}, True))
        ' The five counts of X1's rows are summed, so one zero proves every table is clear of it;
        ' X2's factor row must survive.
        Assert.Equal(0, CInt(Rows("SELECT (SELECT COUNT(*) FROM CF_tblItemList WHERE ItemID='X1') + (SELECT COUNT(*) FROM CF_tblItemFactor WHERE ItemID='X1') " &
            "+ (SELECT COUNT(*) FROM CF_tblItemPro WHERE ItemID='X1') + (SELECT COUNT(*) FROM CF_tblItemCus WHERE ItemID='X1') " &
            "+ (SELECT COUNT(*) FROM CF_tblItemPicture WHERE ItemID='X1')")(0)(0)))
        Assert.Equal(1, CInt(Rows("SELECT COUNT(*) FROM CF_tblItemFactor WHERE ItemID='X2'")(0)(0)))
    End Sub

    <Fact>
    Public Sub ItemCus_SavedRowsReplaceTheItemsRowsAndDeleteDropsThem()
        ' One object keeps ItemID and SessionID across both passes; the second pass saves only KH2
        ' with a new code, and the end shows it replaced the first pass's two rows.
        Dim _Cus As New CF_clsItemCus With {.ItemID = "BIA-1", .SessionID = "S-CUS"}
        For Each _Rows As String()() In {New String()() {New String() {"KH1", "A-1"}, New String() {"KH2", "B-1"}}, New String()() {New String() {"KH2", "B-2"}}}
            _Cus.Data_Get()
            _Cus.DataList.Clear()
            For Each _Row As String() In _Rows
                ' Values fill DataList's columns by position: the first is read back as ObjectID
                ' and the third as OItemID.
                _Cus.DataList.Rows.Add(_Row(0), Nothing, _Row(1))
            Next
            ' The rows are staged under the session before DataSave writes them; afterwards
            ' CF_tblItemCusTmp must be empty.
            Assert.True(_Cus.TmpSave())
            Assert.True(_Cus.DataSave())
        Next
        _Cus.Data_Get()
        Assert.Equal({"KH2|B-2"}, _Cus.DataList.AsEnumerable().Select(Function(r) r("ObjectID") & "|" & r("OItemID")))
        Assert.Equal(0, CInt(Rows("SELECT COUNT(*) FROM CF_tblItemCusTmp")(0)(0)))
        Assert.True(_Cus.DataDel())
        _Cus.Data_Get()
        Assert.Equal(0, _Cus.DataList.Rows.Count)
    End Sub

    <Fact>
    Public Sub ObjectRights_SavedPerObjectDecideWhatTheCacheGivesAUserAndItsGroup()
        ' NV2 belongs to the group NHOM; O1 has no user and O2 is assigned to NV1.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblUserList (UserID, UserName, UserPass, UserSalt, IsAdmin, IsGroup, BranchID) VALUES " &
            "('NV1', N'Nhân viên', 'x', 'x', 0, 0, 'CN01'), ('NHOM', N'Nhóm', 'x', 'x', 0, 1, 'CN01'), ('NV2', N'Nhân viên 2', 'x', 'x', 0, 0, 'CN01'); " &
            "INSERT INTO AP_tblUserMap (UserID, GroupID) VALUES ('NV2', 'NHOM'); INSERT INTO CF_tblObjectList (ObjectID, ObjectName, UserID) VALUES " &
            "('O1', N'Khách 1', ''), ('O2', N'Khách 2', 'NV1')"))
        ' O1 through its rights screen: NV1 may neither read nor write it, the group may write it.
        Using _Form As New CF_frmUserAllow2 With {.CFID = "CFO", .CodeID = "O1", .MenuAllow = New JS_MenuAllow("CFO")}
            _Form.Show()
            Application.DoEvents()
            ' The screen's rights table is the private field _dt; changing its rows directly
            ' changes what the save writes.
            Dim _Users As DataTable = CType(GetType(CF_frmUserAllow2).GetField("_dt", Flags).GetValue(_Form), DataTable)
            Dim _NV1 As DataRow = _Users.AsEnumerable().Single(Function(r) r("UserID").Equals("NV1"))
            _NV1("IsRead") = False : _NV1("IsWrite") = False
            _Users.AsEnumerable().Single(Function(r) r("UserID").Equals("NHOM"))("IsWrite") = True
            Press(_Form, "JS_ActionBar1_SaveClick")
        End Using
        ' Two rows for O1 are expected after the save, matching the two users changed on the
        ' screen.
        Assert.Equal(2, CInt(Rows("SELECT COUNT(*) FROM AP_tblUserAllow WHERE CFID='CFO' AND CodeID='O1'")(0)(0)))

        ' Each object becomes its code followed by 1 or 0 for IsRead and then IsWrite, so O1:00
        ' means neither right.
        Dim _Rights = Function(_UserID As String) Data.JS_fReturnDataTable("CF_spObjectList_Get", {"@UserID", "@Where"}, {_UserID, " WHERE (ObjectID IN ('O1','O2'))"}, True) _
            .AsEnumerable().Select(Function(r) r("ObjectID") & ":" & If(r.Field(Of Boolean)("IsRead"), 1, 0) & If(r.Field(Of Boolean)("IsWrite"), 1, 0)).ToArray()
        Assert.Equal({"O1:00", "O2:11"}, _Rights("NV1"))
        ' O2 is assigned to NV1: another user reads it only; the group's row on O1 reaches its member.
        Assert.Equal({"O1:11", "O2:10"}, _Rights("NV2"))
        ' The admin has no saved rows and still gets read and write on both objects.
        Assert.Equal({"O1:11", "O2:11"}, _Rights("ADMIN"))
    End Sub

    <Fact>
    Public Sub Setup_ShowsItsBoxesAndSavesThemForTheOtherParts()
        Using _Form As CF_frmSetup = Open(Of CF_frmSetup)("CS")
            ' FindForm confirms the box sits on this form instance, so the edits reach the screen
            ' that saves.
            Dim _Color As CheckBox = CType(Ctl(_Form, "chkIsColor"), CheckBox)
            Assert.Same(_Form, _Color.FindForm())
            Press(_Form, "JS_ActionBar1_EditClick")
            _Color.Checked = True
            CType(Ctl(_Form, "nudDecQty"), JS_NumericUpDown).Value = 3
            Press(_Form, "JS_ActionBar1_SaveClick")
        End Using
        ' A fresh JS_APSetup, made after the form is disposed, reads the saved values back.
        Dim _AP As New JS_APSetup
        Assert.True(_AP.IsColor)
        Assert.Equal(3, CInt(_AP.DecQty))
    End Sub

    <Fact>
    Public Sub CostImport_AddsNewCodesRenamesKnownOnesAndSkipsRowsWithoutACode()
        ' The import reads a table named from z, the output name and _CostList, bracketed so the
        ' name is one identifier.
        Dim _Sheet As String = "[z" & Common.JS_OutputName & "_CostList]"
        ' C1 exists with an old name; the sheet renames it, adds C2 under parent C1 and has one
        ' row with no code.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblCostList (CostID, CostName) VALUES ('C1', N'Cũ'); CREATE TABLE " & _Sheet &
            " (CostID nvarchar(4000), CostName nvarchar(4000), ParentID nvarchar(4000)); INSERT INTO " & _Sheet &
            " VALUES ('C1', N'Mới', NULL), ('C2', N'Phí 2', 'C1'), (NULL, N'Bỏ', NULL)"))
        Dim _List As DataTable = Data.JS_fReturnDataTable("CF_spCostList_Imp", {"@CreatorID", "@OutputName"}, {Common.JS_UserID, Common.JS_OutputName}, True)
        ' JS_fIsNull turns C1's null ParentID into an empty string, hence the trailing space; the
        ' row without a code is absent.
        Assert.Equal({"C1 Mới ", "C2 Phí 2 C1"}, _List.AsEnumerable().Select(Function(r) r("CostID") & " " & r("CostName") & " " & Funs.JS_fIsNull(r("ParentID"), "")))
    End Sub

    <Fact>
    Public Sub Print_ShowsTheListsRowsInItsLayout()
        ' VCB is inserted before ACB, so the grid's order comes from the ORDER BY in the viewer's
        ' SQL.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblBankList (BankID, BankName) VALUES ('VCB', N'Ngoại thương'), ('ACB', N'Á Châu')"))
        Using _Viewer As New Cyvotor.FR.FR_frmFRViewer With {.FR_Info = New JS_MenuRun With {.ReportID = "CFB", .ModuleID = "CF",
                                                                                             .SQL = "SELECT * FROM CF_tblBankList ORDER BY BankID"}}
            _Viewer.Show()
            Application.DoEvents()
            ' The grid is the only DataGridView on the CYVOTOR page of the only TabControl under
            ' PreviewControl1.
            Dim _Grid As DataGridView = _Viewer.Controls.Find("PreviewControl1", True)(0).Controls.OfType(Of TabControl)().Single() _
                .TabPages.Cast(Of TabPage)().Single(Function(p) p.Text = "CYVOTOR").Controls.OfType(Of DataGridView)().Single()
            Assert.Equal({"ACB", "VCB"}, CType(_Grid.DataSource, DataTable).AsEnumerable().Select(Function(r) r("BankID")))
        End Using
    End Sub

    ' CF_frmCostList: after a delete the table still holds the deleted row, so table indexes are no binding positions.
    <Fact>
    Public Sub CostList_AfterADeleteTheTreeAndCopyTakeTheChosenCode()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblCostList (CostID, CostName) VALUES ('A1', N'Phí 1'), ('A2', N'Phí 2'), ('A3', N'Phí 3')"))
        Using _Form As CF_frmCostList = Open(Of CF_frmCostList)("CFC")
            ' bds is a non-public property read by reflection; Find gives A1's position in the
            ' binding's list, which makes A1 current for Delete.
            Dim _Bds As BindingSource = _Form.GetType().GetProperty("bds", Flags).GetValue(_Form)
            _Bds.Position = _Bds.Find("CostID", "A1")
            Press(_Form, "JS_ActionBar1_DeleteClick")
            ' A double click on the tree's node moves to its code.
            Dim _Node As DevComponents.AdvTree.Node = CType(_Form.GetType().GetProperty("nodHome", Flags).GetValue(_Form), DevComponents.AdvTree.Node) _
                .Nodes.Cast(Of DevComponents.AdvTree.Node)().Single(Function(n) n.Name = "A3")
            ' The handler gets a null sender and mouse arguments carrying only the A3 node.
            _Form.GetType().GetMethod("tvTree_NodeDoubleClick", Flags).Invoke(_Form, New Object() {Nothing, New DevComponents.AdvTree.TreeNodeMouseEventArgs(_Node)})
            Assert.Equal("A3", Ctl(_Form, "txtCostID").Text)
            ' Copy takes the code on screen.
            Dim _Item As New DevComponents.DotNetBar.ButtonItem With {.Tag = "Copy"}
            ' The item's Tag names the action, and the item itself is passed as the sender.
            _Form.GetType().GetMethod("JS_ActionBar1_SubItemClick", Flags).Invoke(_Form, New Object() {_Item, EventArgs.Empty})
            Assert.Equal(CByte(2), _Form.Status)
            Assert.Equal("A3 Phí 3", Ctl(_Form, "txtCostID").Text & " " & Ctl(_Form, "txtCostName").Text)
        End Using
        ' The import's test reads the whole list.
        Assert.True(Data.JS_fExecuteNonQuery("DELETE FROM CF_tblCostList WHERE CostID IN ('A2', 'A3')"))
    End Sub
    ' CF_frmCostList's Add and the list screens' Add and Copy (Libs.JS_fViewIndex): on a list sorted by its
    ' code the new blank row sorts first, not last.
    <Fact>
    Public Sub CostList_AddOnAListSortedByCodeShowsTheNewBlankCode()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblCostList (CostID, CostName) VALUES ('B1', N'Phí 1'), ('B2', N'Phí 2')"))
        Using _Form As CF_frmCostList = Open(Of CF_frmCostList)("CFC")
            Dim _Bds As BindingSource = _Form.GetType().GetProperty("bds", Flags).GetValue(_Form)
            _Bds.Sort = "CostID"
            Press(_Form, "JS_ActionBar1_AddClick")
            ' The current row must be the Added one, not B1, and its code box must be empty.
            Assert.Equal(DataRowState.Added, CType(_Bds.Current, DataRowView).Row.RowState)
            Assert.Equal("", Ctl(_Form, "txtCostID").Text)
        End Using
        Assert.True(Data.JS_fExecuteNonQuery("DELETE FROM CF_tblCostList WHERE CostID IN ('B1', 'B2')"))
    End Sub
End Class
