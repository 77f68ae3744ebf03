Imports System.Reflection
Imports Cyvotor.AP
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' 023_CyvotorAP's screens as the menu opens them, against the SQL Server stand-in: the HRM setup [ARS], the branch
''' list kept by its buttons, a new profile's data book, its accounts and store a purchase takes [APF], the setup saved with the
''' seed's base currency and opening period [AS], each branch's signers [ASG], the rights copied to another user, the approvers of a document type, a
''' layout's description changed in the report manager [RPT] and its list narrowed by its filter row.
''' </summary>
Public Class APTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    ''' <summary>
    ''' Runs before each test, since xUnit builds a new instance per test. It points DataDirectory
    ''' at the fixture's store folder, checks that JS_sConnectString returns 0, and sets the shared
    ''' Common session to ADMIN on CN01 with admin rights.
    ''' </summary>
    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01" : Common.JS_IsAdmin = True
        Common.JS_IsDesignMode = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Common.JS_IsDesignMode = True
    End Sub

    ''' <summary>
    ''' Includes Public as well as NonPublic, so Member and Press find a control or handler whatever
    ''' its access.
    ''' </summary>
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>
    ''' Visual Basic exposes a WithEvents control field as a property, so a screen's controls are
    ''' read with GetProperty by their designer names.
    ''' </summary>
    Private Shared Function Member(ByVal _Obj As Object, ByVal _Name As String) As Object
        Return _Obj.GetType().GetProperty(_Name, Flags).GetValue(_Obj, Nothing)
    End Function

    ''' <summary>A handler of the screen, as its button or grid raises it.</summary>
    Private Shared Sub Press(ByVal _Form As Form, ByVal _Handler As String)
        _Form.GetType().GetMethod(_Handler, Flags).Invoke(_Form, New Object() {Nothing, EventArgs.Empty})
        ' Lets any window messages the handler queued run before the test reads the screen.
        Application.DoEvents()
    End Sub

    Private Shared Function Rows(ByVal _SQL As String) As DataRowCollection
        Return Data.JS_fReturnDataTable(_SQL, False).Rows
    End Function

    <Fact>
    Public Sub HRSetup_LoadsTheSettingsAndSavesWhatWasEdited()
        ' Lookup rows give the codes of iDayOff, iUF and iPITFree their names, which the screen
        ' shows beside each code.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblSystemList (FillterID, CodeID, CodeName) VALUES " &
                                             "('iDayOff', '0', N'Chủ nhật'), ('iDayOff', '1', N'Thứ bảy và Chủ nhật'), " &
                                             "('iUF', '0', N'Theo tỷ lệ'), ('iPITFree', '0', N'Không miễn thuế')"))
        Assert.True(Data.JS_fExecuteNonQuery("UPDATE HR_tblSetup SET VLYearBal=2012"))
        Using _Form As New HR_frmSetup With {.MenuRun = New JS_MenuRun With {.MenuID = "ARS"}}
            _Form.Show()
            Application.DoEvents()
            ' txtiDayOff shows the name of the stored code; choosing code 1 in cmbiDayOff swaps in
            ' that code's name.
            Assert.Equal("Chủ nhật", CType(Member(_Form, "txtiDayOff"), JS_TextBox).Text)
            ' The action bar's Status is set straight to 3 before the edits; a successful save
            ' brings the form back to 1.
            CType(Member(_Form, "JS_ActionBar1"), JS_ActionBar).Status = 3
            CType(Member(_Form, "nudWorkHour"), JS_NumericUpDown).Value = 7.5D
            CType(Member(_Form, "cmbiDayOff"), JS_ComboEx).Text = "1"
            Assert.Equal("Thứ bảy và Chủ nhật", CType(Member(_Form, "txtiDayOff"), JS_TextBox).Text)
            GetType(HR_frmSetup).GetMethod("JS_ActionBar1_SaveClick", Flags).Invoke(_Form, New Object() {Nothing, EventArgs.Empty})
            Assert.Equal(CByte(1), _Form.Status)
        End Using
        ' The active setup row holds the edited 7.5 working hours and day-off code 1.
        Dim _Row As DataRow = Data.JS_fReturnDataTable("SELECT WorkHour, iDayOff FROM HR_tblSetup WHERE (IsActive=1)", False).Rows(0)
        Assert.Equal(7.5D, CDec(_Row("WorkHour")))
        Assert.Equal(1, CInt(_Row("iDayOff")))
    End Sub

    <Fact>
    Public Sub BranchList_AddsEditsDeletesAndRefusesAnEmptyOrTakenCode()
        Using _Form As New AP_frmBranchList With {.MenuAllow = New JS_MenuAllow("AB")}
            _Form.Show()
            Application.DoEvents()
            ' Adds CN02 and CN03 in turn; each save returns the form to Status 1.
            For Each _ID As String In {"CN02", "CN03"}
                Press(_Form, "JS_ActionBar1_AddClick")
                CType(Member(_Form, "txtBranchID"), JS_TextBox).Text = _ID
                CType(Member(_Form, "txtBranchName"), JS_TextBox).Text = "Chi nhánh " & _ID
                Press(_Form, "JS_ActionBar1_SaveClick")
                Assert.Equal(CByte(1), _Form.Status)
            Next
            ' Edit and Delete act on the current row, the last one added, CN03: it is locked, the
            ' stored IsLocked is checked, and then it is deleted.
            Press(_Form, "JS_ActionBar1_EditClick")
            CType(Member(_Form, "chkIsLocked"), JS_CheckBox).Checked = True
            Press(_Form, "JS_ActionBar1_SaveClick")
            Assert.True(CBool(Rows("SELECT IsLocked FROM AP_tblBranchList WHERE BranchID='CN03'")(0)(0)))
            Press(_Form, "JS_ActionBar1_DeleteClick")

            ' Saving an empty new row sets the required-field error on txtBranchID. Saving with
            ' the taken code CN02 is refused and keeps Status 2, and Undo then drops the unsaved
            ' row.
            Press(_Form, "JS_ActionBar1_AddClick")
            Press(_Form, "JS_ActionBar1_SaveClick")
            Assert.Equal("Dữ liệu này bắt buộc nhập.", Common.AP_Err.GetError(CType(Member(_Form, "txtBranchID"), JS_TextBox)))
            CType(Member(_Form, "txtBranchID"), JS_TextBox).Text = "CN02"
            CType(Member(_Form, "txtBranchName"), JS_TextBox).Text = "Trùng"
            Press(_Form, "JS_ActionBar1_SaveClick")
            Assert.Equal(CByte(2), _Form.Status)
            Press(_Form, "JS_ActionBar1_UndoClick")
        End Using
        ' Only CN02 remains besides CN01, with its name and with CreatorID taken from
        ' Common.JS_UserID.
        Dim _Saved As DataRowCollection = Rows("SELECT BranchID, BranchName, CreatorID FROM AP_tblBranchList WHERE BranchID <> 'CN01'")
        Assert.Equal(1, _Saved.Count)
        Assert.Equal("Chi nhánh CN02", _Saved(0)("BranchName"))
        Assert.Equal("ADMIN", _Saved(0)("CreatorID"))
    End Sub

    <Fact>
    Public Sub ProfileList_ANewProfileKeepsItsDocumentsInTheBookTheReportsRead()
        Using _Form As New AP_frmProfileList With {.MenuAllow = New JS_MenuAllow("APF")}
            _Form.Show()
            Application.DoEvents()
            ' A new profile of transaction type IE; after saving, its stored iData is 1.
            Press(_Form, "JS_ActionBar1_AddClick")
            CType(Member(_Form, "txtProfileID"), JS_TextBox).Text = "IE09"
            CType(Member(_Form, "txtProfileName"), JS_TextBox).Text = "Xuất kho"
            CType(Member(_Form, "cmbTransID"), JS_ComboEx).Text = "IE"
            Press(_Form, "JS_ActionBar1_SaveClick")
            Assert.Equal(CByte(1), _Form.Status)
        End Using
        Assert.Equal(1, CInt(Rows("SELECT iData FROM AP_tblProfileList WHERE ProfileID='IE09'")(0)(0)))
    End Sub

    <Fact>
    Public Sub ProfileList_RefusesOneWithNoTransactionAndSavesTheAccountsAndStoreAPurchaseTakes()
        ' Seeds a VAT account (IsVAT 1), a non-VAT account used for import tax, and a store in
        ' branch CN01.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblAccountList (AccountID, AccountName, IsVAT) VALUES ('1331', N'Thuế vào', 1), " &
                                             "('3333', N'Thuế nhập khẩu', 0); INSERT INTO CF_tblStoreList (StoreID, StoreName, BranchID) VALUES ('KP', N'Kho', 'CN01')"))
        Using _Form As New AP_frmProfileList With {.MenuAllow = New JS_MenuAllow("APF")}
            _Form.Show()
            Application.DoEvents()
            Press(_Form, "JS_ActionBar1_AddClick")
            CType(Member(_Form, "txtProfileID"), JS_TextBox).Text = "PI09"
            CType(Member(_Form, "txtProfileName"), JS_TextBox).Text = "Mua hàng"
            CType(Member(_Form, "cmbVATAcctID"), JS_ComboEx).Text = "1331"
            CType(Member(_Form, "cmbAcctID1"), JS_ComboEx).Text = "3333"
            CType(Member(_Form, "cmbStoreID1"), JS_ComboEx).Text = "KP"
            ' Without a transaction type the save is refused: Status stays 2 and cmbTransID
            ' carries the required-field error. With PI chosen, it saves.
            Press(_Form, "JS_ActionBar1_SaveClick")
            Assert.Equal(CByte(2), _Form.Status)
            Assert.Equal("Dữ liệu này bắt buộc nhập.", Common.AP_Err.GetError(CType(Member(_Form, "cmbTransID"), JS_ComboEx)))
            CType(Member(_Form, "cmbTransID"), JS_ComboEx).Text = "PI"
            Press(_Form, "JS_ActionBar1_SaveClick")
            Assert.Equal(CByte(1), _Form.Status)
        End Using
        ' The purchase's header takes the profile's VAT and import tax accounts when the profile is picked.
        Using _Form As New PI.PI_frmPurchasingItem With {.MenuAllow = New JS_MenuAllow("PI")}
            _Form.Show()
            Application.DoEvents()
            Press(_Form, "JS_ActionBar1_AddClick")
            ' Picking PI09 on a new purchase fills its VAT and import tax accounts from the
            ' profile.
            CType(Member(_Form, "cmbProfileID"), JS_ComboEx).Text = "PI09"
            Assert.Equal("1331", CType(Member(_Form, "cmbVATAcctID"), JS_ComboEx).Text)
            Assert.Equal("3333", CType(Member(_Form, "cmbTAXImpAcctID"), JS_ComboEx).Text)
        End Using
        ' The store chosen on the profile is kept in StoreID1.
        Assert.Equal("KP", Rows("SELECT StoreID1 FROM AP_tblProfileList WHERE ProfileID='PI09'")(0)(0))
    End Sub

    <Fact>
    Public Sub Setup_SavesWithTheSeedsBaseCurrencyAndOpeningPeriod()
        Using _Form As New AP_frmSetup With {.MenuAllow = New JS_MenuAllow("AS")}
            _Form.Show()
            Application.DoEvents()
            Press(_Form, "JS_ActionBar1_EditClick")
            ' Only DecQty is edited. After the save neither cmbBaseID nor cmbPeriodID0 shows an
            ' error, and the stored row keeps the seeded base currency and opening period beside
            ' DecQty 3.
            CType(Member(_Form, "nudDecQty"), JS_NumericUpDown).Value = 3
            Press(_Form, "JS_ActionBar1_SaveClick")
            Assert.Equal("", Common.AP_Err.GetError(CType(Member(_Form, "cmbBaseID"), JS_ComboEx)))
            Assert.Equal("", Common.AP_Err.GetError(CType(Member(_Form, "cmbPeriodID0"), JS_ComboEx)))
        End Using
        Dim _Setup As DataRow = Rows("SELECT BaseID, PeriodID0, DecQty FROM AP_tblSetup WHERE (IsActive=1)")(0)
        Assert.Equal("VND", _Setup("BaseID"))
        Assert.Equal("2025/12", _Setup("PeriodID0"))
        Assert.Equal(3, CInt(_Setup("DecQty")))
    End Sub

    <Fact>
    Public Sub Signers_EachBranchHasARowWhoseNamesAreSavedOnce()
        ' Each round opens a new form, edits CN01's Director in the private _dt table and saves.
        ' One stored row holding the second name shows the second save updated the row rather than
        ' adding one.
        For _Time As Integer = 1 To 2
            Using _Form As New AP_frmSigner With {.MenuAllow = New JS_MenuAllow("ASG")}
                _Form.Show()
                Application.DoEvents()
                Dim _Branch As DataRow = CType(GetType(AP_frmSigner).GetField("_dt", Flags).GetValue(_Form), DataTable).Select("BranchID='CN01'")(0)
                Press(_Form, "JS_ActionBar1_EditClick")
                _Branch("Director") = "Giám đốc " & _Time
                Press(_Form, "JS_ActionBar1_SaveClick")
            End Using
        Next
        Dim _Saved As DataRowCollection = Rows("SELECT Director FROM AP_tblSigner WHERE BranchID='CN01'")
        Assert.Equal(1, _Saved.Count)
        Assert.Equal("Giám đốc 2", _Saved(0)("Director"))
    End Sub

    <Fact>
    Public Sub RightsCopy_ReplacesTheOtherUsersRightsOnTheTickedModuleOnly()
        ' U1 holds rights on AB and CFS, while U2 holds a right on AU.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblUserList (UserID, UserName) VALUES ('U1', N'Một'), ('U2', N'Hai'); " &
            "INSERT INTO AP_tblMenuAllow (UserID, MenuID, IsRun, IsAdd) VALUES ('U1', 'AB', 1, 1), ('U1', 'CFS', 1, 1), ('U2', 'AU', 1, 1)"))
        Using _Form As New AP_frmMenuAllowCopy With {.UserID = "U1"}
            _Form.Show()
            Application.DoEvents()
            Dim _Users As JS_Grid = CType(Member(_Form, "dgvUser"), JS_Grid)
            Dim _Modules As JS_Grid = CType(Member(_Form, "dgvModule"), JS_Grid)
            ' Ticks the first user row and only the AP module, then copies U1's rights.
            _Users.Item("Selected", 0).Value = True
            For i As Integer = 0 To _Modules.RowCount - 1
                _Modules.Item("Selected", i).Value = _Modules.Item("ModuleID", i).Value.Equals("AP")
            Next
            Press(_Form, "JS_ActionBar1_SaveClick")
            Assert.Equal(DialogResult.OK, _Form.DialogResult)
        End Using
        ' U2 ends with AB alone, IsAdd included. CFS, outside the ticked module, was not copied,
        ' and U2's AU right no longer exists.
        Dim _Rights As DataRowCollection = Rows("SELECT MenuID, IsAdd FROM AP_tblMenuAllow WHERE UserID='U2' ORDER BY MenuID")
        Assert.Equal(1, _Rights.Count)
        Assert.Equal("AB", _Rights(0)("MenuID"))
        Assert.True(CBool(_Rights(0)("IsAdd")))
    End Sub

    <Fact>
    Public Sub Approvals_AreRewrittenForTheBranchAndTypeWithoutTheEmptyLine()
        Dim _List As New AP_clsApproval With {.BranchID = "CN01", .TransID = "PO"}
        _List.DataLoad()
        ' Adds an ADMIN line and a line with no user, both at level 1 with a limit of 5,000,000.
        For Each _User As String In {"ADMIN", Nothing}
            Dim _Row As DataRow = _List.DataList.NewRow()
            _Row("UserID") = If(_User, CObj(DBNull.Value))
            _Row("iLevel") = 1 : _Row("MaxAmount") = 5000000D : _Row("IsOver") = False
            _List.DataList.Rows.Add(_Row)
        Next
        Assert.True(_List.SaveDetail())
        ' The first save leaves out the line with no user, so the reload finds one row. Changing
        ' its limit to 7,000,000 and saving again rewrites the lines for this branch and type
        ' instead of adding to them. The one remaining row carries a UserName joined from the user
        ' list.
        _List.DataLoad()
        _List.DataList.Rows(0)("MaxAmount") = 7000000D
        Assert.True(_List.SaveDetail())
        _List.DataLoad()
        Assert.Equal(1, _List.DataList.Rows.Count)
        Assert.Equal("Quản trị hệ thống", _List.DataList.Rows(0)("UserName"))
        Assert.Equal(7000000D, CDec(_List.DataList.Rows(0)("MaxAmount")))
    End Sub

    <Fact>
    Public Sub ReportManager_SavesAnEditedDescriptionWithoutANewFileAndKeepsTheLayoutsFile()
        Dim _RowID, _File As String
        Using _Form As New AP_frmReportManager With {.MenuAllow = New JS_MenuAllow("RPT")}
            _Form.Show()
            Application.DoEvents()
            ' Reads the first listed layout's RowID and file name from the screen before editing.
            _RowID = CType(Member(_Form, "txtRowID"), JS_TextBox).Text
            _File = CType(Member(_Form, "txtReportFile"), JS_TextBox).Text
            Press(_Form, "JS_ActionBar1_EditClick")
            CType(Member(_Form, "txtRemarks"), JS_TextBox).Text = "Mẫu in danh sách"
            Press(_Form, "JS_ActionBar1_SaveClick")
            Assert.Equal(CByte(1), _Form.Status)
        End Using
        ' Only Remarks was changed, yet ReportFile is unchanged and FileSource is still filled, so
        ' a save without a new file keeps the stored layout.
        Dim _Saved As DataRow = Data.JS_fReturnDataTable("SELECT Remarks, ReportFile, FileSource FROM AP_tblFastReportList WHERE RowID=@RowID",
                                                         {"@RowID"}, {_RowID}, False).Rows(0)
        Assert.Equal("Mẫu in danh sách", _Saved("Remarks"))
        Assert.Equal(_File, _Saved("ReportFile"))
        Assert.False(IsDBNull(_Saved("FileSource")))
    End Sub

    <Fact>
    Public Sub ReportManager_FilterRowNarrowsTheListToTheValueTyped()
        Using _Form As New AP_frmReportManager With {.MenuAllow = New JS_MenuAllow("RPT")}
            _Form.Show()
            Application.DoEvents()
            Dim _Filter As JS_Fillter = Member(_Form, "JS_Fillter1")
            ' The filter row is a grid: IY06 is typed into its ReportID cell, and the cell is
            ' marked dirty so the typed value is committed before Find.
            _Filter.CurrentCell = _Filter("ReportID", 0)
            _Filter.BeginEdit(True)
            _Filter.EditingControl.Text = "IY06"
            _Filter.NotifyCurrentCellDirty(True)
            _Filter.Find()
            ' Count > 0 keeps Assert.All from passing on an empty list; each remaining ReportID
            ' only has to contain IY06, so the match is by substring.
            Assert.True(_Filter.BindSource.Count > 0)
            Assert.All(_Filter.BindSource.Cast(Of DataRowView)(), Sub(r) Assert.Contains("IY06", CStr(r("ReportID"))))
        End Using
    End Sub

    <Fact>
    Public Sub ReportManager_DeletingTheSecondTemplateKeepsTheFirstListed()
        Using _Form As New AP_frmReportManager With {.MenuAllow = New JS_MenuAllow("RPT")}
            _Form.Show()
            Application.DoEvents()
            Dim _First As String = CType(Member(_Form, "txtRowID"), JS_TextBox).Text
            ' Writes a copy of the first template with iOrder 2 straight to the table; Undo
            ' reloads, so the detail grid lists it as row 1.
            Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblFastReportList (RowID, ReportID, ReportName, ReportFile, iOrder) " &
                "SELECT 'RPT-2', ReportID, ReportName, ReportFile, 2 FROM AP_tblFastReportList WHERE RowID = @RowID", {"@RowID"}, {_First}, False))
            Press(_Form, "JS_ActionBar1_UndoClick")
            Dim _Detail As DataGridView = Member(_Form, "dgvDetail")
            ' CurrentCell cannot be set to a hidden cell, so the first visible cell of row 1 is
            ' chosen.
            _Detail.CurrentCell = _Detail.Rows(1).Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
            ' Both confirmations answered Đồng ý.
            Dim _Timer As New Timer With {.Interval = 300}
            ' Every 300 ms the timer clicks OK on any open JS_frmMsgShow, answering each
            ' confirmation the delete raises; Finally stops it even if the delete throws.
            AddHandler _Timer.Tick, Sub()
                                        Dim _Box As Form = Application.OpenForms.OfType(Of JS_frmMsgShow)().FirstOrDefault()
                                        If _Box IsNot Nothing Then CType(_Box.Controls.Find("btnOK", True)(0), IButtonControl).PerformClick()
                                    End Sub
            _Timer.Start()
            Try
                Press(_Form, "JS_ActionBar1_DeleteClick")
            Finally
                _Timer.Stop()
            End Try
            ' One row remains, and the screen shows the first template again.
            Assert.Equal(1, _Detail.RowCount)
            Assert.Equal(_First, CType(Member(_Form, "txtRowID"), JS_TextBox).Text)
        End Using
    End Sub

    ''' <summary>A save refused on its second line (the first approver changed to the second one) leaves the stored approvers as they were.</summary>
    <Fact>
    Public Sub Approvals_ARefusedSaveKeepsTheStoredApprovers()
        Dim _List As New AP_clsApproval With {.BranchID = "CN01", .TransID = "SO"}
        _List.DataLoad()
        ' Two approvers are stored first, ADMIN at level 1 and KT01 at level 2, each with a limit
        ' of 1,000,000.
        For Each _Approver As Object() In {New Object() {"ADMIN", 1}, New Object() {"KT01", 2}}
            Dim _Row As DataRow = _List.DataList.NewRow()
            _Row("UserID") = _Approver(0) : _Row("iLevel") = _Approver(1) : _Row("MaxAmount") = 1000000D : _Row("IsOver") = False
            _List.DataList.Rows.Add(_Row)
        Next
        Assert.True(_List.SaveDetail())
        _List.DataLoad()
        ' Making the first line KT01 too gives the same user twice; _Saved starts True, so the
        ' assertion shows that SaveDetail itself returned False.
        _List.DataList.Rows(0)("UserID") = "KT01"
        Dim _Saved As Boolean = True
        OMTests.Boxes(Sub() _Saved = _List.SaveDetail())
        Assert.False(_Saved)
        ' The stored approvers are still ADMIN and KT01, so the refused save changed nothing.
        Assert.Equal({"ADMIN", "KT01"}, Rows("SELECT UserID FROM AP_tblApproval WHERE BranchID='CN01' AND TransID='SO' ORDER BY UserID").Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
    End Sub
End Class
