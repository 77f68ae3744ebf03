-- HR: the payroll and personnel setup that Libs JS_HRSetup loads at start (HR programs read it through HR_spSetup_Get),
-- the employees with their jobs, salaries, family, degrees, contracts and cards, allowances and pregnancies (020).

-- A new setup row holds the values Libs JS_HRSetup starts with.
CREATE TABLE HR_tblSetup (
    IsActive bit NOT NULL DEFAULT 1,
    WorkHour decimal(28, 4) NOT NULL DEFAULT 8,
    DayStd decimal(28, 4) NOT NULL DEFAULT 26,
    DecHour tinyint NOT NULL DEFAULT 2,
    DecDay tinyint NOT NULL DEFAULT 2,
    iDayOff tinyint NOT NULL DEFAULT 0,
    MinInsurDay decimal(28, 4) NOT NULL DEFAULT 11,
    MinSalarySI decimal(28, 4) NOT NULL DEFAULT 1150000,
    MaxSalarySI decimal(28, 4) NOT NULL DEFAULT 23000000,
    InsurSocialE decimal(28, 4) NOT NULL DEFAULT 8,
    InsurSocialC decimal(28, 4) NOT NULL DEFAULT 18,
    MaxSalaryHI decimal(28, 4) NOT NULL DEFAULT 23000000,
    InsurHealthE decimal(28, 4) NOT NULL DEFAULT 1.5,
    InsurHealthC decimal(28, 4) NOT NULL DEFAULT 3,
    MaxSalaryJL decimal(28, 4) NOT NULL DEFAULT 62000000,
    InsurJoblessE decimal(28, 4) NOT NULL DEFAULT 1,
    InsurJoblessC decimal(28, 4) NOT NULL DEFAULT 1,
    iUF tinyint NOT NULL DEFAULT 0,
    MaxSalaryUF decimal(28, 4) NOT NULL DEFAULT 11500000,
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
    QuitedAutomaticText nvarchar(128) NULL,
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
    AutomaticText nvarchar(500) NULL,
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
    AutomaticText nvarchar(500) NULL,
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
-- Employee records (HRE): the employee with the job of the current decision, the resignation fields, the picture.
CREATE PROCEDURE HR_spEmployeeList_Save @EmpRowID nvarchar(50), @JobRowID nvarchar(50), @EmployeeID nvarchar(50), @BarCode nvarchar(50) = NULL,
    @EmployeeName nvarchar(100), @EmployeeNameASCII nvarchar(100) = NULL, @Gender tinyint = 0, @BirthDay datetime = NULL,
    @BirthPlace nvarchar(250) = NULL, @Native nvarchar(250) = NULL, @NativeProvinceID nvarchar(50) = NULL, @TAXCode nvarchar(50) = NULL,
    @UserID nvarchar(50) = NULL, @EnterDate datetime = NULL, @JoinDate datetime = NULL, @NationID nvarchar(50) = NULL,
    @ReligionID nvarchar(50) = NULL, @EthnicID nvarchar(50) = NULL, @MaritalID nvarchar(50) = NULL, @DegreeID nvarchar(50) = NULL,
    @IDNumber nvarchar(50) = NULL, @IDDate datetime = NULL, @IDPlace nvarchar(250) = NULL, @IDProvinceID nvarchar(50) = NULL,
    @PassportNo nvarchar(50) = NULL, @PassportDate datetime = NULL, @PassportPlace nvarchar(250) = NULL, @PassportDue datetime = NULL,
    @P_Mobile nvarchar(50) = NULL, @P_OfficeTel nvarchar(50) = NULL, @P_HomeTel nvarchar(50) = NULL, @P_OfficeEmail nvarchar(250) = NULL,
    @P_EmailYahoo nvarchar(250) = NULL, @P_EmailGmail nvarchar(250) = NULL, @P_EmailLive nvarchar(250) = NULL, @P_Skype nvarchar(250) = NULL,
    @P_Facebook nvarchar(250) = NULL, @P_Twitter nvarchar(250) = NULL, @P_Web nvarchar(250) = NULL, @P_Address1 nvarchar(500) = NULL,
    @P_ProvinceID1 nvarchar(50) = NULL, @P_DistrictID1 nvarchar(50) = NULL, @P_Address2 nvarchar(500) = NULL, @P_ProvinceID2 nvarchar(50) = NULL,
    @P_DistrictID2 nvarchar(50) = NULL, @InsurSocialNo nvarchar(50) = NULL, @InsurSocialDate datetime = NULL, @InsurPeriodID nvarchar(7) = NULL,
    @P_Blood nvarchar(10) = NULL, @P_Height decimal(28, 4) = 0, @P_Weight decimal(28, 4) = 0, @HealthRemarks nvarchar(500) = NULL,
    @P_Goal nvarchar(500) = NULL, @P_Hobbies nvarchar(500) = NULL, @P_Strength nvarchar(500) = NULL, @P_Weakness nvarchar(500) = NULL,
    @BankID nvarchar(50) = NULL, @BankHolder nvarchar(100) = NULL, @BankNo nvarchar(50) = NULL, @IsPaidBank bit = 0, @IsEmailPayslip bit = 0,
    @QuitID nvarchar(10) = 'Q01', @QuitDate datetime = NULL, @QuitedDate datetime = NULL, @QuitedNo nvarchar(50) = NULL,
    @QuitedText nvarchar(500) = NULL, @BranchID nvarchar(50) = NULL, @DepartmentID nvarchar(50) = NULL, @JobTitleID nvarchar(50) = NULL,
    @ManagerID nvarchar(50) = NULL, @DecisionNo nvarchar(50) = NULL, @DecisionDate datetime = NULL, @BeginDate datetime = NULL,
    @SignerID nvarchar(50) = NULL, @SignerDate datetime = NULL, @Remarks nvarchar(500) = NULL, @AutomaticText nvarchar(500) = NULL,
    @CreatorID nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM HR_tblEmployeeList WHERE EmpRowID = @EmpRowID)
        INSERT INTO HR_tblEmployeeList (EmpRowID, EmployeeID, EmployeeName, CreatorID) VALUES (@EmpRowID, @EmployeeID, @EmployeeName, @CreatorID)
    UPDATE HR_tblEmployeeList SET JobRowID = @JobRowID, EmployeeID = @EmployeeID, BarCode = @BarCode, EmployeeName = @EmployeeName,
        EmployeeNameASCII = @EmployeeNameASCII, Gender = ISNULL(@Gender, 0), BirthDay = @BirthDay, BirthPlace = @BirthPlace, Native = @Native,
        NativeProvinceID = @NativeProvinceID, TAXCode = @TAXCode, UserID = @UserID, EnterDate = @EnterDate, JoinDate = @JoinDate,
        NationID = @NationID, ReligionID = @ReligionID, EthnicID = @EthnicID, MaritalID = @MaritalID, DegreeID = @DegreeID, IDNumber = @IDNumber,
        IDDate = @IDDate, IDPlace = @IDPlace, IDProvinceID = @IDProvinceID, PassportNo = @PassportNo, PassportDate = @PassportDate,
        PassportPlace = @PassportPlace, PassportDue = @PassportDue, P_Mobile = @P_Mobile, P_OfficeTel = @P_OfficeTel, P_HomeTel = @P_HomeTel,
        P_OfficeEmail = @P_OfficeEmail, P_EmailYahoo = @P_EmailYahoo, P_EmailGmail = @P_EmailGmail, P_EmailLive = @P_EmailLive,
        P_Skype = @P_Skype, P_Facebook = @P_Facebook, P_Twitter = @P_Twitter, P_Web = @P_Web, P_Address1 = @P_Address1,
        P_ProvinceID1 = @P_ProvinceID1, P_DistrictID1 = @P_DistrictID1, P_Address2 = @P_Address2, P_ProvinceID2 = @P_ProvinceID2,
        P_DistrictID2 = @P_DistrictID2, InsurSocialNo = @InsurSocialNo, InsurSocialDate = @InsurSocialDate, InsurPeriodID = @InsurPeriodID,
        P_Blood = @P_Blood, P_Height = ISNULL(@P_Height, 0), P_Weight = ISNULL(@P_Weight, 0), HealthRemarks = @HealthRemarks, P_Goal = @P_Goal,
        P_Hobbies = @P_Hobbies, P_Strength = @P_Strength, P_Weakness = @P_Weakness, BankID = @BankID, BankHolder = @BankHolder, BankNo = @BankNo,
        IsPaidBank = ISNULL(@IsPaidBank, 0), IsEmailPayslip = ISNULL(@IsEmailPayslip, 0), QuitID = ISNULL(@QuitID, 'Q01'), QuitDate = @QuitDate,
        QuitedDate = @QuitedDate, QuitedNo = @QuitedNo, QuitedText = @QuitedText
    WHERE EmpRowID = @EmpRowID
    IF NOT EXISTS (SELECT 1 FROM HR_tblEmployeeJob WHERE RowID = @JobRowID)
        INSERT INTO HR_tblEmployeeJob (RowID, EmpRowID, CreatorID) VALUES (@JobRowID, @EmpRowID, @CreatorID)
    UPDATE HR_tblEmployeeJob SET BranchID = @BranchID, DepartmentID = @DepartmentID, JobTitleID = @JobTitleID, ManagerID = @ManagerID,
        DecisionNo = @DecisionNo, DecisionDate = @DecisionDate, BeginDate = @BeginDate, SignerID = @SignerID, SignerDate = @SignerDate,
        Remarks = @Remarks, AutomaticText = @AutomaticText
    WHERE RowID = @JobRowID
