-- HI: insurance and personal income tax (008): PIT tables, the monthly insurance and PIT of employees, their payments,
-- insurance changes, sickness and maternity, convalescence and health-card requests. Each Find lists the documents of
-- the session's branches: alias B is the session's branch row (B.IsRead), I or P the document.
-- PIT tables and their brackets (PIT; ComboHR.JS_sHIPITList).
CREATE TABLE HI_tblPITTable (
    PITID nvarchar(50) NOT NULL PRIMARY KEY,
    PITName nvarchar(250) NULL,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HI_tblPITTableDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    PITID nvarchar(50) NULL,
    Amount1 decimal(28, 4) NOT NULL DEFAULT 0,
    Amount2 decimal(28, 4) NOT NULL DEFAULT 0,
    PITRate decimal(28, 4) NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE HI_spPITTableDetail_Load @PITID nvarchar(50)
AS
    SELECT RowID, Amount1, Amount2, PITRate FROM HI_tblPITTableDetail WHERE (PITID = @PITID) ORDER BY Amount1
GO
-- Monthly insurance (IAI): the rates of the period and each employee's contributions.
CREATE TABLE HI_tblInsurance (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    DayInsurMin decimal(28, 4) NOT NULL DEFAULT 0,
    MaxSalarySI nvarchar(50) NULL,
    MaxSalaryHI nvarchar(50) NULL,
    MaxSalaryJL nvarchar(50) NULL,
    SIRatioEmp decimal(28, 4) NOT NULL DEFAULT 0,
    SIRatioCom decimal(28, 4) NOT NULL DEFAULT 0,
    HIRatioEmp decimal(28, 4) NOT NULL DEFAULT 0,
    HIRatioCom decimal(28, 4) NOT NULL DEFAULT 0,
    JLRatioEmp decimal(28, 4) NOT NULL DEFAULT 0,
    JLRatioCom decimal(28, 4) NOT NULL DEFAULT 0,
    UFSalaryMax nvarchar(50) NULL,
    UFRatioEmp decimal(28, 4) NOT NULL DEFAULT 0,
    UFRatioCom decimal(28, 4) NOT NULL DEFAULT 0,
    iUnion tinyint NOT NULL DEFAULT 0,
    Memo nvarchar(500) NULL,
    IsSystem bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HI_tblInsuranceDetail (
    MRowID nvarchar(50) NOT NULL,
    EmpRowID nvarchar(50) NOT NULL,
    WorkDay decimal(28, 4) NOT NULL DEFAULT 0,
    SalaryInsur decimal(28, 4) NOT NULL DEFAULT 0,
    AllowanceInsur decimal(28, 4) NOT NULL DEFAULT 0,
    iSI tinyint NOT NULL DEFAULT 0,
    SalaryCalcSI decimal(28, 4) NOT NULL DEFAULT 0,
    SIAmtEmp decimal(28, 4) NOT NULL DEFAULT 0,
    SIAmtCom decimal(28, 4) NOT NULL DEFAULT 0,
    iHI tinyint NOT NULL DEFAULT 0,
    SalaryCalcHI decimal(28, 4) NOT NULL DEFAULT 0,
    HIAmtEmp decimal(28, 4) NOT NULL DEFAULT 0,
    HIAmtCom decimal(28, 4) NOT NULL DEFAULT 0,
    iJL tinyint NOT NULL DEFAULT 0,
    SalaryCalcJL decimal(28, 4) NOT NULL DEFAULT 0,
    JLAmtEmp decimal(28, 4) NOT NULL DEFAULT 0,
    JLAmtCom decimal(28, 4) NOT NULL DEFAULT 0,
    iUF tinyint NOT NULL DEFAULT 0,
    SalaryCalcUF decimal(28, 4) NOT NULL DEFAULT 0,
    UFAmtEmp decimal(28, 4) NOT NULL DEFAULT 0,
    UFAmtCom decimal(28, 4) NOT NULL DEFAULT 0,
    PRIMARY KEY (MRowID, EmpRowID)
)
GO
CREATE PROCEDURE HI_spInsurance_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT I.*, B.IsRead, B.IsWrite FROM HI_tblInsurance I INNER JOIN AP_tblSessionList B ON B.SessionID = @SessionID AND B.CFID = ''BranchID'' AND B.CodeID = I.BranchID'
        + dbo.AP_fWhere(@Where, '', '') + ' ORDER BY I.PeriodID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HI_spInsuranceDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName FROM HI_tblInsuranceDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE (D.MRowID = @MRowID) ORDER BY E.EmployeeID
GO
-- Monthly PIT (IAT).
CREATE TABLE HI_tblPIT (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    PITID nvarchar(50) NULL,
    Memo nvarchar(500) NULL,
    IsSystem bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HI_tblPITDetail (
    MRowID nvarchar(50) NOT NULL,
    EmpRowID nvarchar(50) NOT NULL,
    iPIT tinyint NOT NULL DEFAULT 0,
    IncomeGross decimal(28, 4) NOT NULL DEFAULT 0,
    IncomeNET decimal(28, 4) NOT NULL DEFAULT 0,
    PITAmtDed1 decimal(28, 4) NOT NULL DEFAULT 0,
    PITAmtDed2 decimal(28, 4) NOT NULL DEFAULT 0,
    PITAmt decimal(28, 4) NOT NULL DEFAULT 0,
    PITFree decimal(28, 4) NOT NULL DEFAULT 0,
    PRIMARY KEY (MRowID, EmpRowID)
)
GO
CREATE PROCEDURE HI_spPIT_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.*, B.IsRead, B.IsWrite FROM HI_tblPIT P INNER JOIN AP_tblSessionList B ON B.SessionID = @SessionID AND B.CFID = ''BranchID'' AND B.CodeID = P.BranchID'
        + dbo.AP_fWhere(@Where, '', '') + ' ORDER BY P.PeriodID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HI_spPIT_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName FROM HI_tblPITDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE (D.MRowID = @MRowID) ORDER BY E.EmployeeID
GO
-- Insurance payments (IIP) and PIT payments (IPP).
CREATE TABLE HI_tblInsurancePayment (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    SalaryPeriodID nvarchar(7) NULL,
    PaymentPeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    PaymentID nvarchar(50) NULL,
    Payer nvarchar(250) NULL,
    PaymentDate datetime NULL,
    Memo nvarchar(500) NULL,
    BeginBalAmt decimal(28, 4) NOT NULL DEFAULT 0,
    RetainedAmt decimal(28, 4) NOT NULL DEFAULT 0,
    PayableAmt decimal(28, 4) NOT NULL DEFAULT 0,
    PaymentAmt decimal(28, 4) NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HI_tblInsurancePaymentDetail (
    MRowID nvarchar(50) NOT NULL,
    EmpRowID nvarchar(50) NOT NULL,
    SalaryCalcSI decimal(28, 4) NOT NULL DEFAULT 0,
    SalaryCalcHI decimal(28, 4) NOT NULL DEFAULT 0,
    SalaryCalcJL decimal(28, 4) NOT NULL DEFAULT 0,
    SIAmt decimal(28, 4) NOT NULL DEFAULT 0,
    HIAmt decimal(28, 4) NOT NULL DEFAULT 0,
    JLAmt decimal(28, 4) NOT NULL DEFAULT 0,
    PaymentAmt decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    PRIMARY KEY (MRowID, EmpRowID)
)
GO
CREATE PROCEDURE HI_spInsurancePayment_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT I.*, B.IsRead, B.IsWrite FROM HI_tblInsurancePayment I INNER JOIN AP_tblSessionList B ON B.SessionID = @SessionID AND B.CFID = ''BranchID'' AND B.CodeID = I.BranchID'
        + dbo.AP_fWhere(@Where, '', '') + ' ORDER BY I.PaymentDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HI_spInsurancePaymentDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName FROM HI_tblInsurancePaymentDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE (D.MRowID = @MRowID) ORDER BY E.EmployeeID
GO
CREATE TABLE HI_tblPITPayment (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    PaymentID nvarchar(50) NULL,
    Payer nvarchar(250) NULL,
    PaymentDate datetime NULL,
    Memo nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HI_tblPITPaymentDetail (
    MRowID nvarchar(50) NOT NULL,
    EmpRowID nvarchar(50) NOT NULL,
    PaymentAmt decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    PRIMARY KEY (MRowID, EmpRowID)
)
GO
CREATE PROCEDURE HI_spPITPayment_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.*, B.IsRead, B.IsWrite FROM HI_tblPITPayment P INNER JOIN AP_tblSessionList B ON B.SessionID = @SessionID AND B.CFID = ''BranchID'' AND B.CodeID = P.BranchID'
        + dbo.AP_fWhere(@Where, '', '') + ' ORDER BY P.PaymentDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HI_spPITPaymentDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName FROM HI_tblPITPaymentDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE (D.MRowID = @MRowID) ORDER BY E.EmployeeID
GO
-- Insurance changes (IX05) by group (HI_tblInsurChangedGroup).
CREATE TABLE HI_tblInsurChangedGroup (
    GroupID nvarchar(50) NOT NULL PRIMARY KEY,
    GroupName nvarchar(250) NULL,
    ParentID nvarchar(50) NULL,
    IsLocked bit NOT NULL DEFAULT 0
)
GO
CREATE TABLE HI_tblInsurChanged (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    Memo nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HI_tblInsurChangedDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    EmpRowID nvarchar(50) NULL,
    GroupID nvarchar(50) NULL,
    JobTitleID1 nvarchar(50) NULL,
    JobTitleID2 nvarchar(50) NULL,
    SalaryCalcInsurO decimal(28, 4) NOT NULL DEFAULT 0,
    AllowanceInsurO1 decimal(28, 4) NOT NULL DEFAULT 0,
    AllowanceInsurO2 decimal(28, 4) NOT NULL DEFAULT 0,
    AllowanceInsurO3 decimal(28, 4) NOT NULL DEFAULT 0,
    AllowanceInsurO9 decimal(28, 4) NOT NULL DEFAULT 0,
    SalaryCalcInsurN decimal(28, 4) NOT NULL DEFAULT 0,
    AllowanceInsurN1 decimal(28, 4) NOT NULL DEFAULT 0,
    AllowanceInsurN2 decimal(28, 4) NOT NULL DEFAULT 0,
    AllowanceInsurN3 decimal(28, 4) NOT NULL DEFAULT 0,
    AllowanceInsurN9 decimal(28, 4) NOT NULL DEFAULT 0,
    PeriodID1 nvarchar(7) NULL,
    PeriodID2 nvarchar(7) NULL,
    Ratio decimal(28, 4) NOT NULL DEFAULT 0,
    IsNoReturnHICard bit NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL
)
GO
CREATE PROCEDURE HI_spInsurChanged_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.*, B.IsRead, B.IsWrite FROM HI_tblInsurChanged P INNER JOIN AP_tblSessionList B ON B.SessionID = @SessionID AND B.CFID = ''BranchID'' AND B.CodeID = P.BranchID'
        + dbo.AP_fWhere(@Where, '', '') + ' ORDER BY P.DocumentDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HI_spInsurChangedDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName FROM HI_tblInsurChangedDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE (D.MRowID = @MRowID) ORDER BY E.EmployeeID
GO
-- Sickness and maternity allowances (IX06), convalescence (IX07), health-card requests (IX10).
CREATE TABLE HI_tblSicknessMaternity (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    Memo nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HI_tblSicknessMaternityDetail (
    MRowID nvarchar(50) NOT NULL,
    EmpRowID nvarchar(50) NOT NULL,
    DayOff decimal(28, 4) NOT NULL DEFAULT 0,
    InsurAmt decimal(28, 4) NOT NULL DEFAULT 0,
    Condition nvarchar(250) NULL,
    Remarks nvarchar(500) NULL,
    PRIMARY KEY (MRowID, EmpRowID)
)
GO
CREATE PROCEDURE HI_spSicknessMaternity_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.*, B.IsRead, B.IsWrite FROM HI_tblSicknessMaternity P INNER JOIN AP_tblSessionList B ON B.SessionID = @SessionID AND B.CFID = ''BranchID'' AND B.CodeID = P.BranchID'
        + dbo.AP_fWhere(@Where, '', '') + ' ORDER BY P.DocumentDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HI_spSicknessMaternityDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName FROM HI_tblSicknessMaternityDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE (D.MRowID = @MRowID) ORDER BY E.EmployeeID
GO
CREATE TABLE HI_tblConvalescence (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    PeriodID nvarchar(7) NULL,
    BankID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    Memo nvarchar(500) NULL,
    LaborCount decimal(28, 4) NOT NULL DEFAULT 0,
    LaborFemale decimal(28, 4) NOT NULL DEFAULT 0,
    SalaryInsurSum decimal(28, 4) NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HI_tblConvalescenceDetail (
    MRowID nvarchar(50) NOT NULL,
    EmpRowID nvarchar(50) NOT NULL,
    MinSalaryInsur decimal(28, 4) NOT NULL DEFAULT 0,
    DayOff1 decimal(28, 4) NOT NULL DEFAULT 0,
    DayOff2 decimal(28, 4) NOT NULL DEFAULT 0,
    DayOff3 decimal(28, 4) NOT NULL DEFAULT 0,
    InsurAmt decimal(28, 4) NOT NULL DEFAULT 0,
    Condition nvarchar(250) NULL,
    Remarks nvarchar(500) NULL,
    PRIMARY KEY (MRowID, EmpRowID)
)
GO
CREATE PROCEDURE HI_spConvalescence_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.*, B.IsRead, B.IsWrite FROM HI_tblConvalescence P INNER JOIN AP_tblSessionList B ON B.SessionID = @SessionID AND B.CFID = ''BranchID'' AND B.CodeID = P.BranchID'
        + dbo.AP_fWhere(@Where, '', '') + ' ORDER BY P.DocumentDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HI_spConvalescenceDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName FROM HI_tblConvalescenceDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE (D.MRowID = @MRowID) ORDER BY E.EmployeeID
GO
CREATE TABLE HI_tblInsurCardSuggested (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    Memo nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HI_tblInsurCardSuggestedDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    EmpRowID nvarchar(50) NULL,
    SIBookNo nvarchar(50) NULL,
    IsHadBook bit NOT NULL DEFAULT 0,
    HIProvinceID nvarchar(50) NULL,
    HIHospitalID nvarchar(50) NULL,
    HICode nvarchar(50) NULL,
    InsurHealthNo nvarchar(50) NULL,
    Date1 datetime NULL,
    Date2 datetime NULL,
    Remarks nvarchar(500) NULL
)
GO
CREATE PROCEDURE HI_spInsurCardSuggested_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.*, B.IsRead, B.IsWrite FROM HI_tblInsurCardSuggested P INNER JOIN AP_tblSessionList B ON B.SessionID = @SessionID AND B.CFID = ''BranchID'' AND B.CodeID = P.BranchID'
        + dbo.AP_fWhere(@Where, '', '') + ' ORDER BY P.DocumentDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HI_spInsurCardSuggestedDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName FROM HI_tblInsurCardSuggestedDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE (D.MRowID = @MRowID) ORDER BY E.EmployeeID
GO
