Imports System.IO
Imports System.Reflection
Imports Cyvotor.Libs
Imports Cyvotor.UT
Imports Xunit

''' <summary>
''' 033_CyvotorUT against the SQL Server stand-in, through its screens' own code: purchases and sales imported from
''' workbooks (written through the Excel stand-in, read through the OLE DB one as JS_frmImport reads a ticked sheet),
''' the closing stock they leave, and the audit and alert logs.
''' </summary>
Public Class UTTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01" : Common.JS_IsAdmin = True
        Common.JS_IsDesignMode = False
        ' A save's alert shows at the foot of the main form.
        Common.AP_MainForm = New Form
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Common.JS_IsDesignMode = True
        Common.AP_MainForm.Dispose()
        Common.AP_MainForm = Nothing
    End Sub

    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Private Shared Sub Invoke(ByVal _Form As Object, ByVal _Name As String, ByVal ParamArray _Args() As Object)
        _Form.GetType().GetMethod(_Name, Flags).Invoke(_Form, If(_Args.Length = 0, Nothing, _Args))
        Application.DoEvents()
    End Sub

    Private Shared Function Rows(ByVal _SQL As String) As DataRowCollection
        Return Data.JS_fReturnDataTable(_SQL, False).Rows
    End Function

    ''' <summary>A workbook of one sheet: the header, then the lines.</summary>
    Private Shared Function Workbook(ByVal _Sheet As String, ByVal _Header() As String, ByVal ParamArray _Lines()() As Object) As String
        Dim _Path As String = Path.Combine(Path.GetTempPath(), _Sheet & "-" & Guid.NewGuid().ToString("N") & ".xlsx")
        Dim _Excel As Object = CreateObject("Excel.Application")
        _Excel.Workbooks.Add()
        _Excel.Sheets(1).Name = _Sheet
        For c As Integer = 0 To _Header.Length - 1
            _Excel.Cells(1, c + 1) = _Header(c)
            For r As Integer = 0 To _Lines.Length - 1
                _Excel.Cells(r + 2, c + 1) = _Lines(r)(c)
            Next
        Next
        _Excel.ActiveWorkbook.SaveAs(_Path)
        Return _Path
    End Function

    ''' <summary>The import screen as its Add leaves it after the sheet is read, then saved with the profile.</summary>
    Private Shared Sub Import(Of T As {JS_Form, New})(ByVal _MenuID As String, ByVal _Workbook As String, ByVal _ProfileID As String)
        Assert.True(IELib.JS_sDataImportFromExcel(_Workbook, _MenuID & "$", _MenuID))
        Using _Form As New T With {.MenuAllow = New JS_MenuAllow(_MenuID)}
            _Form.Show()
            Application.DoEvents()
            Invoke(_Form, "Excel")
            CType(_Form.Controls.Find("cmbProfileID", True)(0), JS_ComboEx).Text = _ProfileID
            Invoke(_Form, "JS_ActionBar1_SaveClick", Nothing, EventArgs.Empty)
        End Using
    End Sub

    <Fact>
    Public Sub PurchaseAndSaleImports_StoreTheDocumentsOfThePeriodAndLeaveTheirDifferenceInStock()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblItemGrpList (ItemGrpID, ItemGrpName) VALUES ('NVL', N'Vật liệu'); " &
            "INSERT INTO CF_tblItemList (ItemID, ItemName, ItemGrpID, InvUMID) VALUES ('VT01', N'Vật tư', 'NVL', 'KG'); " &
            "INSERT INTO CF_tblStoreList (StoreID, StoreName, BranchID) VALUES ('K01', N'Kho', 'CN01'); " &
            "INSERT INTO CF_tblVATList (VATID, VATName, VATPer) VALUES ('10', '10%', 10); " &
            "INSERT INTO AP_tblProfileList (ProfileID, ProfileName, TransID, AcctID1) VALUES ('PI01', N'Mua', 'PI', '331'), ('SI01', N'Bán', 'SI', '131')"))
        Dim _Header() As String = {"DocumentID", "DocumentDate", "ObjectID", "MemoVN", "ItemID", "StoreID", "InvQty", "InvCost", "VATID"}
        Import(Of UT_frmImportPI)("UPI", Workbook("UPI", _Header, New Object() {"PN01", Today, "NCC", "Mua", "VT01", "K01", 10, 1500, "10"},
                                                      New Object() {"PN02", Today.AddYears(-1), "NCC", "Năm trước", "VT01", "K01", 99, 1, Nothing}), "PI01")
        _Header(7) = "InvUnit"
        Import(Of UT_frmImportSI)("USI", Workbook("USI", _Header, New Object() {"BH01", Today, "KH", "Bán", "VT01", "K01", 3, 2500, "10"}), "SI01")

        ' Only the documents dated in the screen's period (this month) are taken, each with its lines' amounts and VAT.
        Dim _Bought As DataRowCollection = Rows("SELECT M.DocumentID, M.TransID, M.DebtAcctID, D.BaseAmtBefVAT, D.BaseAmtVAT FROM PI_tblPurchasingItem M " &
                                                "INNER JOIN PI_tblPurchasingItemDetail D ON D.MRowID = M.MRowID")
        Assert.Equal(1, _Bought.Count)
        Assert.Equal("PN01", _Bought(0)("DocumentID"))
        Assert.Equal("331", _Bought(0)("DebtAcctID"))
        Assert.Equal(15000D, CDec(_Bought(0)("BaseAmtBefVAT")))
        Assert.Equal(1500D, CDec(_Bought(0)("BaseAmtVAT")))
        Assert.Equal(7500D, CDec(Rows("SELECT D.BaseAmtBefVAT FROM SI_tblSellingItemDetail D")(0)(0)))
        ' The sheet read again names the stored document as a duplicate.
        _Header(7) = "InvCost"
        Assert.True(IELib.JS_sDataImportFromExcel(Workbook("UPI", _Header, New Object() {"PN01", Today, "NCC", "", "VT01", "K01", 1, 1, ""}), "UPI", "UPI"))
        Data.JS_fReturnDataTable("UT_spImportPI_Load", {"IsDetail", "@OutputName"}, {0, Common.JS_OutputName}, True)
        Assert.Equal("PN01", Data.JS_fReturnDataTable("UT_spImportPI_Dup", {"@OutputName"}, {Common.JS_OutputName}, True).Rows(0)(0))

        Using _Report As New IV_rptItemStoreEnd02C With {.MenuAllow = New JS_MenuAllow("UY11")}
            _Report.Show()
            Application.DoEvents()
            For Each _Select As String In {"AP_BranchSelect1", "CF_StoreSelect1"}
                Assert.True(CallByName(_Report.Controls.Find(_Select, True)(0), "Save", CallType.Method, _Report.RowID))
            Next
            Assert.True(CallByName(_Report.Controls.Find("CF_ItemGrpSelect1", True)(0), "SaveN", CallType.Method, _Report.RowID))
            Assert.True(CBool(_Report.GetType().GetMethod("RunSP", Flags).Invoke(_Report, New Object() {
                New JS_MenuRun With {.SessionID = _Report.RowID, .Date2 = Today, .ItemID = "%"}})))
        End Using
        Dim _Stock As DataRow = Rows("SELECT StoreID, EndQty, EndAmt FROM [z" & Common.JS_OutputName & "_IV_tmpItemStoreEnd02C]")(0)
        Assert.Equal("K01", _Stock("StoreID"))
        Assert.Equal(7D, CDec(_Stock("EndQty")))
    End Sub

    <Fact>
    Public Sub AuditAndAlertLogs_ReportThePeriodForTheUsersPicked()
        Subs.JS_sAuditLog("AB", "Add", "CN02", 0)
        Common.JS_UserID = "KT01"
        Subs.JS_sAuditLog("AB", "Delete", "CN02", 0)
        Common.JS_UserID = "ADMIN"
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO UT_tblAlertLog (RowID, AlertID, iLevel, UserID, TransID, DocumentID) VALUES " &
            "('A1', 'SO', 1, '', 'SO', 'SO1'), ('A2', 'PO', 2, 'ADMIN', 'PO', 'PO1'), ('A3', 'PO', 2, 'KT01', 'PO', 'PO2')"))
        For Each _Log As JS_Form In New JS_Form() {New UT_rptAuditLog With {.MenuAllow = New JS_MenuAllow("UY01")},
                                                  New UT_rptAlertLog With {.MenuAllow = New JS_MenuAllow("UY02")}}
            Using _Log
                _Log.Show()
                Application.DoEvents()
                Assert.True(CBool(_Log.GetType().GetMethod("RunSP", Flags).Invoke(_Log, New Object() {
                    New JS_MenuRun With {.Date1 = Today, .Date2 = Today, .CreatorID = "ADM%"}})))
            End Using
        Next
        Dim _Audit As DataRowCollection = Rows("SELECT UserID, ActionID FROM [z" & Common.JS_OutputName & "_UT_tmpAuditLog]")
        Assert.Equal(1, _Audit.Count)
        Assert.Equal("Add", _Audit(0)("ActionID"))
        ' An alert logged for everyone is the user's too; another user's is not.
        Dim _Alerts As DataRowCollection = Rows("SELECT DocumentID FROM [z" & Common.JS_OutputName & "_UT_tmpAlertLog] ORDER BY DocumentID")
        Assert.Equal(2, _Alerts.Count)
        Assert.Equal("PO1", _Alerts(0)(0))
        Assert.Equal("SO1", _Alerts(1)(0))
    End Sub
End Class