END
GO
-- An employee with every record kept under it.
CREATE PROCEDURE HR_spEmployeeList_Del @EmpRowID nvarchar(50)
AS
BEGIN
    DELETE FROM HR_tblEmployeeContractSub WHERE MRowID IN (SELECT RowID FROM HR_tblEmployeeContract WHERE EmpRowID = @EmpRowID)
    DELETE FROM HR_tblEmployeeContract WHERE EmpRowID = @EmpRowID
    DELETE FROM HR_tblEmployeeJob WHERE EmpRowID = @EmpRowID
    DELETE FROM HR_tblEmployeeSalary WHERE EmpRowID = @EmpRowID
    DELETE FROM HR_tblEmployeeFamily WHERE EmpRowID = @EmpRowID
    DELETE FROM HR_tblEmployeeExp WHERE EmpRowID = @EmpRowID
    DELETE FROM HR_tblEmployeeDegree WHERE EmpRowID = @EmpRowID
    DELETE FROM HR_tblEmployeeInsurCard WHERE EmpRowID = @EmpRowID
    DELETE FROM HR_tblEmployeeInsurAccid WHERE EmpRowID = @EmpRowID
    DELETE FROM HR_tblEmployeePause WHERE EmpRowID = @EmpRowID
    DELETE FROM HR_tblAllowanceEmp WHERE EmpRowID = @EmpRowID
    DELETE FROM HR_tblEmployeePic WHERE EmpRowID = @EmpRowID
    DELETE FROM HR_tblEmployeeList WHERE EmpRowID = @EmpRowID
END
GO
CREATE PROCEDURE HR_spEmployeeList_QSave @EmpRowID nvarchar(50), @QuitID nvarchar(10), @QuitDate datetime, @QuitedDate datetime,
    @QuitedNo nvarchar(50), @QuitedText nvarchar(500), @CreatorID nvarchar(50) = NULL
AS
    UPDATE HR_tblEmployeeList SET QuitID = @QuitID, QuitDate = @QuitDate, QuitedDate = @QuitedDate, QuitedNo = @QuitedNo, QuitedText = @QuitedText,
        QuitedAutomaticText = LEFT(@QuitedNo, CHARINDEX('-', @QuitedNo))
    WHERE EmpRowID = @EmpRowID
GO
CREATE PROCEDURE HR_spEmployeePic_Save @EmpRowID nvarchar(50), @Picture varbinary(max)
AS
BEGIN
    DELETE FROM HR_tblEmployeePic WHERE EmpRowID = @EmpRowID
    INSERT INTO HR_tblEmployeePic (EmpRowID, Picture) VALUES (@EmpRowID, @Picture)
END
GO
CREATE PROCEDURE HR_spEmployeePic_Del @EmpRowID nvarchar(50)
AS
    DELETE FROM HR_tblEmployeePic WHERE EmpRowID = @EmpRowID
GO
-- The job decisions (tab and RZU2 import). The employee's current job is the one begun last.
CREATE PROCEDURE HR_spEmployeeJob_Current @EmpRowID nvarchar(50)
AS
    UPDATE HR_tblEmployeeList SET JobRowID = (SELECT TOP 1 RowID FROM HR_tblEmployeeJob WHERE EmpRowID = @EmpRowID ORDER BY BeginDate DESC, CreatedDate DESC)
    WHERE EmpRowID = @EmpRowID
GO
CREATE PROCEDURE HR_spEmployeeJobHistory_Get @RowID nvarchar(50)
AS
    SELECT * FROM HR_tblEmployeeJob WHERE (RowID = @RowID)
GO
CREATE PROCEDURE HR_spEmployeeJobHistory_Save @RowID nvarchar(50), @EmpRowID nvarchar(50), @DecisionNo nvarchar(50), @DecisionDate datetime,
    @BeginDate datetime, @BranchID nvarchar(50), @DepartmentID nvarchar(50), @JobTitleID nvarchar(50), @ManagerID nvarchar(50),
    @SignerID nvarchar(50), @SignerDate datetime, @Remarks nvarchar(500), @AutomaticText nvarchar(500) = NULL, @CreatorID nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM HR_tblEmployeeJob WHERE RowID = @RowID)
        INSERT INTO HR_tblEmployeeJob (RowID, EmpRowID, CreatorID) VALUES (@RowID, @EmpRowID, @CreatorID)
    UPDATE HR_tblEmployeeJob SET BranchID = @BranchID, DepartmentID = @DepartmentID, JobTitleID = @JobTitleID, ManagerID = @ManagerID,
        DecisionNo = @DecisionNo, DecisionDate = @DecisionDate, BeginDate = @BeginDate, SignerID = @SignerID, SignerDate = @SignerDate,
        Remarks = @Remarks, AutomaticText = @AutomaticText
    WHERE RowID = @RowID
    EXEC HR_spEmployeeJob_Current @EmpRowID
END
GO
CREATE PROCEDURE HR_spEmployeeJobHistory_Del @RowID nvarchar(50)
AS
BEGIN
    DECLARE @EmpRowID nvarchar(50)
    SELECT @EmpRowID = EmpRowID FROM HR_tblEmployeeJob WHERE RowID = @RowID
    DELETE FROM HR_tblEmployeeJob WHERE RowID = @RowID
    EXEC HR_spEmployeeJob_Current @EmpRowID
END
GO
CREATE PROCEDURE HR_spEmployeeJobHistory_Dup @EmpRowID nvarchar(50), @BeginDate datetime
AS
    SELECT RowID FROM HR_tblEmployeeJob WHERE EmpRowID = @EmpRowID AND BeginDate = @BeginDate
