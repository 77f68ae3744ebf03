-- HR: the payroll and personnel setup that Libs JS_HRSetup loads at start (HR programs read it through HR_spSetup_Get),
-- the employees with their jobs, salaries, family, degrees, contracts and cards, allowances and pregnancies (020).

CREATE TABLE HR_tblSetup (
    IsActive bit NOT NULL DEFAULT 1,
    WorkHour decimal(28, 4) NOT NULL DEFAULT 8,
    DayStd decimal(28, 4) NOT NULL DEFAULT 26,
    DecHour tinyint NOT NULL DEFAULT 2,
    DecDay tinyint NOT NULL DEFAULT 2,
    iDayOff tinyint NOT NULL DEFAULT 0,
    MinInsurDay decimal(28, 4) NOT NULL DEFAULT 14,
    MinSalarySI decimal(28, 4) NOT NULL DEFAULT 0,
    MaxSalarySI decimal(28, 4) NOT NULL DEFAULT 0,
    InsurSocialE decimal(28, 4) NOT NULL DEFAULT 8,
    InsurSocialC decimal(28, 4) NOT NULL DEFAULT 17.5,
    MaxSalaryHI decimal(28, 4) NOT NULL DEFAULT 0,
    InsurHealthE decimal(28, 4) NOT NULL DEFAULT 1.5,
    InsurHealthC decimal(28, 4) NOT NULL DEFAULT 3,
    MaxSalaryJL decimal(28, 4) NOT NULL DEFAULT 0,
    InsurJoblessE decimal(28, 4) NOT NULL DEFAULT 1,
    InsurJoblessC decimal(28, 4) NOT NULL DEFAULT 1,
    iUF tinyint NOT NULL DEFAULT 0,
    MaxSalaryUF decimal(28, 4) NOT NULL DEFAULT 0,
    RatioUFE decimal(28, 4) NOT NULL DEFAULT 1,
    RatioUFC decimal(28, 4) NOT NULL DEFAULT 2,
    AmtUFE decimal(28, 4) NOT NULL DEFAULT 0,
    AmtUFC decimal(28, 4) NOT NULL DEFAULT 0,
    iPITFree tinyint NOT NULL DEFAULT 0,
    IsUseScale bit NOT NULL DEFAULT 0,
    IsBonusCalcTG bit NOT NULL DEFAULT 0,
    IsSumBonusRate bit NOT NULL DEFAULT 1,
    IsNullTimeIn bit NOT NULL DEFAULT 0,
    IsNullTimeOut bit NOT NULL DEFAULT 0,
    IsSkill2Bonus bit NOT NULL DEFAULT 0,
    iYearSN int NOT NULL DEFAULT 0,
    VLYearBal int NOT NULL DEFAULT 0,
    VLYearSave tinyint NOT NULL DEFAULT 3,
    iVLYearCalc tinyint NOT NULL DEFAULT 0,
    iBranch tinyint NOT NULL DEFAULT 0,
    SIAcctID nvarchar(50) NULL,
    HIAcctID nvarchar(50) NULL,
    JLAcctID nvarchar(50) NULL,
    UFAcctID nvarchar(50) NULL,
    PITAcctID nvarchar(50) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- The payroll periods a branch works in (the current one and the open range).
CREATE TABLE HR_tblPeriodLocked (
    BranchID nvarchar(50) NOT NULL PRIMARY KEY,
    PeriodID nvarchar(7) NOT NULL,
    PeriodID1 nvarchar(7) NOT NULL,
    PeriodID2 nvarchar(7) NOT NULL
)
GO
-- The active setup with the branch's payroll periods (NULL when the branch has none: JS_HRSetup then takes the AP
-- setup's); WorkDay is the standard working days of a month.
CREATE PROCEDURE HR_spSetup_Get @BranchID nvarchar(50)
AS
    SELECT TOP 1 S.WorkHour, S.DayStd, S.DecHour, S.DecDay, S.iDayOff, S.MinInsurDay, S.MinSalarySI, S.MaxSalarySI, S.InsurSocialE,
        S.InsurSocialC, S.MaxSalaryHI, S.InsurHealthE, S.InsurHealthC, S.MaxSalaryJL, S.InsurJoblessE, S.InsurJoblessC, S.iUF,
        S.MaxSalaryUF, S.RatioUFE, S.RatioUFC, S.AmtUFE, S.AmtUFC, S.iPITFree, S.IsUseScale, S.IsBonusCalcTG, S.IsSumBonusRate,
        S.IsNullTimeIn, S.IsNullTimeOut, S.IsSkill2Bonus, S.iYearSN, S.VLYearBal, S.VLYearSave, S.iVLYearCalc, S.iBranch,
        S.SIAcctID, S.HIAcctID, S.JLAcctID, S.UFAcctID, S.PITAcctID, P.PeriodID, P.PeriodID1, P.PeriodID2, S.DayStd AS WorkDay
    FROM HR_tblSetup S LEFT JOIN HR_tblPeriodLocked P ON P.BranchID = @BranchID
    WHERE (S.IsActive = 1)
GO
CREATE PROCEDURE HR_spSetup_Save @WorkHour decimal(28, 4), @DayStd decimal(28, 4), @DecHour tinyint, @DecDay tinyint, @iDayOff tinyint,
    @MinInsurDay decimal(28, 4), @MinSalarySI decimal(28, 4), @MaxSalarySI decimal(28, 4), @InsurSocialE decimal(28, 4),
    @InsurSocialC decimal(28, 4), @MaxSalaryHI decimal(28, 4), @InsurHealthE decimal(28, 4), @InsurHealthC decimal(28, 4),
    @MaxSalaryJL decimal(28, 4), @InsurJoblessE decimal(28, 4), @InsurJoblessC decimal(28, 4), @iUF tinyint, @MaxSalaryUF decimal(28, 4),
    @RatioUFE decimal(28, 4), @RatioUFC decimal(28, 4), @AmtUFE decimal(28, 4), @AmtUFC decimal(28, 4), @iPITFree tinyint,
    @IsUseScale bit, @IsBonusCalcTG bit, @IsSumBonusRate bit, @IsNullTimeIn bit, @IsNullTimeOut bit, @IsSkill2Bonus bit,
    @iYearSN int, @VLYearBal int, @VLYearSave tinyint, @iVLYearCalc tinyint, @iBranch tinyint, @SIAcctID nvarchar(50),
    @HIAcctID nvarchar(50), @JLAcctID nvarchar(50), @UFAcctID nvarchar(50), @PITAcctID nvarchar(50), @CreatorID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM HR_tblSetup WHERE IsActive = 1) INSERT INTO HR_tblSetup (IsActive) VALUES (1)
    UPDATE HR_tblSetup SET WorkHour = @WorkHour, DayStd = @DayStd, DecHour = @DecHour, DecDay = @DecDay, iDayOff = @iDayOff,
        MinInsurDay = @MinInsurDay, MinSalarySI = @MinSalarySI, MaxSalarySI = @MaxSalarySI, InsurSocialE = @InsurSocialE,
        InsurSocialC = @InsurSocialC, MaxSalaryHI = @MaxSalaryHI, InsurHealthE = @InsurHealthE, InsurHealthC = @InsurHealthC,
        MaxSalaryJL = @MaxSalaryJL, InsurJoblessE = @InsurJoblessE, InsurJoblessC = @InsurJoblessC, iUF = @iUF, MaxSalaryUF = @MaxSalaryUF,
        RatioUFE = @RatioUFE, RatioUFC = @RatioUFC, AmtUFE = @AmtUFE, AmtUFC = @AmtUFC, iPITFree = @iPITFree, IsUseScale = @IsUseScale,
        IsBonusCalcTG = @IsBonusCalcTG, IsSumBonusRate = @IsSumBonusRate, IsNullTimeIn = @IsNullTimeIn, IsNullTimeOut = @IsNullTimeOut,
        IsSkill2Bonus = @IsSkill2Bonus, iYearSN = @iYearSN, VLYearBal = @VLYearBal, VLYearSave = @VLYearSave, iVLYearCalc = @iVLYearCalc,
        iBranch = @iBranch, SIAcctID = @SIAcctID, HIAcctID = @HIAcctID, JLAcctID = @JLAcctID, UFAcctID = @UFAcctID, PITAcctID = @PITAcctID,
        CreatorID = @CreatorID
    WHERE IsActive = 1
