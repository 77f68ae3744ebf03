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

    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01" : Common.JS_IsAdmin = True
        Common.JS_IsDesignMode = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Common.JS_IsDesignMode = True
    End Sub

    Private Shared Function SessionCodes(ByVal _SessionID As String, ByVal _CFID As String) As String
        Dim _Rows As DataTable = Data.JS_fReturnDataTable("SELECT CodeID FROM AP_tblSessionList WHERE (SessionID=@SessionID) AND (CFID=@CFID) ORDER BY CodeID",
                                                          {"@SessionID", "@CFID"}, {_SessionID, _CFID}, False)
        Return String.Join(",", _Rows.AsEnumerable().Select(Function(r) r.Field(Of String)("CodeID")))
    End Function

    <Fact>
    Public Sub Selectors_GiveTheFilterOfTheChosenOption()
        Dim _Account As New CF_AccountSelect
        _Account.Value = 2 : _Account.Text = "11*"
        Assert.Equal("11%", _Account.Text)
        Assert.Equal("Tài khoản: 11%; ", _Account.TextSelected)
        _Account.Value = 1
        Assert.Equal("%", _Account.Text)
        Assert.Equal("Tài khoản: Tất cả; ", _Account.TextSelected)

        Dim _Object As New CF_ObjectList With {.TextTitle = "Khách hàng"}
        Assert.Equal("%", _Object.Text)
        Assert.Equal("Khách hàng: Tất cả; ", _Object.TextSelected)
    End Sub

    <Fact>
    Public Sub BranchSelect_RefusesAnEmptyPatternBeforeWritingTheSession()
        Dim _Branch As New AP_BranchSelect With {.Value = 2}
        Assert.False(_Branch.Save("S-BRANCH"))
        Assert.Equal("", SessionCodes("S-BRANCH", "BranchID"))
    End Sub

    <Fact>
    Public Sub DocumentList_WritesItsCodesUnderTheSessionAndDeletesThem()
        Dim _List As New AP_DocumentList With {.SessionID = "S-DOC"}
        _List.RowAdd("M2") : _List.RowAdd("M1")
        Assert.True(_List.Save())
        Assert.Equal("M1,M2", SessionCodes("S-DOC", "MRowID"))
        _List.Del()
        Assert.Equal("", SessionCodes("S-DOC", "MRowID"))
    End Sub

    <Fact>
    Public Sub PeriodPickers_TakeTheDatesOfThePeriodAndThePeriodsOfTheDates()
        Dim _Period As New AP_PeriodDate
        _Period.Data("")
        Assert.Equal(New Date(2026, 12, 1), _Period.Date1)
        Assert.Equal(New Date(2026, 12, 31), _Period.Date2)
        _Period.Date1 = New Date(2026, 3, 15)
        Assert.Equal("2026/03", _Period.PeriodID1)
        Assert.Equal("2026/12", _Period.PeriodID2)

        Assert.True(Data.JS_fExecuteNonQuery("UPDATE AP_tblPeriodList SET HRDate1=DATEADD(DAY, -5, Date1), HRDate2=DATEADD(DAY, -5, Date2) WHERE (PeriodID>='2026/11')"))
        Dim _Payroll As New AP_PeriodDate With {.IsHRM = True}
        _Payroll.Data("")
        Assert.Equal(New Date(2026, 11, 26), _Payroll.Date1)
        Assert.Equal("2026/12", _Payroll.PeriodID1)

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
        _Lines.Rows.Add("A", "Áo", "RED", "1", 1D) : _Lines.Rows.Add("B", "Quần", "RED", "1", 5D) : _Lines.Rows.Add("A", "Áo", "RED", "1", 2D)
        Using _Form As New AP_frmItemSum With {.Data = _Lines, .iStatus = 3}
            _Form.Show()
            Dim _Sum As DataTable = CType(CType(_Form.Controls.Find("dgvList", True)(0), DataGridView).DataSource, DataTable)
            Assert.Equal(3D, _Sum.Rows(0)("InvQty"))
            _Sum.Rows(0)("NewQty") = 10D
            Dim _Bar As ToolStrip = CType(_Form.Controls.Find("JS_ActionBar1", True)(0), Control).Controls.OfType(Of ToolStrip)().First()
            _Bar.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = "&Chọn").PerformClick()
        End Using
        Assert.Equal({3.33D, 5D, 6.67D}, _Lines.AsEnumerable().Select(Function(r) r.Field(Of Decimal)("InvQty")))
    End Sub
End Class