GO
-- The rows of an import screen's sheet (its Excel template in AP_tblImport, read into z<OutputName>_<SheetName>), matched to
-- employees by EmployeeID.
CREATE PROCEDURE HR_spEmployeeJobHistory_Imp @OutputName nvarchar(100)
AS
    EXEC ('SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, E.EmpRowID, E.EmployeeID, E.EmployeeName, X.DepartmentID, D.BranchID, X.JobTitleID, '
        + 'T.JobTitleName, X.DecisionNo, X.DecisionDate, X.BeginDate FROM [z' + @OutputName + '_EmployeeJob] X '
        + 'INNER JOIN HR_tblEmployeeList E ON E.EmployeeID = X.EmployeeID LEFT JOIN AP_tblDepartmentList D ON D.DepartmentID = X.DepartmentID '
        + 'LEFT JOIN HC_tblJobTitleList T ON T.JobTitleID = X.JobTitleID ORDER BY E.EmployeeID')
GO
-- Salary decisions (tab S, RZU3 import, RZU5 approval); iApp 2 is approved.
CREATE TABLE HR_tblSalaryScaleDetail (
    SalaryScaleID nvarchar(50) NOT NULL,
    ScaleNo decimal(28, 4) NOT NULL,
    Salary decimal(28, 4) NOT NULL DEFAULT 0,
    PRIMARY KEY (SalaryScaleID, ScaleNo)
)
GO
CREATE PROCEDURE HR_spSalaryScale_Get @SalaryScaleID nvarchar(50), @ScaleNo decimal(28, 4)
AS
    SELECT Salary FROM HR_tblSalaryScaleDetail WHERE SalaryScaleID = @SalaryScaleID AND ScaleNo = @ScaleNo
GO
CREATE PROCEDURE HR_spEmployeeSalary_Get @RowID nvarchar(50)
AS
    SELECT * FROM HR_tblEmployeeSalary WHERE (RowID = @RowID)
GO
CREATE PROCEDURE HR_spEmployeeSalary_Save @RowID nvarchar(50), @EmpRowID nvarchar(50), @DecisionNo nvarchar(50), @DecisionDate datetime,
    @SalaryID nvarchar(50), @OrglID nvarchar(10), @SalaryScaleID1 nvarchar(50), @SalaryScaleID2 nvarchar(50), @ScaleNo1 decimal(28, 4),
    @ScaleNo2 decimal(28, 4), @DayStd decimal(28, 4), @WorkHour decimal(28, 4), @InsurSalary decimal(28, 4), @BasicSalary decimal(28, 4),
    @BonusSalary decimal(28, 4), @SalaryRate decimal(28, 4), @IncreaseDue decimal(28, 4), @iInsurSocial decimal(28, 4),
    @iInsurHealth decimal(28, 4), @iInsurJobless decimal(28, 4), @iUnionFee decimal(28, 4), @iPIT decimal(28, 4), @IsJobTrial bit,
    @PITID nvarchar(50), @EffectDate datetime, @Remarks nvarchar(500), @SignerID nvarchar(50), @SignerDate datetime,
    @AutomaticText nvarchar(500) = NULL, @iApp tinyint = 1, @IsLocked bit = 0, @CreatorID nvarchar(50) = NULL, @Selected bit = 1
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM HR_tblEmployeeSalary WHERE RowID = @RowID)
        INSERT INTO HR_tblEmployeeSalary (RowID, EmpRowID, CreatorID) VALUES (@RowID, @EmpRowID, @CreatorID)
    UPDATE HR_tblEmployeeSalary SET EmpRowID = @EmpRowID, DecisionNo = @DecisionNo, DecisionDate = @DecisionDate, EffectDate = @EffectDate,
        SignerID = @SignerID, SignerDate = @SignerDate, Remarks = @Remarks, SalaryID = @SalaryID, OrglID = @OrglID, PITID = @PITID,
        SalaryScaleID1 = @SalaryScaleID1, SalaryScaleID2 = @SalaryScaleID2, ScaleNo1 = ISNULL(@ScaleNo1, 0), ScaleNo2 = ISNULL(@ScaleNo2, 0),
        DayStd = ISNULL(@DayStd, 0), WorkHour = ISNULL(@WorkHour, 0), InsurSalary = ISNULL(@InsurSalary, 0), BasicSalary = ISNULL(@BasicSalary, 0),
        BonusSalary = ISNULL(@BonusSalary, 0), SalaryRate = ISNULL(@SalaryRate, 0), IncreaseDue = ISNULL(@IncreaseDue, 0),
        iInsurSocial = ISNULL(@iInsurSocial, 0), iInsurHealth = ISNULL(@iInsurHealth, 0), iInsurJobless = ISNULL(@iInsurJobless, 0),
        iUnionFee = ISNULL(@iUnionFee, 0), iPIT = ISNULL(@iPIT, 0), IsJobTrial = ISNULL(@IsJobTrial, 0), IsLocked = ISNULL(@IsLocked, 0),
        iApp = @iApp, AutomaticText = @AutomaticText
    WHERE RowID = @RowID
END
GO
CREATE PROCEDURE HR_spEmployeeSalary_Del @RowID nvarchar(50)
AS
    DELETE FROM HR_tblEmployeeSalary WHERE RowID = @RowID
GO
CREATE PROCEDURE HR_spEmployeeSalary_Dup @EmpRowID nvarchar(50), @EffectDate datetime
AS
    SELECT RowID FROM HR_tblEmployeeSalary WHERE EmpRowID = @EmpRowID AND EffectDate = @EffectDate
GO
CREATE PROCEDURE HR_spEmployeeSalary_Imp @OutputName nvarchar(100)
AS
    EXEC ('SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, E.EmpRowID, E.EmployeeID, E.EmployeeName, J.BranchID, T.JobTitleName, X.DecisionNo, '
        + 'X.EffectDate, X.SalaryID, X.OrglID, X.PITID, X.DayStd, X.WorkHour, X.InsurSalary, X.BasicSalary, X.BonusSalary, X.SalaryRate, '
        + 'X.IncreaseDue, X.iInsurSocial, X.iInsurHealth, X.iInsurJobless, X.iUnionFee, X.iPIT, CONVERT(bit, ISNULL(X.IsJobTrial, 0)) AS IsJobTrial '
        + 'FROM [z' + @OutputName + '_EmployeeSalary] X INNER JOIN HR_tblEmployeeList E ON E.EmployeeID = X.EmployeeID '
        + 'LEFT JOIN HR_tblEmployeeJob J ON J.RowID = E.JobRowID LEFT JOIN HC_tblJobTitleList T ON T.JobTitleID = J.JobTitleID ORDER BY E.EmployeeID')
GO
-- The decisions waiting for approval (RZU5).
CREATE PROCEDURE HR_spEmployeeSalary_App
AS
    SELECT CONVERT(bit, 0) AS Selected, S.RowID, E.EmployeeID, E.EmployeeName, S.DecisionNo, S.DecisionDate, S.EffectDate, S.SalaryID,
        S.BasicSalary, S.InsurSalary, S.BonusSalary, S.SalaryRate, S.Remarks
    FROM HR_tblEmployeeSalary S INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = S.EmpRowID
    WHERE S.iApp < 2 ORDER BY E.EmployeeID, S.EffectDate
GO
-- Each employee's approved salary decision in force on @Date: the one that took effect last by then.
CREATE FUNCTION HR_ftEmployeeSalary (@Date datetime)
RETURNS TABLE
AS
RETURN (
    SELECT S.* FROM HR_tblEmployeeSalary S
    WHERE S.RowID = (SELECT TOP 1 X.RowID FROM HR_tblEmployeeSalary X WHERE X.EmpRowID = S.EmpRowID AND X.iApp >= 2
        AND X.EffectDate <= @Date ORDER BY X.EffectDate DESC, X.CreatedDate DESC)
)
GO
-- Family (tab and RZU4 import), experience, degrees, contracts with their salary lines, health cards, accident insurance, pauses.
CREATE PROCEDURE HR_spEmployeeFamily_Get @RowID nvarchar(50)
AS
    SELECT * FROM HR_tblEmployeeFamily WHERE (RowID = @RowID)
