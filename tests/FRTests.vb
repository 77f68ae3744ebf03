Imports System.IO
Imports Cyvotor.FR
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' The order a user has mailed automatically (011 UT_clsAutoMail) against the SQL Server stand-in: the order's lines
''' prepared for its layout and exported to the PDF that is mailed.
''' </summary>
Public Class FRTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' Points DataDirectory at the fixture's store folder and asserts the connection setup returns
    ''' 0, so a failed connection stops the test here and not at its first query. The user ADMIN set
    ''' here is the user the auto-mail row below is stored under.
    ''' </summary>
    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01"
    End Sub

    <Fact>
    Public Sub AutoMail_ExportsTheListedSalesOrdersThroughTheChosenLayout()
        ' A minimal layout kept as UTF-8 bytes: one data connection with an empty connection
        ' string, one table source named CYVOTOR and a page with a single text object. It is saved
        ' into the layout row and later written out to a file.
        Dim _Layout As Byte() = Text.Encoding.UTF8.GetBytes("<?xml version=""1.0""?><Report><Dictionary><MsSqlDataConnection Name=""C"" ConnectionString="""">" &
            "<TableDataSource Name=""CYVOTOR""/></MsSqlDataConnection></Dictionary><ReportPage Name=""P""><TextObject Name=""T"" Text=""ĐƠN HÀNG""/></ReportPage></Report>")
        ' IsSource = 1 with the bytes passed as @File stores the layout in the row itself;
        ' FolderName and ReportFile decide where the file is written. The trailing False goes with
        ' plain SQL text, as in every such call here, while the procedure calls pass True.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblFastReportList (RowID, ReportID, ReportName, FolderName, ReportFile, IsSource, FileSource) " &
            "VALUES ('RSO', 'SO.1', N'Đơn hàng', 'TestSO', 'MailSO.frx', 1, @File)", {"@File"}, {_Layout}, False))
        ' Order SO1 has two lines (10 and 4 of H01 and H02) and SO2 has one. The session MAIL
        ' picks only SO1 under MRowID, so SO2's line must not reach the output.
        Assert.True(Data.JS_fExecuteNonQuery(
            "INSERT INTO UT_tblAutoMail (TransID, UserID, RptRowID, IsAuto) VALUES ('SO', 'ADMIN', 'RSO', 1); " &
            "INSERT INTO SI_tblSellingOrder (MRowID, DocumentID, TransID) VALUES ('SO1', 'DH1', 'SO'), ('SO2', 'DH2', 'SO'); " &
            "INSERT INTO SI_tblSellingOrderDetail (RowID, MRowID, ItemID, InvQty, iRow) VALUES ('L1', 'SO1', 'H01', 10, 1), ('L2', 'SO1', 'H02', 4, 2), ('L3', 'SO2', 'H01', 3, 1); " &
            "INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID) VALUES ('MAIL', 'MRowID', 'SO1')"))
        ' DataGet reads the auto-mail setting stored for this TransID and UserID, which is why
        ' IsAuto comes back True from the row inserted with IsAuto = 1.
        Dim _Mail As New UT_clsAutoMail With {.TransID = "SO", .UserID = "ADMIN"}
        _Mail.DataGet()
        Assert.True(_Mail.IsAuto)
        ' The session ID is what narrows the orders to SO1. EmailList is an empty list, so there
        ' is no recipient to send to.
        _Mail.MenuRun = New JS_MenuRun With {.SessionID = "MAIL", .EmailList = New List(Of Array)}
        ' The stored layout is written beside the running program, under Report\TestSO, and removed afterwards.
        Dim _Folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Report", "TestSO")
        Try
            ' The PDF path is read from PdfFile after the run, so the assertion checks the file
            ' the export actually wrote.
            _Mail.AutoMail(False)
            Assert.True(File.Exists(_Mail.PdfFile))
        Finally
            ' The Report folder is removed only when TestSO was its last entry, so a Report folder
            ' that also holds other content stays.
            If Directory.Exists(_Folder) Then Directory.Delete(_Folder, True)
            If Directory.GetFileSystemEntries(Path.GetDirectoryName(_Folder)).Length = 0 Then Directory.Delete(Path.GetDirectoryName(_Folder))
        End Try
        Dim _Rows As DataTable = Data.JS_fReturnDataTable("SELECT DocumentID, ItemID, InvQty FROM [z" & Common.JS_OutputName & "_CZ_tmpSellingOrder]", False)
        ' Only DH1's two lines, in their row order, are expected. The quantities are expected as
        ' text with four decimals, such as 10.0000.
        Assert.Equal("DH1,H01,10.0000;DH1,H02,4.0000", String.Join(";", _Rows.AsEnumerable().Select(Function(r) String.Join(",", r.ItemArray))))
    End Sub

    ' AP_Menu: the query a layout row stores for DT1 fills DT1 when the menu names none.
    <Fact>
    Public Sub Print_FillsDT1FromTheQueryItsLayoutRowStores()
        ' Unlike the mail layout, this one also declares a table source named DT1, the table the
        ' row's stored query must fill.
        Dim _Layout As Byte() = Text.Encoding.UTF8.GetBytes("<?xml version=""1.0""?><Report><Dictionary><MsSqlDataConnection Name=""C"" ConnectionString="""">" &
            "<TableDataSource Name=""CYVOTOR""/><TableDataSource Name=""DT1""/></MsSqlDataConnection></Dictionary><ReportPage Name=""P""><TextObject Name=""T"" Text=""SỔ""/></ReportPage></Report>")
        ' SQL1 selects the ReportName of this same row, RDT1. A grid showing that name therefore
        ' proves the stored query ran for DT1.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblFastReportList (RowID, ReportID, ReportName, FolderName, ReportFile, IsSource, FileSource, SQL1) " &
            "VALUES ('RDT1', 'FRDT1', N'Sổ', 'TestDT1', 'DT1.frx', 1, @File, N'SELECT ReportName FROM AP_tblFastReportList WHERE RowID=''RDT1''')", {"@File"}, {_Layout}, False))
        Dim _Folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Report", "TestDT1")
        Try
            ' ReportID FRDT1 matches the inserted row. The menu's own SQL reads only RowID, so the
            ' ReportName column can come only from SQL1.
            Using _Viewer As New FR_frmFRViewer With {.FR_Info = New JS_MenuRun With {.ReportID = "FRDT1", .ModuleID = "FR",
                                                                                   .SQL = "SELECT RowID FROM AP_tblFastReportList WHERE RowID='RDT1'"}}
                _Viewer.Show()
                ' DoEvents lets the load that follows Show run before the preview's controls are
                ' searched.
                Application.DoEvents()
                ' Each Single throws unless exactly one tab control, one tab captioned DT1 and one
                ' grid on it exist, so a missing DT1 tab fails the test here.
                Dim _Grid As DataGridView = _Viewer.Controls.Find("PreviewControl1", True)(0).Controls.OfType(Of TabControl)().Single() _
                    .TabPages.Cast(Of TabPage)().Single(Function(p) p.Text = "DT1").Controls.OfType(Of DataGridView)().Single()
                Assert.Equal("Sổ", CType(_Grid.DataSource, DataTable).Rows(0)("ReportName"))
            End Using
        Finally
            If Directory.Exists(_Folder) Then Directory.Delete(_Folder, True)
            ' Cleanup runs in Finally, so the written layout is removed even when an assertion
            ' above fails.
            If Directory.GetFileSystemEntries(Path.GetDirectoryName(_Folder)).Length = 0 Then Directory.Delete(Path.GetDirectoryName(_Folder))
        End Try
    End Sub
End Class
