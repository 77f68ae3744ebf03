Imports System.Reflection
Imports System.Windows.Forms
Imports Cyvotor.HI
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' The jobs of 008_CyvotorHI with the payroll setup read from the SQL Server stand-in: the month's insurance
''' and PIT calculated from the saved salaries and payroll, with the rules they rest on, and the post-maternity
''' convalescence allowance.
''' </summary>
Public Class HITests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01"
    End Sub

    <Fact>
    Public Sub Convalescence_PaysAQuarterOfTheMinimumSalaryADayAtHomeAndTwoFifthsAway()
        Assert.True(Data.JS_fExecuteNonQuery("UPDATE HR_tblSetup SET MinSalarySI=1000000"))
        Using _Form As New HI_frmConvalescence
            Dim _Emp As New DataTable
            For Each _Col As String In {"MinSalaryInsur", "DayOff2", "DayOff3", "InsurAmt"}
                _Emp.Columns.Add(_Col, GetType(Decimal))
            Next
            _Emp.Rows.Add(0D, 4D, 5D, 0D)
            Dim _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
            GetType(HI_frmConvalescence).GetField("_dtEmp", _Flags).SetValue(_Form, _Emp)
            GetType(HI_frmConvalescence).GetMethod("Calc", _Flags).Invoke(_Form, New Object() {0})
            Assert.Equal(1000000D, CDec(_Emp.Rows(0)("MinSalaryInsur")))
            Assert.Equal(3000000D, CDec(_Emp.Rows(0)("InsurAmt")))
        End Using
    End Sub

    ''' <summary>Two employees of branch CN01 in department _Prefix & "D" with their jobs and approved salary
    ''' decisions (insurance salaries _Insur1 and 8,000,000, both paying SI, JL and PIT, the second HI by flag
    ''' _iHI2) and, for the first, a dependent from 2026/12; the HR setup is the new database's.</summary>
    Private Shared Sub Employees(ByVal _Prefix As String, ByVal _Insur1 As Decimal, ByVal _iHI2 As Integer)
        Assert.True(Data.JS_fExecuteNonQuery(String.Format("INSERT INTO AP_tblDepartmentList (DepartmentID, DepartmentName, BranchID) VALUES ('{0}D', N'P', 'CN01'); " &
            "INSERT INTO HR_tblEmployeeList (EmpRowID, JobRowID, EmployeeID, EmployeeName) VALUES ('{0}1', '{0}J1', '{0}01', N'An'), ('{0}2', '{0}J2', '{0}02', N'Bình'); " &
            "INSERT INTO HR_tblEmployeeJob (RowID, EmpRowID, BranchID, DepartmentID, BeginDate) VALUES ('{0}J1', '{0}1', 'CN01', '{0}D', '2026-01-01'), ('{0}J2', '{0}2', 'CN01', '{0}D', '2026-01-01'); " &
            "INSERT INTO HR_tblEmployeeSalary (RowID, EmpRowID, EffectDate, DayStd, InsurSalary, BasicSalary, SalaryRate, iInsurSocial, iInsurHealth, iInsurJobless, iPIT, iApp) VALUES " &
            "('{0}S1', '{0}1', '2026-01-01', 26, {1}, 20000000, 100, 1, 1, 1, 1, 2), ('{0}S2', '{0}2', '2026-01-01', 26, 8000000, 12000000, 100, 1, {2}, 1, 1, 2); " &
            "INSERT INTO HR_tblEmployeeFamily (RowID, EmpRowID, RefName, IsDependent, PeriodID1) VALUES ('{0}F', '{0}1', N'Con', 1, '2026/12')", _Prefix, _Insur1, _iHI2)))
    End Sub

    ''' <summary>Opens a calculation screen of the menu for the period 2026/12 and runs its calculation for branch
    ''' CN01 and the test's department, saved under the screen's session as its selections would be.</summary>
    Private Shared Sub Calculate(Of T As {JS_Form, New})(ByVal _MenuID As String, ByVal _Prefix As String, Optional ByVal _IsNew As Boolean = False)
        Using _Form As T = FATests.Open(Of T)(_MenuID)
            Dim _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
            Dim _Period As Cyvotor.ALL.AP_PeriodDate = GetType(T).GetProperty("AP_PeriodDate1", _Flags).GetValue(_Form, Nothing)
            _Period.Date1 = #12/1/2026# : _Period.Date2 = #12/31/2026#
            If _IsNew Then CType(GetType(T).GetProperty("chkIsNew", _Flags).GetValue(_Form, Nothing), CheckBox).Checked = True
            _Form.RowID = "S-" & _Prefix
            Assert.True(Data.JS_fExecuteNonQuery(String.Format("DELETE FROM AP_tblSessionList WHERE SessionID = '{0}'; INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID, IsRead, IsWrite, UserID) " &
                "VALUES ('{0}', 'BranchID', 'CN01', 1, 1, 'ADMIN'), ('{0}', 'DepartmentID', '{1}D', 1, 1, 'ADMIN')", _Form.RowID, _Prefix)))
            Assert.True(CBool(GetType(T).GetMethod("Run", _Flags).Invoke(_Form, Nothing)))
        End Using
    End Sub

    Private Shared Function Rows(ByVal _SQL As String) As String
        Return String.Join(";", Data.JS_fReturnDataTable(_SQL, False).AsEnumerable().Select(Function(r) String.Join(",", r.ItemArray.Select(Function(v) If(TypeOf v Is Decimal, CDec(v).ToString("0"), v.ToString())))))
    End Function

    <Fact>
    Public Sub InsuranceCalc_TakesEachShareOfTheInsuranceSalaryInForceAtTheSetupsRates()
        Employees("IC", 10000000D, 1)
        Calculate(Of HI_frmInsuranceCalc)("IZ01", "IC", True)
        ' 8% and 18% social, 1.5% and 3% health, 1% and 1% jobless insurance of 10,000,000 and 8,000,000 for the standard 26 days.
        Assert.Equal("IC1,26,800000,1800000,150000,300000,100000,100000;IC2,26,640000,1440000,120000,240000,80000,80000",
                     Rows("SELECT EmpRowID, WorkDay, SIAmtEmp, SIAmtCom, HIAmtEmp, HIAmtCom, JLAmtEmp, JLAmtCom FROM HI_tblInsuranceDetail WHERE EmpRowID LIKE 'IC%' ORDER BY EmpRowID"))
    End Sub

    <Fact>
    Public Sub InsuranceCalc_CapsTheSalaryPutsFlag2OnTheCompanyAndNothingBelowTheMinimumDays()
        Employees("IR", 50000000D, 2)
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO HT_tblTimeSheet (MRowID, PeriodID, BranchID) VALUES ('IRT', '2026/12', 'CN01'); " &
            "INSERT INTO HT_tblTimeSheetDetail (RowID, MRowID, EmpRowID, WorkDay) VALUES ('IRT1', 'IRT', 'IR1', 20), ('IRT2', 'IRT', 'IR2', 20)"))
        Calculate(Of HI_frmInsuranceCalc)("IZ01", "IR")
        ' The first's social and health insurance are capped at 23,000,000, its jobless at 62,000,000; the second's health
        ' insurance (flag 2) is all the company's: 4.5% of 8,000,000.
        Assert.Equal("IR1,20,23000000,50000000,1840000,1035000;IR2,20,8000000,8000000,640000,360000",
                     Rows("SELECT EmpRowID, WorkDay, SalaryCalcSI, SalaryCalcJL, SIAmtEmp, HIAmtEmp + HIAmtCom FROM HI_tblInsuranceDetail WHERE EmpRowID LIKE 'IR%' ORDER BY EmpRowID"))
        Assert.True(Data.JS_fExecuteNonQuery("UPDATE HT_tblTimeSheetDetail SET WorkDay = 10 WHERE RowID = 'IRT2'"))
        Calculate(Of HI_frmInsuranceCalc)("IZ01", "IR")
        ' 10 days are under the setup's minimum of 11: nothing is due.
        Assert.Equal("0,0,0", Rows("SELECT SIAmtEmp + SIAmtCom, HIAmtEmp + HIAmtCom, JLAmtEmp + JLAmtCom FROM HI_tblInsuranceDetail WHERE EmpRowID = 'IR2'"))
    End Sub

    <Fact>
    Public Sub PITCalc_TaxesThePayrollsGrossLessDeductionsByTheBrackets()
        Employees("PC", 10000000D, 1)
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO HI_tblPITTable (PITID, PITName) VALUES ('A0', N'Lũy tiến'); " &
            "INSERT INTO HI_tblPITTableDetail (RowID, PITID, Amount1, Amount2, PITRate) VALUES ('A01', 'A0', 0, 5000000, 5), ('A02', 'A0', 5000000, 10000000, 10); " &
            "INSERT INTO HP_tblSalaryMaster (PeriodID, EmpRowID, BranchID, SalaryRowID, IncomeGross) VALUES ('2026/12', 'PC1', 'CN01', 'PCS1', 20000000), ('2026/12', 'PC2', 'CN01', 'PCS2', 12000000); " &
            "INSERT INTO HI_tblInsurance (MRowID, PeriodID, BranchID) VALUES ('PCI', '2026/12', 'XX'); " &
            "INSERT INTO HI_tblInsuranceDetail (MRowID, EmpRowID, SIAmtEmp, HIAmtEmp, JLAmtEmp) VALUES ('PCI', 'PC1', 800000, 150000, 100000)"))
        Calculate(Of HI_frmPITCalc)("IZ02", "PC")
        ' 20,000,000 - (9,000,000 + 1,050,000 insurance) - 3,600,000 for the dependent = 6,350,000: 5% of 5,000,000
        ' and 10% of 1,350,000. 12,000,000 - 9,000,000 = 3,000,000: 5%.
        Assert.Equal("PC1,10050000,3600000,385000,19615000;PC2,9000000,0,150000,11850000",
                     Rows("SELECT EmpRowID, PITAmtDed1, PITAmtDed2, PITAmt, IncomeNET FROM HI_tblPITDetail WHERE EmpRowID LIKE 'PC%' ORDER BY EmpRowID"))
    End Sub

    <Fact>
    Public Sub PITGross_TaxesEachBracketsPartAndTheSetupFreesHalf()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO HI_tblPITTable (PITID, PITName) VALUES ('B0', N'Lũy tiến'); " &
            "INSERT INTO HI_tblPITTableDetail (RowID, PITID, Amount1, Amount2, PITRate) VALUES ('B01', 'B0', 0, 5000000, 5), ('B02', 'B0', 5000000, 0, 10)"))
        Assert.Equal(0D, Cyvotor.ALL.HRFuns.JS_fPITGross("B0", 0D))
        Assert.Equal(100000D, Cyvotor.ALL.HRFuns.JS_fPITGross("B0", 2000000D))
        ' The last bracket has no top: 250,000 + 10% of 45,000,000.
        Assert.Equal(4750000D, Cyvotor.ALL.HRFuns.JS_fPITGross("B0", 50000000D))
        Assert.Equal(0D, Cyvotor.ALL.HRFuns.JS_fPITFree("B0", 4750000D))
        Assert.True(Data.JS_fExecuteNonQuery("UPDATE HR_tblSetup SET iPITFree = 1"))
        Assert.Equal(2375000D, Cyvotor.ALL.HRFuns.JS_fPITFree("B0", 4750000D))
        Assert.True(Data.JS_fExecuteNonQuery("UPDATE HR_tblSetup SET iPITFree = 0"))
    End Sub

    ''' <summary>A new insurance payment (IIP) with a retained amount above its opening balance and lines: the amount payable
    ''' stays at the box's minimum of 0 when the retained amount is typed and when the period's lines, none, are read.</summary>
    <Fact>
    Public Sub InsurancePayment_RetainedAboveWhatIsDueLeavesNothingPayable()
        Common.JS_IsDesignMode = False
        Try
            Using _Form As HI_frmInsurancePayment = FATests.Open(Of HI_frmInsurancePayment)("IIP")
                FATests.Press(_Form, "JS_ActionBar1_AddClick")
                For Each _Name As String In {"cmbSalaryPeriodID", "cmbPaymentPeriodID"}
                    _Form.Controls.Find(_Name, True)(0).Text = "2026/01"
                Next
                _Form.Controls.Find("cmbBranchID", True)(0).Text = "CN01"
                Dim _Payable As NumericUpDown = CType(_Form.Controls.Find("nudPayableAmt", True)(0), NumericUpDown)
                CType(_Form.Controls.Find("nudRetainedAmt", True)(0), NumericUpDown).Value = 200000D
                Assert.Equal(0D, _Payable.Value)
                FATests.Press(_Form, "btnData_Click")
                Assert.Equal(0D, _Payable.Value)
            End Using
        Finally
            Common.JS_IsDesignMode = True
        End Try
    End Sub
End Class