GO
CREATE PROCEDURE HR_spEmployeeFamily_Save @RowID nvarchar(50), @EmpRowID nvarchar(50), @RefName nvarchar(100), @RefRelation nvarchar(100),
    @BirthDay datetime, @RefIDCard nvarchar(50), @RefAddress nvarchar(500), @RefTel nvarchar(50), @RefTaxCode nvarchar(50), @IsDependent bit,
    @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @Remarks nvarchar(500), @CreatorID nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM HR_tblEmployeeFamily WHERE RowID = @RowID)
        INSERT INTO HR_tblEmployeeFamily (RowID, EmpRowID, CreatorID) VALUES (@RowID, @EmpRowID, @CreatorID)
    UPDATE HR_tblEmployeeFamily SET EmpRowID = @EmpRowID, RefName = @RefName, RefRelation = @RefRelation, BirthDay = @BirthDay,
        RefIDCard = @RefIDCard, RefAddress = @RefAddress, RefTel = @RefTel, RefTaxCode = @RefTaxCode, IsDependent = ISNULL(@IsDependent, 0),
        PeriodID1 = @PeriodID1, PeriodID2 = @PeriodID2, Remarks = @Remarks
    WHERE RowID = @RowID
END
GO
CREATE PROCEDURE HR_spEmployeeFamily_Del @RowID nvarchar(50)
AS
    DELETE FROM HR_tblEmployeeFamily WHERE RowID = @RowID
GO
CREATE PROCEDURE HR_spEmployeeFamily_Imp @OutputName nvarchar(100)
AS
    EXEC ('SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, E.EmpRowID, E.EmployeeID, E.EmployeeName, X.RefName, X.RefRelation, X.BirthDay, '
        + 'X.RefIDCard, X.RefAddress, X.RefTel, X.RefTaxCode, CONVERT(bit, ISNULL(X.IsDependent, 0)) AS IsDependent, X.PeriodID1, X.PeriodID2, '
        + 'X.Remarks FROM [z' + @OutputName + '_EmployeeFamily] X INNER JOIN HR_tblEmployeeList E ON E.EmployeeID = X.EmployeeID ORDER BY E.EmployeeID')
GO
CREATE PROCEDURE HR_spEmployeeExp_Get @RowID nvarchar(50)
AS
    SELECT * FROM HR_tblEmployeeExp WHERE (RowID = @RowID)
GO
CREATE PROCEDURE HR_spEmployeeExp_Save @RowID nvarchar(50), @EmpRowID nvarchar(50), @Date1 datetime, @Date2 datetime, @Company nvarchar(250),
    @JobTitle nvarchar(250), @Remarks nvarchar(500), @CreatorID nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM HR_tblEmployeeExp WHERE RowID = @RowID)
        INSERT INTO HR_tblEmployeeExp (RowID, EmpRowID, CreatorID) VALUES (@RowID, @EmpRowID, @CreatorID)
    UPDATE HR_tblEmployeeExp SET Date1 = @Date1, Date2 = @Date2, Company = @Company, JobTitle = @JobTitle, Remarks = @Remarks WHERE RowID = @RowID
END
GO
CREATE PROCEDURE HR_spEmployeeExp_Del @RowID nvarchar(50)
AS
    DELETE FROM HR_tblEmployeeExp WHERE RowID = @RowID
GO
CREATE PROCEDURE HR_spEmployeeDegree_Get @RowID nvarchar(50)
AS
    SELECT * FROM HR_tblEmployeeDegree WHERE (RowID = @RowID)
GO
CREATE PROCEDURE HR_spEmployeeDegree_Save @RowID nvarchar(50), @EmpRowID nvarchar(50), @DegreeID nvarchar(50), @School nvarchar(250),
    @Major nvarchar(250), @Date1 datetime, @Date2 datetime, @Remarks nvarchar(500), @CreatorID nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM HR_tblEmployeeDegree WHERE RowID = @RowID)
        INSERT INTO HR_tblEmployeeDegree (RowID, EmpRowID, CreatorID) VALUES (@RowID, @EmpRowID, @CreatorID)
    UPDATE HR_tblEmployeeDegree SET DegreeID = @DegreeID, School = @School, Major = @Major, Date1 = @Date1, Date2 = @Date2, Remarks = @Remarks
    WHERE RowID = @RowID
END
GO
CREATE PROCEDURE HR_spEmployeeDegree_Del @RowID nvarchar(50)
AS
    DELETE FROM HR_tblEmployeeDegree WHERE RowID = @RowID
GO
CREATE PROCEDURE HR_spEmployeeContract_Get @RowID nvarchar(50)
AS
    SELECT * FROM HR_tblEmployeeContract WHERE (RowID = @RowID)
GO
CREATE PROCEDURE HR_spEmployeeContract_Save @RowID nvarchar(50), @EmpRowID nvarchar(50), @ContractNo nvarchar(50), @ContractID nvarchar(50),
    @Date1 datetime, @Date2 datetime, @SignerID nvarchar(50), @SignerDate datetime, @Remarks nvarchar(500), @CreatorID nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM HR_tblEmployeeContract WHERE RowID = @RowID)
        INSERT INTO HR_tblEmployeeContract (RowID, EmpRowID, CreatorID) VALUES (@RowID, @EmpRowID, @CreatorID)
    UPDATE HR_tblEmployeeContract SET ContractNo = @ContractNo, ContractID = @ContractID, Date1 = @Date1, Date2 = @Date2, SignerID = @SignerID,
        SignerDate = @SignerDate, Remarks = @Remarks
    WHERE RowID = @RowID
END
GO
CREATE PROCEDURE HR_spEmployeeContract_Del @RowID nvarchar(50)
AS
BEGIN
    DELETE FROM HR_tblEmployeeContractSub WHERE MRowID = @RowID
    DELETE FROM HR_tblEmployeeContract WHERE RowID = @RowID
END
GO
CREATE PROCEDURE HR_spEmployeeContractSub_Load @MRowID nvarchar(50)
AS
    SELECT RowID, MRowID, Contents, iRow FROM HR_tblEmployeeContractSub WHERE (MRowID = @MRowID) ORDER BY iRow
GO
CREATE PROCEDURE HR_spEmployeeContractSub_Save @MRowID nvarchar(50), @Contents nvarchar(500)
AS
    INSERT INTO HR_tblEmployeeContractSub (RowID, MRowID, Contents, iRow)
    VALUES (CONVERT(nvarchar(50), NEWID()), @MRowID, @Contents, (SELECT COUNT(*) + 1 FROM HR_tblEmployeeContractSub WHERE MRowID = @MRowID))
GO
CREATE PROCEDURE HR_spEmployeeContractSub_Del @MRowID nvarchar(50)
AS
    DELETE FROM HR_tblEmployeeContractSub WHERE MRowID = @MRowID
GO
CREATE PROCEDURE HR_spEmployeeInsurCard_Get @RowID nvarchar(50)
AS
    SELECT * FROM HR_tblEmployeeInsurCard WHERE (RowID = @RowID)
