Imports System.Reflection
Imports System.Windows.Forms
Imports Cyvotor.HR
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' The rules of 020_CyvotorHR's allowance list that hold before anything is read or saved: health and
''' jobless insurance follow social insurance, and iApp 2 or more is an approved allowance.
''' </summary>
Public Class HRTests

    ''' <summary>
    ''' Each test gets a new instance, so DataDirectory is set again before every test. It points at
    ''' the fixture's BinDir because these checks only set controls on a form and read them back,
    ''' and never open the per-class store.
    ''' </summary>
    Public Sub New()
        AppDomain.CurrentDomain.SetData("DataDirectory", SqlServerFixture.BinDir)
    End Sub

    ''' <summary>
    ''' Reads a property by name, public or not. VB exposes the designer's WithEvents control fields
    ''' as properties, so controls are reached this way. If no property has that name, GetProperty
    ''' returns Nothing and the call throws, which makes a renamed control fail the test here.
    ''' </summary>
    Private Shared Function Member(ByVal _Obj As Object, ByVal _Name As String) As Object
        Return _Obj.GetType().GetProperty(_Name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(_Obj, Nothing)
    End Function

    <Fact>
    Public Sub AllowanceList_InsuranceFollowsSocialInsuranceAndApprovalFollowsiApp()
        ' The form is built but never shown. The assertions therefore depend only on the handlers
        ' that run when a value changes, not on Load.
        Using _Form As New HR_frmAllowanceList
            ' Member returns Object. Assigning it straight to a JS_CheckBox compiles only because
            ' of Option Strict Off's implicit conversion.
            Dim _SI As JS_CheckBox = Member(_Form, "chkIsSI")
            ' Checking social insurance is expected to check both health (HI) and jobless (JL)
            ' insurance in the same step.
            _SI.Checked = True
            Assert.True(CType(Member(_Form, "chkIsHI"), JS_CheckBox).Checked)
            Assert.True(CType(Member(_Form, "chkIsJL"), JS_CheckBox).Checked)
            ' Only JL is asserted to clear when social insurance is unchecked. The state of HI
            ' afterwards is not checked.
            _SI.Checked = False
            Assert.False(CType(Member(_Form, "chkIsJL"), JS_CheckBox).Checked)

            Dim _iApp As JS_NumericUpDown = Member(_Form, "nudiApp")
            Dim _App As JS_CheckBox = Member(_Form, "chkIsApp")
            ' The boundary is between 1 and 2: iApp 2 must check chkIsApp, and going back to 1
            ' must clear it again.
            _iApp.Value = 2
            Assert.True(_App.Checked)
            _iApp.Value = 1
            Assert.False(_App.Checked)
        End Using
    End Sub
End Class

''' <summary>
''' 020_CyvotorHR's employee records against the SQL Server stand-in, through the screens' own handlers: an employee saved
''' with the job of its fields' tabs and edited, a department's branch handed to its employee, a salary decision saved and
''' read back by its dialog, the HR reports' employees of the session with the decision in force, and pregnancies saved
''' with their check-ups.
''' </summary>
Public Class HREmployeeTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    ''' <summary>
    ''' xUnit builds this class once per test and shares one SqlServerFixture across the class.
    ''' DataDirectory points at the fixture's StoreDir, and connecting must return 0 before the test
    ''' goes on. The session is signed in as ADMIN in branch CN01, with design mode off; Dispose
    ''' turns design mode back on.
    ''' </summary>
    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01" : Common.JS_IsAdmin = True
        Common.JS_IsDesignMode = False
        ' The four lookup lists are emptied and reseeded on every construction, so each test
        ' starts from the same department D01 (branch CN01), job title NV, salary L01 and currency
        ' VND. Employee tables are not cleared. For that reason each test uses its own ID prefix
        ' (NV, KD, R, W, X) and queries by it.
        Data.JS_fExecuteNonQuery("DELETE FROM AP_tblDepartmentList; DELETE FROM HC_tblJobTitleList; DELETE FROM HC_tblSalaryList; DELETE FROM CF_tblForgList; " &
            "INSERT INTO AP_tblDepartmentList (DepartmentID, DepartmentName, BranchID) VALUES ('D01', N'Kế toán', 'CN01'); " &
            "INSERT INTO HC_tblJobTitleList (JobTitleID, JobTitleName) VALUES ('NV', N'Nhân viên'); " &
            "INSERT INTO HC_tblSalaryList (SalaryID, SalaryName) VALUES ('L01', N'Lương'); INSERT INTO CF_tblForgList (ForgID, ForgName) VALUES ('VND', N'Đồng')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Common.JS_IsDesignMode = True
    End Sub

    ''' <summary>
    ''' Instance members of any visibility, used to reach private handlers, designer controls and
    ''' private fields.
    ''' </summary>
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>
    ''' Controls.Find with searchAllChildren True also finds controls nested in tabs and panels. The
    ''' first match is taken, and a name with no match throws IndexOutOfRangeException.
    ''' </summary>
    Private Shared Function Ctl(ByVal _Form As Form, ByVal _Name As String) As Control
        Return _Form.Controls.Find(_Name, True)(0)
    End Function

    ''' <summary>
    ''' Calls a handler by name as a click would, with a Nothing sender and EventArgs.Empty, so a
    ''' handler that reads its sender gets Nothing. DoEvents then drains the queued window messages
    ''' before the caller asserts.
    ''' </summary>
    Private Shared Sub Press(ByVal _Form As Form, ByVal _Handler As String)
        _Form.GetType().GetMethod(_Handler, Flags).Invoke(_Form, New Object() {Nothing, EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Returns the rows of the query's result table. All data checks read the store directly
    ''' through this.
    ''' </summary>
    Private Shared Function Rows(ByVal _SQL As String) As DataRowCollection
        Return Data.JS_fReturnDataTable(_SQL, False).Rows
    End Function

    ''' <summary>The employee screen as the menu (HRE) opens it.</summary>
    Private Shared Function Employees() As HR_frmEmployeeList
        ' The HRE menu's rights check must pass for the signed-in ADMIN; otherwise the test stops
        ' before any screen opens.
        Dim _Allow As New JS_MenuAllow("HRE")
        Assert.True(_Allow.Allow())
        Dim _Form As New HR_frmEmployeeList With {.MenuAllow = _Allow}
        _Form.Show()
        ' Activated is not waited for after Show. The handler is invoked directly so the screen's
        ' loading runs before the first toolbar action.
        Press(_Form, "Me_Activated")
        Return _Form
    End Function

    ''' <summary>An employee added on the screen in department _Dept as an NV, and saved.</summary>
    Private Shared Sub AddEmployee(ByVal _Form As HR_frmEmployeeList, ByVal _ID As String, ByVal _Name As String, ByVal _Dept As String)
        ' Add, then the fields the save needs: ID, name, department and job title. The combos are
        ' set through Text with the seeded codes.
        Press(_Form, "JS_ActionBarEmp_AddClick")
        Ctl(_Form, "txtEmployeeID").Text = _ID
        Ctl(_Form, "txtEmployeeName").Text = _Name
        CType(Ctl(_Form, "cmbDepartmentID"), JS_ComboEx).Text = _Dept
        CType(Ctl(_Form, "cmbJobTitleID"), JS_ComboEx).Text = "NV"
        ' After Save the tests read Status: 1 when the employee was saved, 2 when the screen
        ' stayed in add mode because a field was refused.
        Press(_Form, "JS_ActionBarEmp_SaveClick")
    End Sub

    <Fact>
    Public Sub EmployeeList_SavesTheEmployeeWithTheJobOfItsTabsAndRefusesAnEmptyName()
        Using _Form As HR_frmEmployeeList = Employees()
            AddEmployee(_Form, "NV01", "Nguyễn Văn An", "D01")
            ' Status 1 shows NV01 was saved and the screen left add mode.
            Assert.Equal(CByte(1), _Form.Status)
            ' Edited in the session it was added in, the employee keeps its job row.
            Press(_Form, "JS_ActionBarEmp_EditClick")
            Ctl(_Form, "txtEmployeeName").Text = "Nguyễn Văn Anh"
            Press(_Form, "JS_ActionBarEmp_SaveClick")
            Assert.Equal(CByte(1), _Form.Status)

            ' The second employee is given an ID but no name. Save must refuse it, leave Status at
            ' 2 and put the required-field error on txtEmployeeName.
            Press(_Form, "JS_ActionBarEmp_AddClick")
            Ctl(_Form, "txtEmployeeID").Text = "NV02"
            Press(_Form, "JS_ActionBarEmp_SaveClick")
            Assert.Equal(CByte(2), _Form.Status)
            Assert.Equal("Dữ liệu này bắt buộc nhập.", Common.AP_Err.GetError(Ctl(_Form, "txtEmployeeName")))
        End Using
        ' The employee row links to its job through JobRowID. Only NV01 is expected, because NV02
        ' was refused, and its job row must carry branch CN01, department D01 and title NV.
        Dim _Saved As DataRowCollection = Rows("SELECT E.EmployeeID, J.BranchID, J.DepartmentID, J.JobTitleID FROM HR_tblEmployeeList E " &
                                                "INNER JOIN HR_tblEmployeeJob J ON J.RowID = E.JobRowID WHERE E.EmployeeID LIKE 'NV%'")
        Assert.Equal(1, _Saved.Count)
        Assert.Equal({"NV01", "CN01", "D01", "NV"}, _Saved(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
        ' Job rows are counted by EmpRowID. Exactly one means the edit updated the job row added
        ' with the employee instead of adding a second one.
        Assert.Equal(1, CInt(Rows("SELECT COUNT(*) FROM HR_tblEmployeeJob J INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = J.EmpRowID " &
                                  "WHERE E.EmployeeID = 'NV01'")(0)(0)))
    End Sub

    <Fact>
    Public Sub Department_AddedOnItsScreenIsInTheSignedInBranchSoItsEmployeeIsInTheBranchsReport()
        ' D02 is not among the seeded departments, so it exists only as the department screen
        ' saves it. No branch is typed; the test expects it to take the session's CN01.
        Using _Dept As New Cyvotor.AP.AP_frmDepartmentList With {.MenuAllow = New JS_MenuAllow("AD")}
            _Dept.Show()
            Application.DoEvents()
            Press(_Dept, "JS_ActionBar1_AddClick")
            Ctl(_Dept, "txtDepartmentID").Text = "D02"
            Ctl(_Dept, "txtDepartmentName").Text = "Kinh doanh"
            Press(_Dept, "JS_ActionBar1_SaveClick")
        End Using
        Using _Form As HR_frmEmployeeList = Employees()
            AddEmployee(_Form, "KD01", "Trần Bình", "D02")
        End Using
        ' The employee list (RE1) of the branch and department the session holds.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID) VALUES ('DS', 'BranchID', 'CN01'), ('DS', 'DepartmentID', 'D02')"))
        ' The report writes to a table named z + OutputName + _HR_tmpEmployeeList. With OutputName
        ' "D" that is zD_HR_tmpEmployeeList. Only KD01 is expected, since the other employees here
        ' are in D01.
        Assert.True(Data.JS_fExecuteNonQuery("HR_rptEmployeeList", {"@SessionID", "@Date2", "@OutputName"}, {"DS", Today, "D"}, True))
        Assert.Equal({"KD01"}, Rows("SELECT EmployeeID FROM [zD_HR_tmpEmployeeList]").Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub SalaryDecision_IsSavedAndReadBackByItsDialog()
        Dim _Allow As New JS_MenuAllow("HRE")
        Assert.True(_Allow.Allow())
        ' Status 2 opens the dialog for a new decision with RowID S1 for EmpRowID E1.
        Using _Form As New HR_frmEmployeeSalary With {.MenuID = "HRES", .MenuAllow = _Allow, .RowID = "S1", .EmpRowID = "E1", .Status = 2}
            _Form.Show()
            Application.DoEvents()
            Ctl(_Form, "txtDecisionNo").Text = "QDL-01"
            CType(Ctl(_Form, "cmbSalaryID"), JS_ComboEx).Text = "L01"
            CType(Ctl(_Form, "cmbOrglID"), JS_ComboEx).Text = "VND"
            CType(Ctl(_Form, "nudBasicSalary"), JS_NumericUpDown).Value = 10400000
            Press(_Form, "JS_ActionBar1_SaveClick")
            ' A saved decision closes the dialog with DialogResult.OK.
            Assert.Equal(DialogResult.OK, _Form.DialogResult)
        End Using
        ' Reopening the same RowID with Status 1 loads S1 back into the fields. The approval box
        ' was never touched, yet it is expected checked on reload.
        Using _Form As New HR_frmEmployeeSalary With {.MenuID = "HRES", .MenuAllow = _Allow, .RowID = "S1", .EmpRowID = "E1", .Status = 1}
            _Form.Show()
            Application.DoEvents()
            Assert.Equal("QDL-01", Ctl(_Form, "txtDecisionNo").Text)
            Assert.Equal(10400000D, CType(Ctl(_Form, "nudBasicSalary"), JS_NumericUpDown).Value)
            Assert.True(CType(Ctl(_Form, "chkIsApp"), JS_CheckBox).Checked)
        End Using
    End Sub

    <Fact>
    Public Sub SalaryAndQuitDecisions_TakeTheNumberAfterTheLastSavedOne()
        Dim _Allow As New JS_MenuAllow("HRE")
        Assert.True(_Allow.Allow())
        Dim _Nos As New List(Of String)
        ' Two new decisions with the same decision date. Each one is numbered by btnID_Click and
        ' then saved before the next is numbered, so the second sees the first.
        For Each _Row As String In {"N1", "N2"}
            Using _Form As New HR_frmEmployeeSalary With {.MenuID = "HRES", .MenuAllow = _Allow, .RowID = _Row, .EmpRowID = "E1", .Status = 2}
                _Form.Show()
                Application.DoEvents()
                CType(Ctl(_Form, "cldDecisionDate"), JS_Date).Value = New Date(2026, 11, 5)
                Press(_Form, "btnID_Click")
                _Nos.Add(Ctl(_Form, "txtDecisionNo").Text)
                CType(Ctl(_Form, "cmbSalaryID"), JS_ComboEx).Text = "L01"
                CType(Ctl(_Form, "cmbOrglID"), JS_ComboEx).Text = "VND"
                Press(_Form, "JS_ActionBar1_SaveClick")
            End Using
        Next
        Using _Form As HR_frmEmployeeList = Employees()
            For Each _ID As String In {"QV01", "QV02"}
                AddEmployee(_Form, _ID, "Lê Văn " & _ID, "D01")
                ' Each new employee's quit decision is edited, numbered from the quit date and
                ' saved before the next employee is added.
                Press(_Form, "btnQEdit_Click")
                CType(Ctl(_Form, "cldQuitedDate"), JS_Date).Value = New Date(2026, 11, 5)
                Press(_Form, "btnQuitID_Click")
                _Nos.Add(Ctl(_Form, "txtQuitedNo").Text)
                Press(_Form, "btnQSave_Click")
            Next
        End Using
        ' A number is the menu ID plus the two-digit year and month of the date, a dash and a
        ' three-digit sequence. For example, HRES + 26 + 11 + -001. Salary (HRES) and quit (HREQ)
        ' decisions keep separate sequences, so each starts at 001.
        Assert.Equal("HRES2611-001 HRES2611-002 HREQ2611-001 HREQ2611-002", String.Join(" ", _Nos))
    End Sub

    <Fact>
    Public Sub Reports_TakeTheSessionsEmployeesWithTheApprovedDecisionInForce()
        ' R01 has one approved decision with insurance and a 12-month increase due. R02's approved
        ' decisions end with RS3, which has no insurance, while the later RS4 is waiting (iApp 1).
        ' R03 is in D09, outside session RS's department D01.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblDepartmentList (DepartmentID, DepartmentName, BranchID) VALUES ('D09', N'Kho', 'CN01'); " &
            "INSERT INTO HR_tblEmployeeList (EmpRowID, JobRowID, EmployeeID, EmployeeName, EnterDate) VALUES " &
            "('R1', 'RJ1', 'R01', N'Có BH', '2020-01-01'), ('R2', 'RJ2', 'R02', N'Không BH', '2020-01-01'), ('R3', 'RJ3', 'R03', N'Bộ phận khác', '2020-01-01'); " &
            "INSERT INTO HR_tblEmployeeJob (RowID, EmpRowID, BranchID, DepartmentID, BeginDate) VALUES " &
            "('RJ1', 'R1', 'CN01', 'D01', '2020-01-01'), ('RJ2', 'R2', 'CN01', 'D01', '2020-01-01'), ('RJ3', 'R3', 'CN01', 'D09', '2020-01-01'); " &
            "INSERT INTO HR_tblEmployeeSalary (RowID, EmpRowID, EffectDate, iInsurSocial, IncreaseDue, iApp) VALUES " &
            "('RS1', 'R1', '2025-01-01', 1, 12, 2), ('RS2', 'R2', '2025-01-01', 1, 12, 2), ('RS3', 'R2', '2025-06-01', 0, 0, 2), " &
            "('RS4', 'R2', '2025-09-01', 1, 0, 1), ('RS5', 'R3', '2025-01-01', 1, 0, 2); " &
            "INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID) VALUES ('RS', 'BranchID', 'CN01'), ('RS', 'DepartmentID', 'D01')"))
        ' Runs a report for session RS with output name T. It appends @SessionID and @OutputName
        ' to the caller's parameters, then reads the employee IDs sorted from z + T + the given
        ' table suffix.
        Dim _Report = Function(_SP As String, _Names As String(), _Values As Object(), _Table As String) As String()
                          Assert.True(Data.JS_fExecuteNonQuery(_SP, _Names.Concat({"@SessionID", "@OutputName"}).ToArray(), _Values.Concat({"RS", "T"}).ToArray(), True))
                          Return Rows("SELECT EmployeeID FROM [zT" & _Table & "] ORDER BY EmployeeID").Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray()
                      End Function
        ' The later decision without insurance is in force for R02; the one still waiting for approval is not.
        Assert.Equal({"R01"}, _Report("HR_rptEmployeeInsur", {"@iOption"}, {1}, "_HR_tmpEmployeeInsur"))
        Assert.Equal({"R02"}, _Report("HR_rptEmployeeInsur", {"@iOption"}, {2}, "_HR_tmpEmployeeInsur"))
        ' R01's RS1 took effect at the start of 2025 with IncreaseDue 12, so its raise falls due
        ' on 2026-01-01. A due date one day earlier lists no one, and R02's decision in force has
        ' IncreaseDue 0.
        Assert.Equal({"R01"}, _Report("HR_rptEmployeeDueSalary", {"@DueDate"}, {#1/1/2026#}, "_HR_tmpEmployeeDueSalary"))
        Assert.Empty(_Report("HR_rptEmployeeDueSalary", {"@DueDate"}, {#12/31/2025#}, "_HR_tmpEmployeeDueSalary"))
    End Sub

    <Fact>
    Public Sub Pregnancy_IsSavedWithItsCheckUpsAndAnEditKeepsItsOwnDate()
        ' Check-up P1 has AlertStep 30. Both employees have Gender 1 and sit in D01 of CN01.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO HC_tblPregnantList (PregnantID, PregnantText, AlertStep) VALUES ('P1', N'Khám lần 1', 30); " &
            "INSERT INTO HR_tblEmployeeList (EmpRowID, JobRowID, EmployeeID, EmployeeName, Gender, EnterDate) VALUES " &
            "('W1', 'WJ1', 'W01', N'An', 1, '2020-01-01'), ('W2', 'WJ2', 'W02', N'Bình', 1, '2020-01-01'); " &
            "INSERT INTO HR_tblEmployeeJob (RowID, EmpRowID, BranchID, DepartmentID, BeginDate) VALUES " &
            "('WJ1', 'W1', 'CN01', 'D01', '2020-01-01'), ('WJ2', 'W2', 'CN01', 'D01', '2020-01-01')"))
        Dim _Allow As New JS_MenuAllow("HRP")
        Assert.True(_Allow.Allow())
        Using _Form As New HR_frmPregnant With {.MenuAllow = _Allow}
            _Form.Show()
            Press(_Form, "Me_Activated")
            ' The screen's list object is a private field, so it is read with GetField rather than
            ' through the property-based helper.
            Dim _List As HR_clsPregnant = _Form.GetType().GetField("_List", Flags).GetValue(_Form)
            ' The fields typed are left before the save, so their bindings write them into the list's row.
            Dim _Save = Sub()
                            ' WriteValue pushes each bound control's current value into the row at
                            ' the BindingSource's position.
                            For Each _Bind As Binding In _Form.BindingContext(_List.BindSource).Bindings : _Bind.WriteValue() : Next
                            Press(_Form, "JS_ActionBarList_SaveClick")
                        End Sub
            For Each _Pregnant In {New With {.EmployeeID = "W01", .FetusDate = #12/5/2026#}, New With {.EmployeeID = "W02", .FetusDate = #12/8/2026#}}
                Press(_Form, "JS_ActionBar1_AddClick")
                Ctl(_Form, "cmbEmployeeID").Text = _Pregnant.EmployeeID
                CType(Ctl(_Form, "cldFetusDate"), JS_Date).Value = _Pregnant.FetusDate
                ' btnGet_Click builds the new pregnancy's check-up lines before the save.
                Press(_Form, "btnGet_Click")
                _Save()
            Next
            ' The first one, edited, is saved again with its own date, not the one last shown.
            _List.BindSource.Position = 0
            Press(_Form, "JS_ActionBar1_EditClick")
            Ctl(_Form, "txtMemo").Text = "Sinh tháng 8"
            _Save()
        End Using
        ' The inner join with HR_tblPregnantDetail leaves out pregnancies that have no check-up
        ' lines, such as those other tests insert directly.
        Dim _Saved = Rows("SELECT E.EmployeeID, P.FetusDate, P.Memo, D.AlertDate FROM HR_tblPregnant P INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = P.EmpRowID " &
                          "INNER JOIN HR_tblPregnantDetail D ON D.MRowID = P.MRowID ORDER BY E.EmployeeID").Cast(Of DataRow)().
                          Select(Function(r) String.Join("|", CStr(r(0)), CDate(r(1)).ToString("yyyy-MM-dd"), CStr(r(2)), CDate(r(3)).ToString("yyyy-MM-dd"))).ToArray()
        ' Each alert date is the fetus date plus P1's 30 days. 2026-12-05 + 30 = 2027-01-04, and
        ' 2026-12-08 + 30 = 2027-01-07. W01's memo is the one typed during the edit.
        Assert.Equal({"W01|2026-12-05|Sinh tháng 8|2027-01-04", "W02|2026-12-08||2027-01-07"}, _Saved)
    End Sub

    <Fact>
    Public Sub Pregnancy_DeleteLogsTheEmployeeDeletedWhileOthersRemain()
        ' Both pregnancies go into the current period read from JS_APSetup, passed as @P, and they
        ' have no check-up lines.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO HR_tblEmployeeList (EmpRowID, JobRowID, EmployeeID, EmployeeName, Gender, EnterDate) VALUES " &
            "('X1', 'XJ1', 'X01', N'An', 1, '2020-01-01'), ('X2', 'XJ2', 'X02', N'Bình', 1, '2020-01-01'); " &
            "INSERT INTO HR_tblEmployeeJob (RowID, EmpRowID, BranchID, DepartmentID, BeginDate) VALUES " &
            "('XJ1', 'X1', 'CN01', 'D01', '2020-01-01'), ('XJ2', 'X2', 'CN01', 'D01', '2020-01-01'); " &
            "INSERT INTO HR_tblPregnant (MRowID, EmpRowID, PeriodID, FetusDate) VALUES ('XP1', 'X1', @P, '2025-01-01'), ('XP2', 'X2', @P, '2025-01-02')",
            {"@P"}, {New JS_APSetup().PeriodID}, False))
        Dim _Allow As New JS_MenuAllow("HRP")
        Assert.True(_Allow.Allow())
        Using _Form As New HR_frmPregnant With {.MenuAllow = _Allow}
            _Form.Show()
            Press(_Form, "Me_Activated")
            Dim _List As HR_clsPregnant = _Form.GetType().GetField("_List", Flags).GetValue(_Form)
            ' XP1 is made current before the delete. After it is gone, X02's row is the one left
            ' behind.
            _List.BindSource.Position = _List.BindSource.Find("MRowID", "XP1")
            Press(_Form, "JS_ActionBar1_DeleteClick")
        End Using
        ' JS_fReturn1Value returns a single value. The one HRP Delete entry must name X01, the
        ' employee whose pregnancy was deleted, not the one still shown.
        Assert.Equal("X01", Data.JS_fReturn1Value("SELECT EntryID FROM UT_tblAuditLog WHERE MenuID = 'HRP' AND ActionID = 'Delete'", False))
    End Sub
End Class