END
GO
CREATE PROCEDURE HR_spPeriodLocked_Save @BranchID nvarchar(50), @PeriodID nvarchar(7), @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7)
AS
    IF EXISTS (SELECT 1 FROM HR_tblPeriodLocked WHERE BranchID = @BranchID)
        UPDATE HR_tblPeriodLocked SET PeriodID = @PeriodID, PeriodID1 = @PeriodID1, PeriodID2 = @PeriodID2 WHERE BranchID = @BranchID
    ELSE
        INSERT INTO HR_tblPeriodLocked (BranchID, PeriodID, PeriodID1, PeriodID2) VALUES (@BranchID, @PeriodID, @PeriodID1, @PeriodID2)
GO
-- Employees (020 HR_frmEmployeeList): the person, and the current job row (JobRowID) among the job history.
CREATE TABLE HR_tblEmployeeList (
    EmpRowID nvarchar(50) NOT NULL PRIMARY KEY,
    JobRowID nvarchar(50) NULL,
    EmployeeID nvarchar(50) NOT NULL,
    BarCode nvarchar(50) NULL,
    EmployeeName nvarchar(100) NOT NULL,
    EmployeeNameASCII nvarchar(100) NULL,
    Gender tinyint NOT NULL DEFAULT 0,
    BirthDay datetime NULL,
    BirthPlace nvarchar(250) NULL,
    Native nvarchar(250) NULL,
    NativeProvinceID nvarchar(50) NULL,
    TAXCode nvarchar(50) NULL,
    UserID nvarchar(50) NULL,
    EnterDate datetime NULL,
    JoinDate datetime NULL,
    NationID nvarchar(50) NULL,
    ReligionID nvarchar(50) NULL,
    EthnicID nvarchar(50) NULL,
    MaritalID nvarchar(50) NULL,
    DegreeID nvarchar(50) NULL,
    IDNumber nvarchar(50) NULL,
    IDDate datetime NULL,
    IDPlace nvarchar(250) NULL,
    IDProvinceID nvarchar(50) NULL,
    PassportNo nvarchar(50) NULL,
    PassportDate datetime NULL,
    PassportPlace nvarchar(250) NULL,
    PassportDue datetime NULL,
    P_Mobile nvarchar(50) NULL,
    P_OfficeTel nvarchar(50) NULL,
    P_HomeTel nvarchar(50) NULL,
    P_OfficeEmail nvarchar(250) NULL,
    P_EmailYahoo nvarchar(250) NULL,
    P_EmailGmail nvarchar(250) NULL,
    P_EmailLive nvarchar(250) NULL,
    P_Skype nvarchar(250) NULL,
    P_Facebook nvarchar(250) NULL,
    P_Twitter nvarchar(250) NULL,
    P_Web nvarchar(250) NULL,
    P_Address1 nvarchar(500) NULL,
    P_ProvinceID1 nvarchar(50) NULL,
    P_DistrictID1 nvarchar(50) NULL,
    P_Address2 nvarchar(500) NULL,
    P_ProvinceID2 nvarchar(50) NULL,
    P_DistrictID2 nvarchar(50) NULL,
    InsurSocialNo nvarchar(50) NULL,
    InsurSocialDate datetime NULL,
    InsurPeriodID nvarchar(7) NULL,
    P_Blood nvarchar(10) NULL,
    P_Height decimal(28, 4) NOT NULL DEFAULT 0,
    P_Weight decimal(28, 4) NOT NULL DEFAULT 0,
    HealthRemarks nvarchar(500) NULL,
    P_Goal nvarchar(500) NULL,
    P_Hobbies nvarchar(500) NULL,
    P_Strength nvarchar(500) NULL,
    P_Weakness nvarchar(500) NULL,
    BankID nvarchar(50) NULL,
    BankHolder nvarchar(100) NULL,
    BankNo nvarchar(50) NULL,
    IsPaidBank bit NOT NULL DEFAULT 0,
    IsEmailPayslip bit NOT NULL DEFAULT 0,
    QuitID nvarchar(10) NOT NULL DEFAULT 'Q01',
    QuitDate datetime NULL,
    QuitedDate datetime NULL,
    QuitedNo nvarchar(50) NULL,
    QuitedText nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- An employee's job decisions; the employee's JobRowID is the current one.
CREATE TABLE HR_tblEmployeeJob (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    EmpRowID nvarchar(50) NOT NULL,
    BranchID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    JobTitleID nvarchar(50) NULL,
    ManagerID nvarchar(50) NULL,
    DecisionNo nvarchar(50) NULL,
    DecisionDate datetime NULL,
    BeginDate datetime NULL,
    SignerID nvarchar(50) NULL,
    SignerDate datetime NULL,
    Remarks nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- Each employee with the current job; @Where is the caller's " WHERE ..." on these columns (pickers of Libs ComboHR).
CREATE PROCEDURE HR_spEmployeeList_Get @UserID nvarchar(50), @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM (SELECT E.EmployeeID, E.EmployeeName, E.EmpRowID, E.JobRowID, E.Gender, E.BirthDay, E.QuitID, E.QuitDate, '
        + 'J.BranchID, J.DepartmentID, J.JobTitleID, J.ManagerID, E.UserID FROM HR_tblEmployeeList E LEFT JOIN HR_tblEmployeeJob J '
        + 'ON J.RowID = E.JobRowID) AS E' + ISNULL(@Where, '') + ' ORDER BY EmployeeID')
GO

-- The employees of the session's branches (020 HR_frmEmployeeList): aliases E (employee), J (current job) and B (the
-- session's branch row, B.IsRead).
CREATE PROCEDURE HR_spEmployeeList_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT E.*, J.BranchID, J.DepartmentID, J.JobTitleID, J.ManagerID, J.DecisionNo, J.DecisionDate, J.BeginDate, J.SignerID, '
        + 'J.SignerDate, J.Remarks, B.IsRead, B.IsWrite FROM HR_tblEmployeeList E LEFT JOIN HR_tblEmployeeJob J ON J.RowID = E.JobRowID '
        + 'INNER JOIN AP_tblSessionList B ON B.SessionID = @SessionID AND B.CFID = ''BranchID'' AND B.CodeID = J.BranchID'
        + dbo.AP_fWhere(@Where, '', '') + ' ORDER BY E.EmployeeID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HR_spEmployeeJobHistory_Load @EmpRowID nvarchar(50)
AS
    SELECT * FROM HR_tblEmployeeJob WHERE (EmpRowID = @EmpRowID) ORDER BY BeginDate
GO
-- An employee's picture, salary decisions, family, experience, degrees, contracts, health cards, accident insurance,
-- pauses and the lines of a contract (HR_frmEmployeeList tabs, each keyed by RowID under the employee's EmpRowID).
CREATE TABLE HR_tblEmployeePic (
    EmpRowID nvarchar(50) NOT NULL PRIMARY KEY,
    Picture varbinary(max) NULL
)
GO
CREATE TABLE HR_tblEmployeeSalary (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    EmpRowID nvarchar(50) NULL,
    DecisionNo nvarchar(50) NULL,
    DecisionDate datetime NULL,
    EffectDate datetime NULL,
    SignerID nvarchar(50) NULL,
    SignerDate datetime NULL,
    Remarks nvarchar(500) NULL,
    SalaryID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL,
    PITID nvarchar(50) NULL,
    SalaryScaleID1 nvarchar(50) NULL,
    SalaryScaleID2 nvarchar(50) NULL,
    ScaleNo1 decimal(28, 4) NOT NULL DEFAULT 0,
    ScaleNo2 decimal(28, 4) NOT NULL DEFAULT 0,
    DayStd decimal(28, 4) NOT NULL DEFAULT 0,
    WorkHour decimal(28, 4) NOT NULL DEFAULT 0,
    InsurSalary decimal(28, 4) NOT NULL DEFAULT 0,
    BasicSalary decimal(28, 4) NOT NULL DEFAULT 0,
    BonusSalary decimal(28, 4) NOT NULL DEFAULT 0,
    SalaryRate decimal(28, 4) NOT NULL DEFAULT 0,
    IncreaseDue decimal(28, 4) NOT NULL DEFAULT 0,
    iInsurSocial decimal(28, 4) NOT NULL DEFAULT 0,
    iInsurHealth decimal(28, 4) NOT NULL DEFAULT 0,
    iInsurJobless decimal(28, 4) NOT NULL DEFAULT 0,
    iUnionFee decimal(28, 4) NOT NULL DEFAULT 0,
    iPIT decimal(28, 4) NOT NULL DEFAULT 0,
    IsJobTrial bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    iApp tinyint NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE HR_spEmployeeSalary_Load @EmpRowID nvarchar(50)
AS
    SELECT * FROM HR_tblEmployeeSalary WHERE (EmpRowID = @EmpRowID) ORDER BY EffectDate
GO
CREATE TABLE HR_tblEmployeeFamily (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    EmpRowID nvarchar(50) NULL,
    RefName nvarchar(100) NULL,
    RefRelation nvarchar(100) NULL,
    BirthDay datetime NULL,
    RefIDCard nvarchar(50) NULL,
    RefAddress nvarchar(500) NULL,
    RefTel nvarchar(50) NULL,
    RefTaxCode nvarchar(50) NULL,
    IsDependent bit NOT NULL DEFAULT 0,
    PeriodID1 nvarchar(7) NULL,
    PeriodID2 nvarchar(7) NULL,
    Remarks nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE HR_spEmployeeFamily_Load @EmpRowID nvarchar(50)
AS
    SELECT * FROM HR_tblEmployeeFamily WHERE (EmpRowID = @EmpRowID) ORDER BY RefName
GO
CREATE TABLE HR_tblEmployeeExp (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    EmpRowID nvarchar(50) NULL,
    Date1 datetime NULL,
    Date2 datetime NULL,
    Company nvarchar(250) NULL,
    JobTitle nvarchar(250) NULL,
    Remarks nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE HR_spEmployeeExp_Load @EmpRowID nvarchar(50)
AS
    SELECT * FROM HR_tblEmployeeExp WHERE (EmpRowID = @EmpRowID) ORDER BY Date1
GO
CREATE TABLE HR_tblEmployeeDegree (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    EmpRowID nvarchar(50) NULL,
    DegreeID nvarchar(50) NULL,
    School nvarchar(250) NULL,
    Major nvarchar(250) NULL,
    Date1 datetime NULL,
    Date2 datetime NULL,
    Remarks nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE HR_spEmployeeDegree_Load @EmpRowID nvarchar(50)
AS
    SELECT * FROM HR_tblEmployeeDegree WHERE (EmpRowID = @EmpRowID) ORDER BY Date1
GO
CREATE TABLE HR_tblEmployeeContract (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    EmpRowID nvarchar(50) NULL,
    ContractNo nvarchar(50) NULL,
    ContractID nvarchar(50) NULL,
    Date1 datetime NULL,
    Date2 datetime NULL,
    SignerID nvarchar(50) NULL,
    SignerDate datetime NULL,
    Remarks nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE HR_spEmployeeContract_Load @EmpRowID nvarchar(50)
AS
    SELECT * FROM HR_tblEmployeeContract WHERE (EmpRowID = @EmpRowID) ORDER BY Date1
GO
CREATE TABLE HR_tblEmployeeContractSub (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    Contents nvarchar(max) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE TABLE HR_tblEmployeeInsurCard (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    EmpRowID nvarchar(50) NULL,
    InsurHealthNo nvarchar(50) NULL,
    HIHospitalID nvarchar(50) NULL,
    Date1 datetime NULL,
    Date2 datetime NULL,
    Remarks nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE HR_spEmployeeInsurCard_Load @EmpRowID nvarchar(50)
AS
    SELECT * FROM HR_tblEmployeeInsurCard WHERE (EmpRowID = @EmpRowID) ORDER BY Date1
GO
CREATE TABLE HR_tblEmployeeInsurAccid (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    EmpRowID nvarchar(50) NULL,
    Date1 datetime NULL,
    Date2 datetime NULL,
    InsurFee decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE HR_spEmployeeInsurAccid_Load @EmpRowID nvarchar(50)
AS
    SELECT * FROM HR_tblEmployeeInsurAccid WHERE (EmpRowID = @EmpRowID) ORDER BY Date1
GO
CREATE TABLE HR_tblEmployeePause (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    EmpRowID nvarchar(50) NULL,
    Date1 datetime NULL,
    Date2 datetime NULL,
    ShiftID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL
)
GO
-- Leave, PIT, insurance and income of an employee as the monthly runs left them (display only).
CREATE PROCEDURE HR_spEmployeeVLMaster_Load @EmpRowID nvarchar(50)
AS
    SELECT M.WorkDate, D.DayYear, D.DaySeniority, D.Remarks FROM HT_tblVacationLicenseMasterDetail D
        INNER JOIN HT_tblVacationLicenseMaster M ON M.MRowID = D.MRowID WHERE (D.EmpRowID = @EmpRowID) ORDER BY M.WorkDate
GO
CREATE PROCEDURE HR_spEmployeePIT_Load @EmpRowID nvarchar(50)
AS
    SELECT P.PeriodID, D.iPIT, D.IncomeGross, D.IncomeNET, D.PITAmtDed1, D.PITAmtDed2, D.PITAmt, D.PITFree
    FROM HI_tblPITDetail D INNER JOIN HI_tblPIT P ON P.RowID = D.MRowID WHERE (D.EmpRowID = @EmpRowID) ORDER BY P.PeriodID
GO
CREATE PROCEDURE HR_spEmployeeInsur_Load @EmpRowID nvarchar(50)
AS
    SELECT P.PeriodID, D.SalaryCalcSI, D.SIAmtEmp, D.SIAmtCom, D.SalaryCalcHI, D.HIAmtEmp, D.HIAmtCom, D.SalaryCalcJL, D.JLAmtEmp, D.JLAmtCom
    FROM HI_tblInsuranceDetail D INNER JOIN HI_tblInsurance P ON P.MRowID = D.MRowID WHERE (D.EmpRowID = @EmpRowID) ORDER BY P.PeriodID
GO
CREATE PROCEDURE HR_spEmployeeIncome_Load @EmpRowID nvarchar(50)
AS
    SELECT P.PeriodID, D.IncomeGross, D.IncomeNET, D.PITAmt FROM HI_tblPITDetail D INNER JOIN HI_tblPIT P ON P.RowID = D.MRowID
    WHERE (D.EmpRowID = @EmpRowID) ORDER BY P.PeriodID
GO
-- Allowances (HRA) and to whom they apply: by job title, by employee, by shift.
CREATE TABLE HR_tblAllowanceList (
    AllowanceID nvarchar(50) NOT NULL PRIMARY KEY,
    AllowanceName nvarchar(250) NULL,
    BranchID nvarchar(50) NULL,
    AllowanceTypeID nvarchar(50) NULL,
    ApplyID nvarchar(50) NULL,
    PrintID nvarchar(50) NULL,
    AllowanceValueID nvarchar(50) NULL,
    AllowanceValue decimal(28, 4) NOT NULL DEFAULT 0,
    AllowanceShift nvarchar(50) NULL,
    IsSI bit NOT NULL DEFAULT 0,
    IsHI bit NOT NULL DEFAULT 0,
    IsJL bit NOT NULL DEFAULT 0,
    IsPIT bit NOT NULL DEFAULT 0,
    IsSalaryAVG bit NOT NULL DEFAULT 0,
    IsDate1 bit NOT NULL DEFAULT 0,
    IsDate2 bit NOT NULL DEFAULT 0,
    IsNoPrint bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    iApp tinyint NOT NULL DEFAULT 0,
    iDec tinyint NOT NULL DEFAULT 0,
    SalaryAcctID nvarchar(50) NULL,
    CostAcctID nvarchar(50) NULL,
    JobID nvarchar(50) NULL,
    CostID nvarchar(50) NULL,
    ACode1ID nvarchar(50) NULL,
    ACode2ID nvarchar(50) NULL,
    ACode3ID nvarchar(50) NULL,
    ACode4ID nvarchar(50) NULL,
    ACode5ID nvarchar(50) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HR_tblAllowanceJob (
    AllowanceID nvarchar(50) NOT NULL,
    JobTitleID nvarchar(50) NOT NULL,
    PRIMARY KEY (AllowanceID, JobTitleID)
)
GO
CREATE TABLE HR_tblAllowanceEmp (
    AllowanceID nvarchar(50) NOT NULL,
    EmpRowID nvarchar(50) NOT NULL,
    Date1 datetime NULL,
    Date2 datetime NULL,
    PRIMARY KEY (AllowanceID, EmpRowID)
)
GO
CREATE TABLE HR_tblAllowanceShift (
    AllowanceID nvarchar(50) NOT NULL,
    ShiftID nvarchar(50) NOT NULL,
    AllowanceValue decimal(28, 4) NOT NULL DEFAULT 0,
    PRIMARY KEY (AllowanceID, ShiftID)
)
GO
-- Pregnancies (HRP) and their alerts by stage; alias P.
CREATE TABLE HR_tblPregnant (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    EmpRowID nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    FetusDate datetime NULL,
    Memo nvarchar(500) NULL,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HR_tblPregnantDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    EmpRowID nvarchar(50) NULL,
    PregnantID nvarchar(50) NULL,
    PregnantText nvarchar(250) NULL,
    AlertStep int NOT NULL DEFAULT 0,
    AlertDate datetime NULL
)
GO
CREATE PROCEDURE HR_spPregnant_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.*, E.EmployeeID, E.EmployeeName FROM HR_tblPregnant P INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = P.EmpRowID '
        + 'LEFT JOIN HR_tblEmployeeJob J ON J.RowID = E.JobRowID' + dbo.AP_fWhere(@Where, '',
        'J.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')') + ' ORDER BY P.FetusDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HR_spPregnantDetail_Load @MRowID nvarchar(50)
AS
    SELECT * FROM HR_tblPregnantDetail WHERE (MRowID = @MRowID) ORDER BY AlertStep
GO
-- Salary scales (ComboHR.JS_sHRSalaryScale).
CREATE TABLE HR_tblSalaryScaleList (
    SalaryScaleID nvarchar(50) NOT NULL PRIMARY KEY,
    SalaryScaleName nvarchar(250) NULL,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- Each employee's job at the end of the period @PeriodID: the last job decision begun by then (HP payslips, HR charts).
CREATE FUNCTION HR_ftEmployeeJob (@PeriodID nvarchar(7))
RETURNS TABLE
AS
RETURN (
    SELECT J.EmpRowID, J.BranchID, J.DepartmentID, J.JobTitleID, J.ManagerID
    FROM HR_tblEmployeeJob J
    WHERE J.RowID = (SELECT TOP 1 X.RowID FROM HR_tblEmployeeJob X WHERE X.EmpRowID = J.EmpRowID
        AND ISNULL(X.BeginDate, '1900-01-01') <= ISNULL((SELECT P.HRDate2 FROM AP_tblPeriodList P WHERE P.PeriodID = @PeriodID), GETDATE())
        ORDER BY X.BeginDate DESC)
)
GO
-- Every branch with its payroll periods (023 HR_frmPeriodLocked); a branch without its own has the AP setup's.
CREATE PROCEDURE HR_spPeriodLocked_Load
AS
    SELECT B.BranchID, B.BranchName, ISNULL(P.PeriodID, S.PeriodID) AS PeriodID, ISNULL(P.PeriodID1, S.PeriodID1) AS PeriodID1,
        ISNULL(P.PeriodID2, S.PeriodID2) AS PeriodID2
    FROM AP_tblBranchList B LEFT JOIN HR_tblPeriodLocked P ON P.BranchID = B.BranchID
        LEFT JOIN AP_tblSetup S ON S.IsActive = 1
    ORDER BY B.BranchID
GO
-- An allowance or employee code renumbered across the HR data (021 JS_frmCFIDChange, through AP_spCodeMove).
CREATE PROCEDURE HR_spAllowanceList_Move @ID1 nvarchar(50), @ID2 nvarchar(50), @IsDel bit = 1, @OutputName nvarchar(100) = ''
AS
    EXEC AP_spCodeMove 'AllowanceID', @ID1, @ID2
GO
CREATE PROCEDURE HR_spEmployeeList_Move @ID1 nvarchar(50), @ID2 nvarchar(50), @IsDel bit = 1, @OutputName nvarchar(100) = ''
AS
    EXEC AP_spCodeMove 'EmployeeID', @ID1, @ID2
GO
-- The working employees of the branch and department patterns that the user may read, with their current job and
-- salary (021 HR_frmEmployeeSelect, grid TPM1EMP).
CREATE PROCEDURE HR_spEmployeeSelect @BranchID nvarchar(50) = '%', @DepartmentID nvarchar(50) = '%', @UserID nvarchar(50)
AS
    SELECT E.EmpRowID, E.EmployeeID, E.EmployeeName, J.BranchID, J.DepartmentID, J.JobTitleID, J.ManagerID, E.JoinDate, E.BirthDay,
        (SELECT TOP 1 S.SalaryID FROM HR_tblEmployeeSalary S WHERE S.EmpRowID = E.EmpRowID ORDER BY S.EffectDate DESC) AS SalaryID
    FROM HR_tblEmployeeList E INNER JOIN HR_tblEmployeeJob J ON J.RowID = E.JobRowID
        INNER JOIN AP_ftBranchList(@UserID) B ON B.BranchID = J.BranchID AND B.IsRead = 1
    WHERE (J.BranchID LIKE @BranchID) AND (ISNULL(J.DepartmentID, '') LIKE @DepartmentID) AND (E.QuitID <> 'Q03')
    ORDER BY E.EmployeeID
GO