GO
CREATE PROCEDURE HR_spEmployeeInsurCard_Save @RowID nvarchar(50), @EmpRowID nvarchar(50), @InsurHealthNo nvarchar(50), @HIHospitalID nvarchar(50),
    @Date1 datetime, @Date2 datetime, @Remarks nvarchar(500), @CreatorID nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM HR_tblEmployeeInsurCard WHERE RowID = @RowID)
        INSERT INTO HR_tblEmployeeInsurCard (RowID, EmpRowID, CreatorID) VALUES (@RowID, @EmpRowID, @CreatorID)
    UPDATE HR_tblEmployeeInsurCard SET InsurHealthNo = @InsurHealthNo, HIHospitalID = @HIHospitalID, Date1 = @Date1, Date2 = @Date2, Remarks = @Remarks
    WHERE RowID = @RowID
END
GO
CREATE PROCEDURE HR_spEmployeeInsurCard_Del @RowID nvarchar(50)
AS
    DELETE FROM HR_tblEmployeeInsurCard WHERE RowID = @RowID
GO
CREATE PROCEDURE HR_spEmployeeInsurAccid_Get @RowID nvarchar(50)
AS
    SELECT RowID, EmpRowID, Date1, Date2, InsurFee, ISNULL(Remarks, '') AS Remarks, ISNULL(CreatorID, '') AS CreatorID, CreatedDate
    FROM HR_tblEmployeeInsurAccid WHERE (RowID = @RowID)
GO
CREATE PROCEDURE HR_spEmployeeInsurAccid_Save @RowID nvarchar(50), @EmpRowID nvarchar(50), @InsurFee decimal(28, 4), @Date1 datetime,
    @Date2 datetime, @Remarks nvarchar(500), @CreatorID nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM HR_tblEmployeeInsurAccid WHERE RowID = @RowID)
        INSERT INTO HR_tblEmployeeInsurAccid (RowID, EmpRowID, CreatorID) VALUES (@RowID, @EmpRowID, @CreatorID)
    UPDATE HR_tblEmployeeInsurAccid SET InsurFee = @InsurFee, Date1 = @Date1, Date2 = @Date2, Remarks = @Remarks WHERE RowID = @RowID
END
GO
CREATE PROCEDURE HR_spEmployeeInsurAccid_Del @RowID nvarchar(50)
AS
    DELETE FROM HR_tblEmployeeInsurAccid WHERE RowID = @RowID
GO
CREATE PROCEDURE HR_spEmployeePause_Save @RowID nvarchar(50), @EmpRowID nvarchar(50), @Remarks nvarchar(500), @Date1 datetime, @Date2 datetime,
    @ShiftID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM HR_tblEmployeePause WHERE RowID = @RowID)
        INSERT INTO HR_tblEmployeePause (RowID, EmpRowID) VALUES (@RowID, @EmpRowID)
    UPDATE HR_tblEmployeePause SET Date1 = @Date1, Date2 = @Date2, ShiftID = @ShiftID, Remarks = @Remarks WHERE RowID = @RowID
END
GO
CREATE PROCEDURE HR_spEmployeePause_Del @RowID nvarchar(50)
AS
    DELETE FROM HR_tblEmployeePause WHERE RowID = @RowID
GO
-- Bank accounts (RZU6 import).
CREATE PROCEDURE HR_spEmployeeBank_Imp @OutputName nvarchar(100)
AS
    EXEC ('SELECT E.EmpRowID, E.EmployeeID, E.EmployeeName, X.BankID, X.BankNo FROM [z' + @OutputName + '_EmployeeBank] X '
        + 'INNER JOIN HR_tblEmployeeList E ON E.EmployeeID = X.EmployeeID ORDER BY E.EmployeeID')
GO
CREATE PROCEDURE HR_spEmployeeBank_Save @EmpRowID nvarchar(50), @BankID nvarchar(50), @BankNo nvarchar(50)
AS
    UPDATE HR_tblEmployeeList SET BankID = @BankID, BankNo = @BankNo, IsPaidBank = 1 WHERE EmpRowID = @EmpRowID
GO
-- Allowances (HRA). A new allowance waits for approval (iApp 1) when its transaction asks for approval, else it is approved.
CREATE PROCEDURE HR_spAllowanceList_Save @AllowanceID nvarchar(50), @AllowanceName nvarchar(250), @BranchID nvarchar(50),
    @AllowanceTypeID nvarchar(50), @PrintID nvarchar(50), @ApplyID nvarchar(50), @AllowanceShift nvarchar(50), @AllowanceValueID nvarchar(50),
    @IsSI bit, @IsHI bit, @IsJL bit, @IsPIT bit, @IsNoPrint bit, @IsSalaryAVG bit, @IsDate1 bit, @IsDate2 bit, @iDec tinyint,
    @SalaryAcctID nvarchar(50), @CostAcctID nvarchar(50), @JobID nvarchar(50), @CostID nvarchar(50), @ACode1ID nvarchar(50),
    @ACode2ID nvarchar(50), @ACode3ID nvarchar(50), @ACode4ID nvarchar(50), @ACode5ID nvarchar(50), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM HR_tblAllowanceList WHERE AllowanceID = @AllowanceID)
        INSERT INTO HR_tblAllowanceList (AllowanceID, iApp, CreatorID)
        VALUES (@AllowanceID, CASE WHEN EXISTS (SELECT 1 FROM AP_tblTransList WHERE TransID = 'HRA' AND IsApp = 1) THEN 1 ELSE 2 END, @CreatorID)
    UPDATE HR_tblAllowanceList SET AllowanceName = @AllowanceName, BranchID = @BranchID, AllowanceTypeID = @AllowanceTypeID, PrintID = @PrintID,
        ApplyID = @ApplyID, AllowanceShift = @AllowanceShift, AllowanceValueID = @AllowanceValueID, IsSI = @IsSI, IsHI = @IsHI, IsJL = @IsJL,
        IsPIT = @IsPIT, IsNoPrint = @IsNoPrint, IsSalaryAVG = @IsSalaryAVG, IsDate1 = @IsDate1, IsDate2 = @IsDate2, iDec = @iDec,
        SalaryAcctID = @SalaryAcctID, CostAcctID = @CostAcctID, JobID = @JobID, CostID = @CostID, ACode1ID = @ACode1ID, ACode2ID = @ACode2ID,
        ACode3ID = @ACode3ID, ACode4ID = @ACode4ID, ACode5ID = @ACode5ID, IsLocked = @IsLocked
    WHERE AllowanceID = @AllowanceID
END
GO
CREATE PROCEDURE HR_spAllowanceList_Del @AllowanceID nvarchar(50)
AS
BEGIN
    IF EXISTS (SELECT 1 FROM HP_tblAllowance WHERE AllowanceID = @AllowanceID)
        RAISERROR (N'Phụ cấp %s đã được dùng trong bảng phụ cấp, không thể xóa.', 16, 1, @AllowanceID)
    ELSE
    BEGIN
        DELETE FROM HR_tblAllowanceJob WHERE AllowanceID = @AllowanceID
        DELETE FROM HR_tblAllowanceEmp WHERE AllowanceID = @AllowanceID
        DELETE FROM HR_tblAllowanceShift WHERE AllowanceID = @AllowanceID
        DELETE FROM HR_tblAllowanceList WHERE AllowanceID = @AllowanceID
    END
END
GO
CREATE PROCEDURE HR_spAllowanceFixed @AllowanceID nvarchar(50), @AllowanceValueID nvarchar(50), @AllowanceValue decimal(28, 4)
AS
    UPDATE HR_tblAllowanceList SET AllowanceValueID = @AllowanceValueID, AllowanceValue = @AllowanceValue WHERE AllowanceID = @AllowanceID
