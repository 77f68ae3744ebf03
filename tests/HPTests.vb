Imports System.Reflection
Imports System.Windows.Forms
Imports Cyvotor.HP
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' The rules of 003_CyvotorHP's entry screens that hold before anything is saved, with the payroll setup
''' read from the SQL Server stand-in: one row per employee and remark in an allowance adjustment.
''' </summary>
Public Class HPTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' Sets DataDirectory in the AppDomain before the connection string is built, so the connection
    ''' string resolves to the fixture's store. The zero result is asserted before any test touches
    ''' data. The user and branch are then set on the shared Common class, which the forms and
    ''' procedures read.
    ''' </summary>
    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01"
    End Sub

    ''' <summary>
    ''' EmpDuplicated is private, so it is reached by reflection on a table planted in _dtEmp. A
    ''' duplicate is an employee and remark pair: E01 with A and with B, and E02 with A, are all
    ''' distinct, so the first call must return False.
    ''' </summary>
    <Fact>
    Public Sub AllowanceAdj_AnEmployeeTwiceWithTheSameRemarksIsRefused()
        Using _Form As New HP_frmAllowanceAdj
            Dim _Emp As New DataTable
            _Emp.Columns.Add("EmployeeID", GetType(String)) : _Emp.Columns.Add("Remarks", GetType(String))
            _Emp.Rows.Add("E01", "A") : _Emp.Rows.Add("E01", "B") : _Emp.Rows.Add("E02", "A")
            Dim _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
            GetType(HP_frmAllowanceAdj).GetField("_dtEmp", _Flags).SetValue(_Form, _Emp)
            Dim _Dup As MethodInfo = GetType(HP_frmAllowanceAdj).GetMethod("EmpDuplicated", _Flags)
            Assert.False(CBool(_Dup.Invoke(_Form, Nothing)))

            ' The refusal names the employee in an error box, closed here once it shows.
            _Emp.Rows.Add("E01", "A")
            ' The error box is raised during the Invoke. A Windows Forms timer ticks only on the
            ' thread's message loop, so it can fire while the box is pumping messages. It polls
            ' every 300 ms until the box appears, stops before reading Msg so no second tick runs,
            ' and closes the box so the Invoke can return.
            Dim _Msg As String = ""
            Dim _Timer As New Timer With {.Interval = 300}
            AddHandler _Timer.Tick, Sub()
                                        ' FirstOrDefault gives Nothing until the box is open, so
                                        ' early ticks just return and the timer keeps polling.
                                        Dim _Box As Form = Application.OpenForms.OfType(Of JS_frmErrShow)().FirstOrDefault()
                                        If _Box Is Nothing Then Exit Sub
                                        _Timer.Stop()
                                        _Msg = CType(_Box, JS_frmErrShow).Msg
                                        _Box.Close()
                                    End Sub
            _Timer.Start()
            Assert.True(CBool(_Dup.Invoke(_Form, Nothing)))
            ' The added row makes the pair E01 with remark A appear twice, and the message is
            ' expected to count it that way.
            Assert.Contains("E01 (2 lần)", _Msg)
        End Using
    End Sub
    ''' <summary>
    ''' Returns the rows of the whole result. Callers index (0) directly, so an empty result throws
    ''' rather than failing an assertion.
    ''' </summary>
    Private Shared Function Rows(ByVal _SQL As String) As DataRowCollection
        Return Data.JS_fReturnDataTable(_SQL, False).Rows
    End Function

    ''' <summary>Two employees of November 2026 with their jobs and the decisions in force (the later one of the first still waits for approval).</summary>
    Private Shared Sub Employees(ByVal _Prefix As String)
        ' The first employee has three decisions. Only the approved 2026-11-01 one (10,400,000
        ' over 26 days, which is 400,000 a day and 50,000 an hour over 8 hours) matches the
        ' expected pay. The later 99,000,000 decision has iApp 1. The second employee has DayStd 0
        ' and WorkHour 0, so the setup's standard days apply.
        Assert.True(Data.JS_fExecuteNonQuery(String.Format("INSERT INTO HR_tblEmployeeList (EmpRowID, JobRowID, EmployeeID, EmployeeName, EnterDate) VALUES " &
            "('{0}1', '{0}J1', '{0}01', N'An', '2020-01-01'), ('{0}2', '{0}J2', '{0}02', N'Bình', '2020-01-01'); " &
            "INSERT INTO HR_tblEmployeeJob (RowID, EmpRowID, BranchID, DepartmentID, JobTitleID, BeginDate) VALUES " &
            "('{0}J1', '{0}1', 'CN01', 'D01', 'NV', '2020-01-01'), ('{0}J2', '{0}2', 'CN01', 'D01', 'TP', '2020-01-01'); " &
            "INSERT INTO HR_tblEmployeeSalary (RowID, EmpRowID, EffectDate, BasicSalary, InsurSalary, BonusSalary, SalaryRate, DayStd, WorkHour, iApp) VALUES " &
            "('{0}S0', '{0}1', '2026-01-01', 5200000, 0, 0, 100, 26, 8, 2), ('{0}S1', '{0}1', '2026-11-01', 10400000, 8000000, 1040000, 100, 26, 8, 2), " &
            "('{0}S2', '{0}1', '2026-11-10', 99000000, 0, 0, 100, 26, 8, 1), ('{0}S3', '{0}2', '2026-01-01', 7800000, 7800000, 0, 100, 0, 0, 2)", _Prefix)))
    End Sub

    <Fact>
    Public Sub Payroll_PaysTheDaysAndOvertimeAddsAllowancesAndDeductsInsuranceDeductionsAndAdvances()
        Employees("P")
        ' Two timesheets are dated 11-10 and 11-24, with 11 days each for P1 (4 overtime hours on
        ' the second) and 10 days each for P2. The October allowance of 9,000,000 and the price
        ' list with iApp 1 at 9,999 are there to be left out.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO HT_tblTimeSheet (MRowID, WorkDate, PeriodID, BranchID) VALUES ('PT1', '2026-11-10', '2026/11', 'CN01'), " &
            "('PT2', '2026-11-24', '2026/11', 'CN01'); INSERT INTO HT_tblTimeSheetDetail (RowID, MRowID, EmpRowID, WorkDay, OTHour) VALUES " &
            "('PD1', 'PT1', 'P1', 11, 0), ('PD2', 'PT2', 'P1', 11, 4), ('PD3', 'PT1', 'P2', 10, 0), ('PD4', 'PT2', 'P2', 10, 0); " &
            "INSERT INTO HR_tblAllowanceList (AllowanceID, AllowanceName, PrintID) VALUES ('PPC', N'Ăn trưa', 'PC'), ('PTG', N'Thưởng', 'TG'), ('PBL', N'Phạt', 'BL'); " &
            "INSERT INTO HP_tblAllowance (MRowID, PeriodID, BranchID, AllowanceID) VALUES ('PA1', '2026/11', 'CN01', 'PPC'), ('PA2', '2026/11', 'CN01', 'PTG'), " &
            "('PA3', '2026/11', 'CN01', 'PBL'), ('PA4', '2026/10', 'CN01', 'PPC'); INSERT INTO HP_tblAllowanceDetail (RowID, MRowID, EmpRowID, AllowanceAmt) VALUES " &
            "('PL1', 'PA1', 'P1', 500000), ('PL2', 'PA1', 'P2', 500000), ('PL3', 'PA2', 'P1', 1000000), ('PL4', 'PA3', 'P1', 200000), ('PL5', 'PA4', 'P1', 9000000); " &
            "INSERT INTO HI_tblInsurance (MRowID, PeriodID, BranchID) VALUES ('PI1', '2026/11', 'CN01'); " &
            "INSERT INTO HI_tblInsuranceDetail (MRowID, EmpRowID, SIAmtEmp, HIAmtEmp, JLAmtEmp, UFAmtEmp) VALUES ('PI1', 'P1', 640000, 120000, 80000, 10000); " &
            "INSERT INTO HT_tblItemPrice (MRowID, PriceDate, PeriodID1, PeriodID2, BranchID, iApp) VALUES ('PH1', '2026-01-01', '2026/01', '2026/12', 'CN01', 2), " &
            "('PH2', '2026-11-01', '2026/11', '2026/11', 'CN01', 1); INSERT INTO HT_tblItemPriceDetail (RowID, MRowID, ItemID, PriceOH) VALUES " &
            "('PR1', 'PH1', 'SP1', 2000), ('PR2', 'PH2', 'SP1', 9999); INSERT INTO HT_tblItemPrivate (MRowID, PeriodID, BranchID) VALUES ('PV1', '2026/11', 'CN01'); " &
            "INSERT INTO HT_tblItemPrivateDetail (RowID, MRowID, EmpRowID, ItemID, Quantity) VALUES ('PW1', 'PV1', 'P2', 'SP1', 100)"))
        ' The advance of the 15th pays the days of the timesheets dated by then.
        Dim _Advance As DataTable = Data.JS_fReturnDataTable("HP_spSalaryPayment_Load", {"@PeriodID", "@BranchID", "@AdvanceDate", "@IsAdvance"},
                                                             {"2026/11", "CN01", #11/15/2026#, True}, True)
        ' By 11-15 only the sheet dated 11-10 counts. P1 gets 11 × 400,000 = 4,400,000, and P2
        ' gets 10 × 300,000 = 3,000,000, since 7,800,000 / 26 = 300,000. The same rate gives P2's
        ' later gross of 6,700,000: 20 × 300,000, plus the 500,000 lunch, plus 100 items × 2,000.
        Assert.Equal({4400000D, 3000000D}, _Advance.AsEnumerable().OrderBy(Function(r) r("EmployeeID")).Select(Function(r) CDec(r("PaymentAmt"))).ToArray())
        ' Only P1's advance is recorded as paid, so only P1 has an advance deducted in the post.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO HP_tblSalaryPayment (MRowID, PeriodID, BranchID, IsAdvance) VALUES ('PP1', '2026/11', 'CN01', 1); " &
            "INSERT INTO HP_tblSalaryPaymentDetail (RowID, MRowID, EmpRowID, PaymentAmt) VALUES ('PQ1', 'PP1', 'P1', 4400000)"))

        ' What the payroll screen (PZ01) runs for the period chosen.
        Assert.True(Data.JS_fExecuteNonQuery("HP_spSalaryMaster_Post", {"@PeriodID"}, {"2026/11"}, True))
        ' Overtime is 4 hours × 50,000 × 150% = 300,000. The bonus is 1,040,000 × 22/26 = 880,000.
        Dim _Pay As DataRow = Rows("SELECT * FROM HP_tblSalaryMaster WHERE PeriodID='2026/11' AND EmpRowID='P1'")(0)
        ' 400,000 a day for 22 days, 4 hours at 150% of 50,000, the fixed bonus for 22 of 26 days, the lunch and the bonus added.
        Assert.Equal({8800000D, 300000D, 880000D, 1500000D, 11480000D}, {"SalaryOH", "SalaryOT", "SalaryBonus", "AllowanceAmt", "IncomeGross"}.Select(Function(c) CDec(_Pay(c))).ToArray())
        ' Insurance is 640,000 + 120,000 + 80,000 = 840,000. The 10,000 union fee comes from
        ' UFAmtEmp, and the 200,000 line of the allowance printed BL is deducted, not added. The
        ' net is 11,480,000 − 1,050,000 = 10,430,000, and 4,400,000 of it was already advanced,
        ' which leaves 6,030,000.
        Assert.Equal({840000D, 10000D, 200000D, 10430000D, 4400000D, 6030000D}, {"InsurAmt", "UnionAmt", "ExceptionAmt", "IncomeNET", "AdvanceAmt", "PaymentAmt"}.Select(Function(c) CDec(_Pay(c))).ToArray())
        ' A decision without standard days takes the HR setup's; piece-rate work is paid at the approved price list's price.
        Assert.Equal(6700000D, CDec(Rows("SELECT IncomeGross FROM HP_tblSalaryMaster WHERE PeriodID='2026/11' AND EmpRowID='P2'")(0)(0)))

        ' The payslip of the period: the pay, the allowances that add, the deductions and the payments.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID) VALUES ('PS', 'BranchID', 'CN01'), ('PS', 'DepartmentID', 'D01')"))
        ' The session limits the payslip to branch CN01 and department D01. Output name T leads to
        ' the zT_-prefixed tables read next.
        Assert.True(Data.JS_fExecuteNonQuery("HP_rptItemPayslip", {"@PeriodID", "@EmployeeID", "@SessionID", "@OutputName"}, {"2026/11", "P01", "PS", "T"}, True))
        ' The A table holds the lunch and bonus that add (1,500,000). The X table holds the
        ' 200,000 deduction, and the P table holds the 4,400,000 advance.
        Assert.Equal(6030000D, CDec(Rows("SELECT PaymentAmt FROM [zT_HP_tmpItemPayslip]")(0)(0)))
        Assert.Equal(1500000D, CDec(Rows("SELECT SUM(AllowanceAmt) FROM [zT_HP_tmpItemPayslipA]")(0)(0)))
        Assert.Equal(200000D, CDec(Rows("SELECT SUM(AllowanceAmt) FROM [zT_HP_tmpItemPayslipX]")(0)(0)))
        Assert.Equal(4400000D, CDec(Rows("SELECT SUM(PaymentAmt) FROM [zT_HP_tmpItemPayslipP]")(0)(0)))
        ' The month's payment proposes the net less the advances.
        Dim _Month As DataTable = Data.JS_fReturnDataTable("HP_spSalaryPayment_Load", {"@PeriodID", "@BranchID", "@AdvanceDate", "@IsAdvance"},
                                                           {"2026/11", "CN01", #11/30/2026#, False}, True)
        ' DataTable.Select throws an index error if P01 is missing from the load.
        Assert.Equal(6030000D, CDec(_Month.Select("EmployeeID='P01'")(0)("PaymentAmt")))
    End Sub

    <Fact>
    Public Sub AllowanceCalc_GivesEachAllowanceToWhomItAppliesByItsKindOfValue()
        Employees("C")
        ' CA1 is a flat 500,000. CA2 is 20,000 per day and limited to listed employees whose term
        ' ends by Date2. C2's term ended in October, so only C1 gets 20 × 20,000. CA3 is 10% for
        ' job title TP, so C2 gets 10% of 7,800,000.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO HT_tblTimeSheet (MRowID, PeriodID, BranchID) VALUES ('CT1', '2026/11', 'CN01'); " &
            "INSERT INTO HT_tblTimeSheetDetail (RowID, MRowID, EmpRowID, WorkDay) VALUES ('CD1', 'CT1', 'C1', 20), ('CD2', 'CT1', 'C2', 10); " &
            "INSERT INTO HR_tblAllowanceList (AllowanceID, BranchID, ApplyID, AllowanceValueID, AllowanceValue, PrintID, IsDate2) VALUES " &
            "('CA1', 'CN01', 'T01', 'V01', 500000, 'PC', 0), ('CA2', 'CN01', 'T02', 'V02', 20000, 'PC', 1), ('CA3', 'CN01', 'T03', 'V03', 10, 'PC', 0); " &
            "INSERT INTO HR_tblAllowanceEmp (AllowanceID, EmpRowID, Date2) VALUES ('CA2', 'C1', '2026-12-31'), ('CA2', 'C2', '2026-10-31'); " &
            "INSERT INTO HR_tblAllowanceJob (AllowanceID, JobTitleID) VALUES ('CA3', 'TP'); " &
            "INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID) VALUES ('CS', 'BranchID', 'CN01')"))
        ' CA1 is run a second time so that its lines must be replaced, not added to, which keeps
        ' each employee to one line.
        For Each _ID As String In {"CA1", "CA2", "CA3", "CA1"}
            Assert.True(Data.JS_fExecuteNonQueryNoTrans("HP_spAllowance_Calc", {"@PeriodID", "@AllowanceID", "@CreatorID", "@SessionID"}, {"2026/11", _ID, "ADMIN", "CS"}, True))
        Next
        ' IsSystem = 1 keeps only the calculated documents. Amounts are formatted with "0" so the
        ' strings compare without decimal places.
        Dim _Lines As String() = Rows("SELECT A.AllowanceID, E.EmployeeID, D.AllowanceAmt FROM HP_tblAllowance A INNER JOIN HP_tblAllowanceDetail D ON D.MRowID = A.MRowID " &
            "INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE A.IsSystem = 1 AND A.AllowanceID LIKE 'CA%' AND E.EmployeeID LIKE 'C%' ORDER BY A.AllowanceID, E.EmployeeID") _
            .Cast(Of DataRow)().Select(Function(r) CStr(r(0)) & " " & CStr(r(1)) & " " & Convert.ToDecimal(r(2)).ToString("0")).ToArray()
        ' Every employee once (a second run replaces the first), the listed one still in term by the day worked, the job title by 10% of its basic salary.
        Assert.Equal({"CA1 C01 500000", "CA1 C02 500000", "CA2 C01 400000", "CA3 C02 780000"}, _Lines)
    End Sub

    <Fact>
    Public Sub AllowanceReport_SumsAnEmployeesLinesOfTwoAdjustments()
        Employees("R")
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO HR_tblAllowanceList (AllowanceID, AllowanceName, PrintID) VALUES ('RTG', N'Thưởng', 'PC'), ('RBL', N'Phạt', 'BL'); " &
            "INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID) VALUES ('RS', 'BranchID', 'CN01'), ('RS', 'DepartmentID', 'D01')"))
        ' Each document's MRowID also serves as the session of its staged line. The staging call
        ' runs before the document save under the same ID. R1 gets 100,000 and 250,000 of RTG and
        ' 70,000 of RBL.
        For Each _Doc As String() In {New String() {"RA1", "RTG", "100000"}, New String() {"RA2", "RTG", "250000"}, New String() {"RA3", "RBL", "70000"}}
            Assert.True(Data.JS_fExecuteNonQuery("HP_spAllowanceDetailTmp_Save", {"@EmpRowID", "@AllowanceAmt", "@iYear", "@iDay", "@RefDate", "@Remarks", "@SessionID"},
                                                 {"R1", CDec(_Doc(2)), 0, 0, DBNull.Value, "", _Doc(0)}, True))
            Assert.True(Data.JS_fExecuteNonQuery("HP_spAllowance_Save", {"@MRowID", "@PeriodID", "@BranchID", "@AllowanceID", "@Memo", "@CreatorID", "@SessionID"},
                                                 {_Doc(0), "2026/11", "CN01", _Doc(1), "", "ADMIN", _Doc(0)}, True))
        Next
        ' PrintID PC matches only RTG, so the 70,000 RBL line stays out. The single row must be
        ' 100,000 + 250,000 = 350,000.
        Assert.True(Data.JS_fExecuteNonQuery("HP_rptAllowance", {"@SessionID", "@PeriodID", "@EmployeeID", "@AllowanceID", "@PrintID", "@iOption", "@OutputName"},
                                             {"RS", "2026/11", "%", "%", "PC", 1, "T"}, True))
        Dim _Sum As DataRowCollection = Rows("SELECT EmployeeID, AllowanceID, AllowanceAmt FROM [zT_HP_rptAllowance1]")
        Assert.Equal(1, _Sum.Count)
        Assert.Equal(350000D, CDec(_Sum(0)("AllowanceAmt")))
    End Sub

    <Fact>
    Public Sub NumberCell_ReadsBackTheTextItShows()
        ' Under the invariant culture the cell accepts comma group separators and the decimal
        ' point it would display. Decimal equality ignores scale, so 1234567.50 equals 1234567.5.
        Dim _Cell As New TVNumberCell
        Dim _Style As New DataGridViewCellStyle With {.FormatProvider = Globalization.CultureInfo.InvariantCulture}
        Assert.Equal(1234567.5D, CDec(_Cell.ParseFormattedValue("1,234,567.50", _Style, Nothing, Nothing)))
    End Sub
End Class
