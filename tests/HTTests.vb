Imports System.Reflection
Imports Cyvotor.HT
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' The rules of 030_CyvotorHT's report screens that hold before any data is read: the options the
''' time-sheet and overtime reports tie together.
''' </summary>
Public Class HTTests

    ''' <summary>
    ''' DataDirectory points at BinDir, since these checks only set report options and read them
    ''' back.
    ''' </summary>
    Public Sub New()
        AppDomain.CurrentDomain.SetData("DataDirectory", SqlServerFixture.BinDir)
    End Sub

    Private Shared Function Member(ByVal _Obj As Object, ByVal _Name As String) As Object
        Return _Obj.GetType().GetProperty(_Name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(_Obj, Nothing)
    End Function

    <Fact>
    Public Sub OverTime_TheThresholdFollowsTheDayMonthOrYearFilter()
        ' The report form is never shown. Each filter value is set from a different previous
        ' value, and each must move the overtime threshold: 2 gives 30, 3 gives 300, 1 gives 4.
        Using _Form As New HT_rptOverTime
            Dim _Filter As JS_Option3 = Member(_Form, "optFillter")
            Dim _Hours As JS_NumericUpDown = Member(_Form, "nudWorkHourOT")
            _Filter.Value = 2
            Assert.Equal(30D, _Hours.Value)
            _Filter.Value = 3
            Assert.Equal(300D, _Hours.Value)
            _Filter.Value = 1
            Assert.Equal(4D, _Hours.Value)
        End Using
    End Sub

    <Fact>
    Public Sub ItemTime_AllWorkPrintsOnlyTheDetailedLayout()
        Using _Form As New HT_rptItemTime
            Dim _Filter As JS_Option3 = Member(_Form, "optFillter")
            Dim _Detail As JS_Option2 = Member(_Form, "optDetail")
            ' Filter 3 forces the detail option to 2 and locks it. Going back to 1 unlocks it, but
            ' its value is not asserted.
            _Filter.Value = 3
            Assert.Equal(2, CInt(_Detail.Value))
            Assert.False(_Detail.Enabled)
            _Filter.Value = 1
            Assert.True(_Detail.Enabled)
        End Using
    End Sub
End Class

''' <summary>
''' 030_CyvotorHT's jobs on the SQL Server stand-in: documents saved through the entry screens' own code, the
''' reports' totals from them, leave left, piece work at the approved price, the time master and the checks.
''' </summary>
Public Class HTDataTests
    Implements IClassFixture(Of SqlServerFixture)
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>
    ''' Each test connects to the shared store and signs in as ADMIN in CN01. Design mode is changed
    ''' only by the tests that open screens, and they reset it.
    ''' </summary>
    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01"
    End Sub

    Private Shared Function Rows(ByVal _SQL As String) As DataRowCollection
        Return Data.JS_fReturnDataTable(_SQL, False).Rows
    End Function

    ''' <summary>Two employees of branch CN01, department SX, and a report session on both.</summary>
    Private Shared Sub Employees(ByVal _Prefix As String)
        Assert.True(Data.JS_fExecuteNonQuery(String.Format("INSERT INTO HR_tblEmployeeList (EmpRowID, JobRowID, EmployeeID, EmployeeName, EnterDate) VALUES " &
            "('{0}1', '{0}J1', '{0}01', N'An', '2020-01-01'), ('{0}2', '{0}J2', '{0}02', N'Bình', '2020-01-01'); " &
            "INSERT INTO HR_tblEmployeeJob (RowID, EmpRowID, BranchID, DepartmentID, BeginDate) VALUES " &
            "('{0}J1', '{0}1', 'CN01', 'SX', '2020-01-01'), ('{0}J2', '{0}2', 'CN01', 'SX', '2020-01-01'); " &
            "INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID) VALUES ('{0}S', 'BranchID', 'CN01'), ('{0}S', 'DepartmentID', 'SX')", _Prefix)))
    End Sub

    ''' <summary>
    ''' One document of an entry screen as its Save button keeps it: the header from its fields, the lines staged from the
    ''' detail rows (employee, then the screen's fields in order).
    ''' </summary>
    Private Shared Function SaveEntry(ByVal _Form As HT_frmEntry, ByVal _MRowID As String, ByVal _Date As Date, ByVal _Lines As Object()()) As Boolean
        ' Members are looked up on HT_frmEntry, so one helper drives every entry screen derived
        ' from it. A new RowID is set on each call, and the escaped slash in yyyy\/MM keeps the
        ' period text as, for example, 2026/10 whatever the culture's date separator.
        Dim _Type As Type = GetType(HT_frmEntry)
        _Form.RowID = Guid.NewGuid().ToString("N")
        _Type.GetProperty("lblMRowID", Flags).GetValue(_Form).Text = _MRowID
        _Type.GetProperty("cldWorkDate", Flags).GetValue(_Form).Value = _Date
        _Type.GetProperty("cmbPeriodID", Flags).GetValue(_Form).Text = _Date.ToString("yyyy\/MM")
        _Type.GetProperty("cmbBranchID", Flags).GetValue(_Form).Text = "CN01"
        _Type.GetProperty("cmbDepartmentID", Flags).GetValue(_Form).Text = "SX"
        ' LoadDetail fills _dtD with the document's lines, and the new lines are added to it.
        _Type.GetMethod("LoadDetail", Flags).Invoke(_Form, {_MRowID})
        Dim _Detail As DataTable = _Type.GetField("_dtD", Flags).GetValue(_Form)
        Dim _Fields As String() = _Type.GetField("DetailFields", Flags).GetValue(_Form)
        For Each _Line As Object() In _Lines
            Dim _Row As DataRow = _Detail.NewRow()
            _Row("RowID") = Guid.NewGuid().ToString("N") : _Row("EmpRowID") = _Line(0)
            ' Line item k goes into detail field k-1. For example, {"S1", 20D, 160D, 6D} on the
            ' time sheet sets EmpRowID S1 and then the screen's first three DetailFields.
            For k As Integer = 1 To _Line.Length - 1
                _Row(_Fields(k - 1)) = _Line(k)
            Next
            _Detail.Rows.Add(_Row)
        Next
        ' SaveDetail runs first. AndAlso skips DataSave, the header, when staging the lines
        ' returns False.
        Return CBool(_Type.GetMethod("SaveDetail", Flags).Invoke(_Form, Nothing)) AndAlso CBool(_Type.GetMethod("DataSave", Flags).Invoke(_Form, Nothing))
    End Function

    ''' <summary>
    ''' Invokes the screen's non-public RunSP with the run settings, as its Run button would.
    ''' </summary>
    Private Shared Function RunSP(ByVal _Screen As Object, ByVal _FR As JS_MenuRun) As Boolean
        Return CBool(_Screen.GetType().GetMethod("RunSP", Flags).Invoke(_Screen, {_FR}))
    End Function

    <Fact>
    Public Sub TimeSheet_TwoSavedSheetsGiveEachEmployeesDaysHoursOvertimeAndDaysOffInTheTimeSummary()
        Employees("S")
        Using _Form As New HT_frmTimeSheet
            ' S1 sums to 20 + 0.5 = 20.5 days, 160 + 4 = 164 hours and 6 + 3 = 9 overtime hours.
            ' S2 sums to 22 + 1 = 23 days, 176 + 8 = 184 hours and 4 + 0 = 4 overtime hours.
            Assert.True(SaveEntry(_Form, "SM1", #10/10/2026#, {New Object() {"S1", 20D, 160D, 6D}, New Object() {"S2", 22D, 176D, 4D}}))
            Assert.True(SaveEntry(_Form, "SM2", #10/20/2026#, {New Object() {"S1", 0.5D, 4D, 3D}, New Object() {"S2", 1D, 8D, 0D}}))
        End Using
        Using _Form As New HT_frmTimeDayOff
            ' S2's leave runs from the 14th to the 15th. The summary is expected to count both
            ' ends, giving 2 days off.
            Assert.True(SaveEntry(_Form, "SO1", #10/14/2026#, {New Object() {"S2", #10/14/2026#, #10/15/2026#, "P"}}))
        End Using
        Using _Report As New HT_rptSumTime
            Assert.True(RunSP(_Report, New JS_MenuRun With {.SessionID = "SS", .PeriodID1 = "2026/10", .PeriodID2 = "2026/10", .EmployeeID = "", .iOption = 3}))
        End Using
        Dim _Sum As String() = Rows("SELECT EmployeeID, WorkDay, WorkHour, OTHour, DayOff FROM [z" & Common.JS_OutputName & "_HT_tmpSumTime] ORDER BY EmployeeID").Cast(Of DataRow)() _
            .Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(v) If(TypeOf v Is Decimal, CDec(v).ToString("0.##"), v.ToString())))).ToArray()
        Assert.Equal({"S01 20.5 164 9 0", "S02 23 184 4 2"}, _Sum)
        ' Payroll reads the period's days and overtime from the saved sheets.
        Assert.Equal(20.5D, CDec(Rows("SELECT SUM(D.WorkDay) FROM HT_tblTimeSheetDetail D INNER JOIN HT_tblTimeSheet T ON T.MRowID = D.MRowID WHERE T.PeriodID = '2026/10' AND D.EmpRowID = 'S1'")(0)(0)))
    End Sub

    <Fact>
    Public Sub EntrySave_ReplacesTheDocumentsLinesAndDeleteTakesThemAway()
        Employees("E")
        Using _Form As New HT_frmTimeLateEarly
            ' Two lines: E1 is 15 minutes late, and E2 leaves 30 minutes early.
            Assert.True(SaveEntry(_Form, "EL1", #10/05/2026#, {New Object() {"E1", 15D, 0D}, New Object() {"E2", 0D, 30D}}))
            ' Edited: the first line deleted from the grid, the second changed, the date moved.
            Dim _Type As Type = GetType(HT_frmEntry)
            _Form.RowID = "EL1S"
            _Type.GetProperty("cldWorkDate", Flags).GetValue(_Form).Value = #10/06/2026#
            ' Reloads EL1's saved lines into _dtD so they can be edited as the grid would.
            _Type.GetMethod("LoadDetail", Flags).Invoke(_Form, {"EL1"})
            Dim _Detail As DataTable = _Type.GetField("_dtD", Flags).GetValue(_Form)
            ' E2's line is changed before row 0 is deleted. That way Rows(1) still names E2
            ' whether or not Delete removes row 0 from the collection at once.
            _Detail.Rows(1)("LateMinute") = 5D : _Detail.Rows(1)("EarlyMinute") = 10D
            _Detail.Rows(0).Delete()
            Assert.True(CBool(_Type.GetMethod("SaveDetail", Flags).Invoke(_Form, Nothing)) AndAlso CBool(_Type.GetMethod("DataSave", Flags).Invoke(_Form, Nothing)))
            ' Only E2's line is expected to remain, with its new 5 and 10 minutes.
            Assert.Equal("E2 5 10", String.Join(" ", Rows("SELECT EmpRowID, LateMinute, EarlyMinute FROM HT_tblTimeLateEarlyDetail WHERE MRowID = 'EL1'")(0).ItemArray.Select(Function(v) If(TypeOf v Is Decimal, CDec(v).ToString("0"), v.ToString()))))
            Assert.Equal(1, Rows("SELECT WorkDate FROM HT_tblTimeLateEarly WHERE MRowID = 'EL1' AND WorkDate = '2026-10-06'").Count)
            Assert.True(CBool(GetType(HT_frmEntry).GetMethod("DataDel", Flags).Invoke(_Form, Nothing)))
        End Using
        ' After DataDel, neither the header nor any line of EL1 may remain.
        Assert.Equal(0, Rows("SELECT RowID FROM HT_tblTimeLateEarlyDetail WHERE MRowID = 'EL1'").Count + Rows("SELECT MRowID FROM HT_tblTimeLateEarly WHERE MRowID = 'EL1'").Count)
    End Sub

    <Fact>
    Public Sub Leave_DaysLeftAreTheYearsAndSeniorityDaysWithTheAdjustmentsLessTheDaysOff()
        Employees("V")
        ' The day-off lines are inserted without a header row, and VO3 lies in the year before the
        ' one reported.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO HT_tblVacationLicenseMaster (MRowID, WorkDate, PeriodID, BranchID) VALUES ('VM', '2025-01-01', '2025/01', 'CN01'); " &
            "INSERT INTO HT_tblVacationLicenseMasterDetail (RowID, MRowID, EmpRowID, DayYear, DaySeniority) VALUES ('VM1', 'VM', 'V1', 12, 1), ('VM2', 'VM', 'V2', 12, 0); " &
            "INSERT INTO HT_tblVacationLicenseAdj (MRowID, WorkDate, PeriodID, BranchID) VALUES ('VA', '2025-06-30', '2025/06', 'CN01'); " &
            "INSERT INTO HT_tblVacationLicenseAdjDetail (RowID, MRowID, EmpRowID, DayAdj) VALUES ('VA1', 'VA', 'V1', 2), ('VA2', 'VA', 'V2', -1); " &
            "INSERT INTO HT_tblTimeDayOffDetail (RowID, MRowID, EmpRowID, Date1, Date2) VALUES ('VO1', 'VO', 'V1', '2025-03-02', '2025-03-04'), " &
            "('VO2', 'VO', 'V2', '2025-12-31', '2025-12-31'), ('VO3', 'VO', 'V2', '2024-12-30', '2024-12-31')"))
        Dim _Menu As New Vacation
        Assert.True(RunSP(_Menu, New JS_MenuRun With {.Year1 = 2025, .Year2 = 2025, .EmployeeID = "", .RowID = "VS", .iOption = 1}))
        Dim _Left As String() = Rows("SELECT EmployeeID, DayGrant, DayAdj, DayTaken, DayLeft FROM [z" & Common.JS_OutputName & "_HT_tmpVacationLicenseMaster] ORDER BY EmployeeID").Cast(Of DataRow)() _
            .Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(v) If(TypeOf v Is Decimal, CDec(v).ToString("0.##"), v.ToString())))).ToArray()
        ' V01: 12 + 1 = 13 days granted, + 2 adjusted, − 3 taken over the three days 2 to 4 March,
        ' leaving 12. V02: 12 granted, − 1 adjusted, − 1 taken in 2025, leaving 10; VO3 is outside
        ' 2025.
        Assert.Equal({"V01 13 2 3 12", "V02 12 -1 1 10"}, _Left)
        ' The detail layout lists each grant, adjustment and day off of one employee by date.
        Assert.True(RunSP(_Menu, New JS_MenuRun With {.Year1 = 2025, .Year2 = 2025, .EmployeeID = "V01", .RowID = "VS", .iOption = 2}))
        ' Option 2 for V01 alone lists its grant, its adjustment and its day off: three rows.
        Assert.Equal(3, Rows("SELECT * FROM [z" & Common.JS_OutputName & "_HT_tmpVacationLicenseDetail]").Count)
    End Sub

    <Fact>
    Public Sub PieceWork_IsPricedAtTheApprovedPriceListOfItsBranchAndPeriod()
        Employees("P")
        ' Only PH1 is approved (iApp 2) for CN01 over the whole year, at 1000. PH2 is not
        ' approved, and PH3 belongs to CN02.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO HT_tblItemPrice (MRowID, PriceDate, PeriodID1, PeriodID2, BranchID, iApp) VALUES " &
            "('PH1', '2026-01-01', '2026/01', '2026/12', 'CN01', 2), ('PH2', '2026-09-01', '2026/09', '2026/09', 'CN01', 1), ('PH3', '2026-09-02', '2026/09', '2026/09', 'CN02', 2); " &
            "INSERT INTO HT_tblItemPriceDetail (RowID, MRowID, ItemID, PriceOH) VALUES ('PR1', 'PH1', 'SP1', 1000), ('PR2', 'PH2', 'SP1', 9999), ('PR3', 'PH3', 'SP1', 7777); " &
            "INSERT INTO HT_tblItemPrivate (MRowID, WorkDate, PeriodID, BranchID) VALUES ('PV1', '2026-09-04', '2026/09', 'CN01'), ('PV2', '2026-09-05', '2026/09', 'CN01'); " &
            "INSERT INTO HT_tblItemPrivateDetail (RowID, MRowID, EmpRowID, ItemID, Quantity) VALUES ('PW1', 'PV1', 'P1', 'SP1', 120), ('PW2', 'PV2', 'P1', 'SP1', 50), ('PW3', 'PV1', 'P2', 'SP1', 80)"))
        Dim _Menu As New ItemPrivate
        Assert.True(RunSP(_Menu, New JS_MenuRun With {.SessionID = "PS", .PeriodID1 = "2026/09", .EmployeeID = "", .iOption = 1}))
        Dim _Amt As String() = Rows("SELECT EmployeeID, Quantity, Amount FROM [z" & Common.JS_OutputName & "_HT_tmpItemPrivate1] ORDER BY EmployeeID").Cast(Of DataRow)() _
            .Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(v) If(TypeOf v Is Decimal, CDec(v).ToString("0.##"), v.ToString())))).ToArray()
        ' P01 worked 120 + 50 = 170 pieces × 1000 = 170000, and P02 worked 80 × 1000 = 80000. The
        ' 9999 and 7777 prices must not be used.
        Assert.Equal({"P01 170 170000", "P02 80 80000"}, _Amt)
    End Sub

    <Fact>
    Public Sub TimeMaster_MakesThePeriodsTimeSheetFromTheDailyWorkOnceAndSetsTheGroupRates()
        Employees("M")
        Using _Form As New HT_frmItemTimeT
            Assert.True(SaveEntry(_Form, "MT1", #8/3/2026#, {New Object() {"M1", 1D, 8D}, New Object() {"M2", 0.5D, 4D}}))
        End Using
        Using _Form As New HT_frmItemTimeC
            Assert.True(SaveEntry(_Form, "MC1", #8/4/2026#, {New Object() {"M2", 1D, 7D}}))
        End Using
        Using _Form As New HT_frmEmployeeRate
            ' Employee rates for M1 are 1.2 and 1.1, plus a third value of 1.
            Assert.True(SaveEntry(_Form, "MR1", #8/1/2026#, {New Object() {"M1", 1.2D, 1.1D, 1D}}))
        End Using
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO HT_tblItemGroup (MRowID, WorkDate, PeriodID, BranchID, DepartmentID) VALUES ('MG', '2026-08-05', '2026/08', 'CN01', 'SX'); " &
            "INSERT INTO HT_tblItemGroupDetail (RowID, MRowID, EmpRowID, ItemID, Quantity, SkilledRate, BonusRate, AbcRate) VALUES ('MG1', 'MG', 'M1', 'SP1', 10, 1, 1, 1)"))
        ' Posting the same period twice must not double the sheet: the second run is expected to
        ' leave the totals the first one made.
        For i As Integer = 1 To 2
            Assert.True(Data.JS_fExecuteNonQuery("HT_spTimeMaster_Post", {"@PeriodID", "@BranchID", "@DepartmentID", "@IsPriceUpdate", "@IsRateUpdate"},
                                                 {"2026/08", "CN01", "", False, True}, True))
        Next
        Dim _Sheet As String() = Rows("SELECT D.EmpRowID, D.WorkDay, D.WorkHour FROM HT_tblTimeSheetDetail D INNER JOIN HT_tblTimeSheet T ON T.MRowID = D.MRowID WHERE T.PeriodID = '2026/08' ORDER BY D.EmpRowID").Cast(Of DataRow)() _
            .Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(v) If(TypeOf v Is Decimal, CDec(v).ToString("0.##"), v.ToString())))).ToArray()
        ' M1 comes only from MT1. M2 adds MT1 and MC1: 0.5 + 1 = 1.5 days and 4 + 7 = 11 hours.
        Assert.Equal({"M1 1 8", "M2 1.5 11"}, _Sheet)
        ' With @IsRateUpdate True, the group line's rates of 1 are replaced by M1's 1.2 and 1.1.
        Assert.Equal("1.2 1.1", String.Join(" ", Rows("SELECT SkilledRate, BonusRate FROM HT_tblItemGroupDetail WHERE RowID = 'MG1'")(0).ItemArray.Select(Function(v) CDec(v).ToString("0.##"))))
    End Sub

    <Fact>
    Public Sub Checks_RefuseWorkOnADayOffAndMoreDaysThanThePeriodHolds()
        Employees("C")
        ' C1 works one day on the 6th with no leave, and C2 is given 31 days in a 31-day month.
        ' Both checks must pass on this data.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO HT_tblItemTimeS (MRowID, WorkDate, PeriodID, BranchID, DepartmentID) VALUES ('CS', '2026-07-06', '2026/07', 'CN01', 'SX'); " &
            "INSERT INTO HT_tblItemTimeSDetail (RowID, MRowID, EmpRowID, WorkDay) VALUES ('CS1', 'CS', 'C1', 1); " &
            "INSERT INTO HT_tblTimeSheet (MRowID, WorkDate, PeriodID, BranchID, DepartmentID) VALUES ('CT', '2026-07-31', '2026/07', 'CN01', 'SX'); " &
            "INSERT INTO HT_tblTimeSheetDetail (RowID, MRowID, EmpRowID, WorkDay) VALUES ('CT1', 'CT', 'C2', 31)"))
        Dim _Args As Object() = {"2026/07", "CN01", "SX"}
        Dim _Names As String() = {"@PeriodID", "@BranchID", "@DepartmentID"}
        Assert.True(Data.JS_fExecuteNonQuery("HT_spTimeCheck_Post", _Names, _Args, True))
        Assert.True(Data.JS_fExecuteNonQuery("HT_spTimeSheetCheck_Post", _Names, _Args, True))
        ' Leave for C1 now covers the 6th, and C2's days rise to 32. The test expects both check
        ' procedures to return False.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO HT_tblTimeDayOffDetail (RowID, MRowID, EmpRowID, Date1, Date2) VALUES ('CO1', 'CO', 'C1', '2026-07-06', '2026-07-07'); " &
            "UPDATE HT_tblTimeSheetDetail SET WorkDay = 32 WHERE RowID = 'CT1'"))
        Assert.False(Data.JS_fExecuteNonQuery("HT_spTimeCheck_Post", _Names, _Args, True))
        Assert.False(Data.JS_fExecuteNonQuery("HT_spTimeSheetCheck_Post", _Names, _Args, True))
    End Sub

    <Fact>
    Public Sub ExcelImport_ReplacesTheSameDaysImportWithoutDoublingIt()
        Employees("X")
        ' A staging table named z + OutputName + _ItemTime holds three rows. Only the two in June
        ' fall inside the imported range.
        Assert.True(Data.JS_fExecuteNonQuery("CREATE TABLE [z" & Common.JS_OutputName & "_ItemTime] (WorkDate datetime, EmployeeID nvarchar(50), WorkDay decimal(28, 4), WorkHour decimal(28, 4)); " &
            "INSERT INTO [z" & Common.JS_OutputName & "_ItemTime] VALUES ('2026-06-08', 'X01', 1, 8), ('2026-06-08', 'X02', 0.5, 4), ('2026-07-01', 'X01', 1, 8)"))
        For i As Integer = 1 To 2
            ' The same range is imported twice to show a repeat import replaces the first rather
            ' than adding to it.
            Assert.True(Data.JS_fExecuteNonQuery("HT_spItemTime_Imp", {"@Date1", "@Date2", "@CreatorID", "@OutputName"}, {#6/1/2026#, #6/30/2026#, "ADMIN", Common.JS_OutputName}, True))
        Next
        ' 1 + 0.5 = 1.5 days for June. A doubled import would give 3.
        Assert.Equal(1.5D, CDec(Rows("SELECT SUM(D.WorkDay) FROM HT_tblItemTimeTDetail D INNER JOIN HT_tblItemTimeT T ON T.MRowID = D.MRowID WHERE T.PeriodID = '2026/06'")(0)(0)))
    End Sub

    ''' <summary>A screen of the menu _MenuID, shown as the client shows it, out of design mode.</summary>
    Private Shared Function Screen(Of T As {JS_Form, New})(ByVal _MenuID As String) As T
        Common.JS_IsDesignMode = False
        Return CFListTests.Open(Of T)(_MenuID)
    End Function

    <Fact>
    Public Sub ItemPrice_CopyOnTheListTabTakesTheLinesOfTheListCopied()
        ' List A holds only SP1 and list B only SP2. Both are in the same period and branch.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO HT_tblItemPrice (MRowID, PriceDate, PriceName, PeriodID1, PeriodID2, BranchID, iApp) VALUES " &
            "('KA', '2026-05-01', N'A', '2026/05', '2026/05', 'CN01', 1), ('KB', '2026-05-02', N'B', '2026/05', '2026/05', 'CN01', 1); " &
            "INSERT INTO HT_tblItemPriceDetail (RowID, MRowID, ItemID, PriceOH) VALUES ('KA1', 'KA', 'SP1', 100), ('KB1', 'KB', 'SP2', 200)"))
        Try
            Using _Form As HT_frmItemPrice = Screen(Of HT_frmItemPrice)("TPP")
                Dim _Type As Type = GetType(HT_frmItemPrice)
                Dim _List As BindingSource = _Type.GetProperty("bds", Flags).GetValue(_Form)
                Dim _Tabs = _Type.GetProperty("SuperTabControl1", Flags).GetValue(_Form)
                ' A's lines are shown on the detail tab; back on the list tab, B is picked and copied.
                _List.Position = _List.Find("MRowID", "KA")
                ' Switching to the detail tab and back loads A's lines into the screen before B is
                ' picked.
                _Tabs.SelectedTabIndex = 1
                _Tabs.SelectedTabIndex = 0
                _List.Position = _List.Find("MRowID", "KB")
                ' The Copy action is picked by the sender's Tag, so a Button carrying "Copy" is
                ' passed as the sender.
                _Type.GetMethod("JS_ActionBar1_SubItemClick", Flags).Invoke(_Form, {New Button With {.Tag = "Copy"}, EventArgs.Empty})
                Dim _Lines As DataTable = _Type.GetField("_dtD", Flags).GetValue(_Form)
                ' Only B's SP2 may be copied. A line of A left over from the detail tab would fail
                ' this.
                Assert.Equal({"SP2"}, _Lines.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("ItemID"))).ToArray())
            End Using
        Finally
            Common.JS_IsDesignMode = True
        End Try
    End Sub

    <Fact>
    Public Sub ItemPriceAdd_OnASortedListAddsTheItemChosen()
        ' The two items are marked IsHRM, and grid layout TPM2I gives the pick list its ID and
        ' name columns.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblItemList (ItemID, ItemName, InvUMID, IsHRM) VALUES ('KX1', N'Một', 'C', 1), ('KX2', N'Hai', 'C', 1); " &
            "INSERT INTO AP_tblGridBar (SearchID, GridColData, GridColName, GridColWidth, IsVisible, IsReadOnly, DataType, GridColFormat, GridColOrder) VALUES " &
            "('TPM2I', 'ItemID', N'Mã', 100, 1, 1, 0, NULL, 10), ('TPM2I', 'ItemName', N'Tên', 200, 1, 1, 0, NULL, 20)"))
        Try
            Using _Form As HT_frmItemPriceAdd = Screen(Of HT_frmItemPriceAdd)("TPP")
                Dim _Type As Type = GetType(HT_frmItemPriceAdd)
                Dim _List As BindingSource = _Type.GetProperty("bds", Flags).GetValue(_Form)
                Dim _Grid As DataGridView = _Type.GetProperty("dgvList", Flags).GetValue(_Form)
                ' After the descending sort, the grid's first row is the view's first row, not
                ' necessarily the table's first row.
                _List.Sort = "ItemID DESC"
                _Grid.CurrentCell = _Grid(0, 0)
                _Type.GetMethod("btnAdd_Click", Flags).Invoke(_Form, {Nothing, EventArgs.Empty})
                Dim _Chosen As DataTable = _Type.GetField("_dtDetail", Flags).GetValue(_Form)
                ' The chosen line must be the item shown first in the sorted view, which is read
                ' from _List(0).
                Assert.Equal({CStr(CType(_List(0), DataRowView)("ItemID"))}, _Chosen.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("ItemID"))).ToArray())
            End Using
        Finally
            Common.JS_IsDesignMode = True
        End Try
    End Sub
End Class