GO
-- The employees (T02, T04) and job titles (T03) an allowance applies to, staged under @SessionID and then put in place.
CREATE TABLE HR_tblAllowanceEmpTmp (
    SessionID nvarchar(50) NOT NULL,
    EmpRowID nvarchar(50) NOT NULL,
    Date1 datetime NULL,
    Date2 datetime NULL
)
GO
CREATE PROCEDURE HR_spAllowanceEmpTmp_Save @SessionID nvarchar(50), @EmpRowID nvarchar(50), @Date1 datetime = NULL, @Date2 datetime = NULL
AS
    INSERT INTO HR_tblAllowanceEmpTmp (SessionID, EmpRowID, Date1, Date2) VALUES (@SessionID, @EmpRowID, @Date1, @Date2)
GO
CREATE PROCEDURE HR_spAllowanceEmp_Save @AllowanceID nvarchar(50), @SessionID nvarchar(50)
AS
BEGIN
    DELETE FROM HR_tblAllowanceEmp WHERE AllowanceID = @AllowanceID
    INSERT INTO HR_tblAllowanceEmp (AllowanceID, EmpRowID, Date1, Date2)
    SELECT @AllowanceID, EmpRowID, MAX(Date1), MAX(Date2) FROM HR_tblAllowanceEmpTmp WHERE SessionID = @SessionID GROUP BY EmpRowID
    DELETE FROM HR_tblAllowanceEmpTmp WHERE SessionID = @SessionID
END
GO
CREATE TABLE HR_tblAllowanceJobTmp (
    SessionID nvarchar(50) NOT NULL,
    JobTitleID nvarchar(50) NOT NULL
)
GO
CREATE PROCEDURE HR_spAllowanceJobTmp_Save @SessionID nvarchar(50), @JobTitleID nvarchar(50)
AS
    INSERT INTO HR_tblAllowanceJobTmp (SessionID, JobTitleID) VALUES (@SessionID, @JobTitleID)
GO
CREATE PROCEDURE HR_spAllowanceJob_Save @AllowanceID nvarchar(50), @SessionID nvarchar(50)
AS
BEGIN
    DELETE FROM HR_tblAllowanceJob WHERE AllowanceID = @AllowanceID
    INSERT INTO HR_tblAllowanceJob (AllowanceID, JobTitleID) SELECT DISTINCT @AllowanceID, JobTitleID FROM HR_tblAllowanceJobTmp WHERE SessionID = @SessionID
    DELETE FROM HR_tblAllowanceJobTmp WHERE SessionID = @SessionID
END
GO
-- The value of an allowance by shift, one row for every shift.
CREATE PROCEDURE HR_spAllowanceShift_Load @AllowanceID nvarchar(50)
AS
    SELECT S.ShiftID, S.ShiftName, ISNULL(A.AllowanceValue, 0) AS AllowanceValue
    FROM HC_tblShiftList S LEFT JOIN HR_tblAllowanceShift A ON A.ShiftID = S.ShiftID AND A.AllowanceID = @AllowanceID
    ORDER BY S.ShiftID
GO
CREATE PROCEDURE HR_spAllowanceShift_Save @AllowanceID nvarchar(50), @ShiftID nvarchar(50), @AllowanceValue decimal(28, 4)
AS
BEGIN
    DELETE FROM HR_tblAllowanceShift WHERE AllowanceID = @AllowanceID AND ShiftID = @ShiftID
    INSERT INTO HR_tblAllowanceShift (AllowanceID, ShiftID, AllowanceValue) VALUES (@AllowanceID, @ShiftID, ISNULL(@AllowanceValue, 0))
END
GO
-- Pregnancies (HRP): the alert lines staged under @SessionID, then the pregnancy with its lines put in place.
CREATE TABLE HR_tblPregnantDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    MRowID nvarchar(50) NULL,
    EmpRowID nvarchar(50) NULL,
    PregnantID nvarchar(50) NULL,
    PregnantText nvarchar(250) NULL,
    AlertStep int NOT NULL DEFAULT 0,
    AlertDate datetime NULL
)
GO
CREATE PROCEDURE HR_spPregnantDetailTmp_Save @SessionID nvarchar(50), @MRowID nvarchar(50), @EmpRowID nvarchar(50), @PregnantID nvarchar(50),
    @PregnantText nvarchar(250), @AlertStep int, @AlertDate datetime
AS
    INSERT INTO HR_tblPregnantDetailTmp (SessionID, MRowID, EmpRowID, PregnantID, PregnantText, AlertStep, AlertDate)
    VALUES (@SessionID, @MRowID, @EmpRowID, @PregnantID, @PregnantText, ISNULL(@AlertStep, 0), @AlertDate)
GO
CREATE PROCEDURE HR_spPregnant_Save @MRowID nvarchar(50), @EmpRowID nvarchar(50), @FetusDate datetime, @Memo nvarchar(500),
    @CreatorID nvarchar(50) = NULL, @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM HR_tblPregnant WHERE MRowID = @MRowID)
        INSERT INTO HR_tblPregnant (MRowID, EmpRowID, CreatorID) VALUES (@MRowID, @EmpRowID, @CreatorID)
    UPDATE HR_tblPregnant SET EmpRowID = @EmpRowID, FetusDate = @FetusDate, Memo = @Memo,
        PeriodID = (SELECT PeriodID FROM AP_tblPeriodList WHERE @FetusDate BETWEEN Date1 AND Date2)
    WHERE MRowID = @MRowID
    DELETE FROM HR_tblPregnantDetail WHERE MRowID = @MRowID
    INSERT INTO HR_tblPregnantDetail (RowID, MRowID, EmpRowID, PregnantID, PregnantText, AlertStep, AlertDate)
    SELECT CONVERT(nvarchar(50), NEWID()), @MRowID, @EmpRowID, PregnantID, PregnantText, AlertStep, AlertDate
    FROM HR_tblPregnantDetailTmp WHERE SessionID = @SessionID
    DELETE FROM HR_tblPregnantDetailTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE HR_spPregnant_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM HR_tblPregnantDetail WHERE MRowID = @MRowID
    DELETE FROM HR_tblPregnant WHERE MRowID = @MRowID
END
GO
-- The alert lines of a pregnancy from the stages of the pregnancy list, dated from the fetus date.
CREATE PROCEDURE HR_spPregnantDetail_Get @FetusDate datetime
AS
    SELECT CONVERT(nvarchar(50), NULL) AS RowID, CONVERT(nvarchar(50), NULL) AS MRowID, CONVERT(nvarchar(50), NULL) AS EmpRowID, PregnantID,
        PregnantText, CONVERT(int, AlertStep) AS AlertStep, DATEADD(day, AlertStep, @FetusDate) AS AlertDate
    FROM HC_tblPregnantList ORDER BY AlertStep, PregnantID
GO
------------------------------------------------------------------------------------------------------------------------
-- HR reports (RE1-RE11 and the employee screen's prints): each fills #rpt from the employees of the branches and
-- departments the screen saved under @SessionID (and its job titles, where it saved some) and hands it to
-- HR_spReportOut, which keeps it as the workstation's scratch table z<OutputName><TempName>. HP's reports use it too.
------------------------------------------------------------------------------------------------------------------------
CREATE PROCEDURE HR_spReportOut @OutputName nvarchar(100), @TempName nvarchar(100), @Source nvarchar(50) = '#rpt'
AS
BEGIN
    DECLARE @Name nvarchar(300)
    SET @Name = 'z' + @OutputName + @TempName
    IF OBJECT_ID(@Name) IS NOT NULL EXEC ('DROP TABLE [' + @Name + ']')
    EXEC ('SELECT * INTO [' + @Name + '] FROM ' + @Source)
END
GO
-- The employees whose job at the end of @PeriodID (NULL: today) is in the session's branches, departments and job titles.
CREATE FUNCTION HR_ftSessionJob (@SessionID nvarchar(50), @PeriodID nvarchar(7))
RETURNS TABLE
AS
RETURN (
    SELECT E.EmpRowID, E.EmployeeID, E.EmployeeName, E.Gender, E.BirthDay, E.EnterDate, E.JoinDate, E.QuitID, E.QuitDate, E.IDNumber,
        E.P_Mobile, E.P_Address1, E.BankID, E.BankNo, E.IsPaidBank, J.BranchID, J.DepartmentID, D.DepartmentName, J.JobTitleID, T.JobTitleName
    FROM HR_ftEmployeeJob(@PeriodID) J INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = J.EmpRowID
        LEFT JOIN AP_tblDepartmentList D ON D.DepartmentID = J.DepartmentID LEFT JOIN HC_tblJobTitleList T ON T.JobTitleID = J.JobTitleID
    WHERE J.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND J.DepartmentID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'DepartmentID')
        AND (NOT EXISTS (SELECT 1 FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'JobTitleID')
            OR J.JobTitleID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'JobTitleID'))
)
GO
-- RE1: the employees at work on @Date2.
CREATE PROCEDURE HR_rptEmployeeList @SessionID nvarchar(50), @Date2 datetime, @EmployeeID nvarchar(50) = '%', @OutputName nvarchar(100)
AS
BEGIN
    SELECT J.BranchID, J.DepartmentID, J.DepartmentName, J.EmployeeID, J.EmployeeName, G.CodeName AS GenderName, J.BirthDay, J.JobTitleID,
        J.JobTitleName, J.EnterDate, J.JoinDate, J.IDNumber, J.P_Mobile, J.P_Address1
    INTO #rpt
    FROM HR_ftSessionJob(@SessionID, NULL) J LEFT JOIN AP_tblSystemList G ON G.FillterID = 'Gender' AND G.CodeID = CONVERT(nvarchar(10), J.Gender)
    WHERE J.EmployeeID LIKE @EmployeeID AND ISNULL(J.EnterDate, @Date2) <= @Date2 AND (J.QuitID <= 'Q02' OR J.QuitDate > @Date2)
    ORDER BY J.BranchID, J.DepartmentID, J.EmployeeID
    EXEC HR_spReportOut @OutputName, '_HR_tmpEmployeeList'
END
GO
-- RE2: seniority on @Date counted from the entry date (@iOption 1) or the date made permanent (2), in months and years.
CREATE PROCEDURE HR_rptEmployeeSeniority @SessionID nvarchar(50), @Date datetime, @EmployeeID nvarchar(50) = '%', @iOption tinyint = 1,
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT J.BranchID, J.DepartmentID, J.DepartmentName, J.EmployeeID, J.EmployeeName, J.JobTitleName,
        CASE WHEN @iOption = 2 THEN J.JoinDate ELSE J.EnterDate END AS FromDate,
        DATEDIFF(month, CASE WHEN @iOption = 2 THEN J.JoinDate ELSE J.EnterDate END, @Date) AS SeniorityMonth,
        DATEDIFF(month, CASE WHEN @iOption = 2 THEN J.JoinDate ELSE J.EnterDate END, @Date) / 12 AS SeniorityYear
    INTO #rpt
    FROM HR_ftSessionJob(@SessionID, NULL) J
    WHERE J.EmployeeID LIKE @EmployeeID AND J.QuitID <= 'Q02' AND CASE WHEN @iOption = 2 THEN J.JoinDate ELSE J.EnterDate END <= @Date
    ORDER BY J.BranchID, J.DepartmentID, J.EmployeeID
    EXEC HR_spReportOut @OutputName, '_HR_tmpEmployeeSeniority'
END
GO
-- RE3, RE4, RE11: the working employees whose salary decision in force today has (@iOption 1) or has not (2) social
-- insurance, personal income tax or the union fee.
CREATE PROCEDURE HR_spEmployeeFlag_rpt @SessionID nvarchar(50), @iOption tinyint, @Flag nvarchar(20), @OutputName nvarchar(100), @TempName nvarchar(100)
AS
BEGIN
    SELECT J.BranchID, J.DepartmentID, J.DepartmentName, J.EmployeeID, J.EmployeeName, J.JobTitleName, S.DecisionNo, S.EffectDate,
        S.InsurSalary, S.BasicSalary, S.iInsurSocial, S.iInsurHealth, S.iInsurJobless, S.iPIT, S.iUnionFee, S.PITID
    INTO #rpt
    FROM HR_ftSessionJob(@SessionID, NULL) J LEFT JOIN HR_ftEmployeeSalary(GETDATE()) S ON S.EmpRowID = J.EmpRowID
    WHERE J.QuitID <= 'Q02' AND CASE WHEN ISNULL(CASE @Flag WHEN 'SI' THEN S.iInsurSocial WHEN 'PIT' THEN S.iPIT ELSE S.iUnionFee END, 0) > 0
        THEN 1 ELSE 2 END = @iOption
    ORDER BY J.BranchID, J.DepartmentID, J.EmployeeID
    EXEC HR_spReportOut @OutputName, @TempName
END
GO
CREATE PROCEDURE HR_rptEmployeeInsur @SessionID nvarchar(50), @iOption tinyint = 1, @OutputName nvarchar(100)
AS
    EXEC HR_spEmployeeFlag_rpt @SessionID, @iOption, 'SI', @OutputName, '_HR_tmpEmployeeInsur'
GO
CREATE PROCEDURE HR_rptEmployeePIT @SessionID nvarchar(50), @iOption tinyint = 1, @OutputName nvarchar(100)
AS
    EXEC HR_spEmployeeFlag_rpt @SessionID, @iOption, 'PIT', @OutputName, '_HR_tmpEmployeePIT'
GO
CREATE PROCEDURE HR_rptEmployeeUnion @SessionID nvarchar(50), @iOption tinyint = 1, @OutputName nvarchar(100)
AS
    EXEC HR_spEmployeeFlag_rpt @SessionID, @iOption, 'UF', @OutputName, '_HR_tmpEmployeeUnion'
GO
-- RE5: the working employees whose salary in force is due for a raise (effect date + IncreaseDue months) by @DueDate.
CREATE PROCEDURE HR_rptEmployeeDueSalary @SessionID nvarchar(50), @DueDate datetime, @OutputName nvarchar(100)
AS
BEGIN
    SELECT J.BranchID, J.DepartmentID, J.DepartmentName, J.EmployeeID, J.EmployeeName, J.JobTitleName, S.DecisionNo, S.EffectDate,
        S.IncreaseDue, DATEADD(month, S.IncreaseDue, S.EffectDate) AS DueDate, S.BasicSalary, S.InsurSalary
    INTO #rpt
    FROM HR_ftSessionJob(@SessionID, NULL) J INNER JOIN HR_ftEmployeeSalary(@DueDate) S ON S.EmpRowID = J.EmpRowID
    WHERE J.QuitID <= 'Q02' AND S.IncreaseDue > 0 AND DATEADD(month, S.IncreaseDue, S.EffectDate) <= @DueDate
    ORDER BY DATEADD(month, S.IncreaseDue, S.EffectDate), J.EmployeeID
    EXEC HR_spReportOut @OutputName, '_HR_tmpEmployeeDueSalary'
END
GO
-- RE6: the working employees on a trial salary decision whose trial (the decision's IncreaseDue months) ends by @DueDate.
CREATE PROCEDURE HR_rptEmployeeDueTrial @SessionID nvarchar(50), @DueDate datetime, @OutputName nvarchar(100)
AS
BEGIN
    SELECT J.BranchID, J.DepartmentID, J.DepartmentName, J.EmployeeID, J.EmployeeName, J.JobTitleName, S.DecisionNo, S.EffectDate,
        DATEADD(month, S.IncreaseDue, S.EffectDate) AS DueDate, S.BasicSalary
    INTO #rpt
    FROM HR_ftSessionJob(@SessionID, NULL) J INNER JOIN HR_ftEmployeeSalary(@DueDate) S ON S.EmpRowID = J.EmpRowID
    WHERE J.QuitID <= 'Q02' AND S.IsJobTrial = 1 AND DATEADD(month, S.IncreaseDue, S.EffectDate) <= @DueDate
    ORDER BY DATEADD(month, S.IncreaseDue, S.EffectDate), J.EmployeeID
    EXEC HR_spReportOut @OutputName, '_HR_tmpEmployeeDueTrial'
END
GO
-- RE7: the working employees whose last contract ends by @DueDate.
CREATE PROCEDURE HR_rptEmployeeDueContract @SessionID nvarchar(50), @DueDate datetime, @OutputName nvarchar(100)
AS
BEGIN
    SELECT J.BranchID, J.DepartmentID, J.DepartmentName, J.EmployeeID, J.EmployeeName, J.JobTitleName, C.ContractNo, C.ContractID,
        C.Date1, C.Date2
    INTO #rpt
    FROM HR_ftSessionJob(@SessionID, NULL) J INNER JOIN HR_tblEmployeeContract C ON C.EmpRowID = J.EmpRowID
    WHERE J.QuitID <= 'Q02' AND C.Date2 <= @DueDate
        AND C.RowID = (SELECT TOP 1 X.RowID FROM HR_tblEmployeeContract X WHERE X.EmpRowID = C.EmpRowID ORDER BY X.Date2 DESC)
    ORDER BY C.Date2, J.EmployeeID
    EXEC HR_spReportOut @OutputName, '_HR_tmpEmployeeDueContract'
END
GO
-- RE8 and the employee screen's print: the salary decisions taking effect from @Date1 to @Date2, or the one @SalaryRowID.
CREATE PROCEDURE HR_rptEmployeeSalary @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @EmployeeID nvarchar(50) = '%',
    @SalaryRowID nvarchar(50) = '', @OutputName nvarchar(100)
AS
BEGIN
    SELECT J.BranchID, J.DepartmentID, J.DepartmentName, J.EmployeeID, J.EmployeeName, J.JobTitleName, S.DecisionNo, S.DecisionDate,
        S.EffectDate, S.SalaryID, L.SalaryName, S.BasicSalary, S.InsurSalary, S.BonusSalary, S.SalaryRate, S.SignerID, S.SignerDate, S.Remarks
    INTO #rpt
    FROM HR_tblEmployeeSalary S INNER JOIN HR_ftSessionJob(@SessionID, NULL) J ON J.EmpRowID = S.EmpRowID
        LEFT JOIN HC_tblSalaryList L ON L.SalaryID = S.SalaryID
    WHERE (ISNULL(@SalaryRowID, '') <> '' AND S.RowID = @SalaryRowID)
        OR (ISNULL(@SalaryRowID, '') = '' AND J.EmployeeID LIKE @EmployeeID AND S.EffectDate BETWEEN @Date1 AND @Date2)
    ORDER BY S.EffectDate, J.EmployeeID
    EXEC HR_spReportOut @OutputName, '_HR_tmpEmployeeSalary'
END
GO
-- RE9: the resignation decisions dated from @Date1 to @Date2.
CREATE PROCEDURE HR_rptEmployeeQuitNo @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @EmployeeID nvarchar(50) = '%',
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT J.BranchID, J.DepartmentID, J.DepartmentName, J.EmployeeID, J.EmployeeName, J.JobTitleName, E.QuitID, Q.CodeName AS QuitName,
        E.QuitDate, E.QuitedNo, E.QuitedDate, E.QuitedText
    INTO #rpt
    FROM HR_ftSessionJob(@SessionID, NULL) J INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = J.EmpRowID
        LEFT JOIN AP_tblSystemList Q ON Q.FillterID = 'QuitID' AND Q.CodeID = E.QuitID
    WHERE J.EmployeeID LIKE @EmployeeID AND E.QuitID > 'Q02' AND E.QuitedDate BETWEEN @Date1 AND @Date2
    ORDER BY E.QuitedDate, J.EmployeeID
    EXEC HR_spReportOut @OutputName, '_HR_tmpEmployeeQuitNo'
END
GO
-- RE10: the working employees whose birthday (day and month) falls from @Date1 to @Date2.
CREATE PROCEDURE HR_rptEmployeeBirthDay @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @OutputName nvarchar(100)
AS
BEGIN
    SELECT J.BranchID, J.DepartmentID, J.DepartmentName, J.EmployeeID, J.EmployeeName, J.JobTitleName, J.BirthDay,
        DAY(J.BirthDay) AS iDay, MONTH(J.BirthDay) AS iMonth
    INTO #rpt
    FROM HR_ftSessionJob(@SessionID, NULL) J
    WHERE J.QuitID <= 'Q02' AND J.BirthDay IS NOT NULL
        AND MONTH(J.BirthDay) * 100 + DAY(J.BirthDay) BETWEEN MONTH(@Date1) * 100 + DAY(@Date1) AND MONTH(@Date2) * 100 + DAY(@Date2)
    ORDER BY MONTH(J.BirthDay), DAY(J.BirthDay), J.EmployeeID
    EXEC HR_spReportOut @OutputName, '_HR_tmpEmployeeBirthDay'
END
GO
-- The employee screen's contract print: the contract @RowID with its salary lines.
CREATE PROCEDURE HR_rptEmployeeContract @RowID nvarchar(50), @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT E.EmployeeID, E.EmployeeName, E.BirthDay, E.IDNumber, E.P_Address1, C.ContractNo, C.ContractID, C.Date1, C.Date2, C.SignerID,
        C.SignerDate, C.Remarks, S.iRow, S.Contents
    INTO #rpt
    FROM HR_tblEmployeeContract C INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = C.EmpRowID
        LEFT JOIN HR_tblEmployeeContractSub S ON S.MRowID = C.RowID
    WHERE C.RowID = @RowID
    ORDER BY S.iRow
    EXEC HR_spReportOut @OutputName, '_HR_tmpEmployeeContract'
END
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
-- The pregnancy screen's print (HR_clsPregnant.DataPrint): the employee's pregnancy and its check-ups with their alert dates.
CREATE PROCEDURE HR_spPregnant_Prt @MRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT E.EmployeeID, E.EmployeeName, P.PeriodID, P.FetusDate, P.Memo, D.PregnantID, D.PregnantText, D.AlertStep, D.AlertDate
    INTO #rpt
    FROM HR_tblPregnant P INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = P.EmpRowID
        LEFT JOIN HR_tblPregnantDetail D ON D.MRowID = P.MRowID
    WHERE P.MRowID = @MRowID
    ORDER BY D.AlertDate
    EXEC HR_spReportOut @OutputName, '_HR_tmpPregnant'
END
GO
-- The labour of a branch for 008's convalescence request (HI_frmConvalescence): the employees at work, the women among
-- them (Gender 1) and their insurance salaries in force today.
CREATE PROCEDURE HR_spEmployeeInfo @BranchID nvarchar(50)
AS
    SELECT COUNT(*) AS LaborCount, ISNULL(SUM(CASE WHEN E.Gender = 1 THEN 1 ELSE 0 END), 0) AS LaborFemale,
        ISNULL(SUM(S.InsurSalary), 0) AS SalaryCalcInsur
    FROM HR_tblEmployeeList E INNER JOIN HR_tblEmployeeJob J ON J.RowID = E.JobRowID
        LEFT JOIN HR_ftEmployeeSalary(GETDATE()) S ON S.EmpRowID = E.EmpRowID
    WHERE J.BranchID = @BranchID AND E.QuitID <= 'Q02'
GO
