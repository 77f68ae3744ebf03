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
    MaxSalarySI decimal(28, 4) NOT NULL DEFAULT 0,
    MaxSalaryHI decimal(28, 4) NOT NULL DEFAULT 0,
    MaxSalaryJL decimal(28, 4) NOT NULL DEFAULT 0,
    SIRatioEmp decimal(28, 4) NOT NULL DEFAULT 0,
    SIRatioCom decimal(28, 4) NOT NULL DEFAULT 0,
    HIRatioEmp decimal(28, 4) NOT NULL DEFAULT 0,
    HIRatioCom decimal(28, 4) NOT NULL DEFAULT 0,
    JLRatioEmp decimal(28, 4) NOT NULL DEFAULT 0,
    JLRatioCom decimal(28, 4) NOT NULL DEFAULT 0,
    UFSalaryMax decimal(28, 4) NOT NULL DEFAULT 0,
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
------------------------------------------------------------------------------------------------------------------------
-- Saves, deletes, calculations and reports of 008. Lines staged by a screen go either to a ...Tmp table under
-- @SessionID, or to the screen's z<OutputName>_HI_tmp...Detail table (Libs JS_fTempTableCreate makes it empty with the
-- detail table's columns) under @OutputName; the document's _Save then makes them its lines.
------------------------------------------------------------------------------------------------------------------------
-- PIT tables (PIT): the brackets staged under @SessionID.
CREATE TABLE HI_tblPITTableDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    RowID nvarchar(50) NULL,
    Amount1 decimal(28, 4) NOT NULL DEFAULT 0,
    Amount2 decimal(28, 4) NOT NULL DEFAULT 0,
    PITRate decimal(28, 4) NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE HI_spPITTableDetailTmp_Save @SRowID nvarchar(50), @Amount1 decimal(28, 4), @Amount2 decimal(28, 4), @PITRate decimal(28, 4),
    @SessionID nvarchar(50)
AS
    INSERT INTO HI_tblPITTableDetailTmp (SessionID, RowID, Amount1, Amount2, PITRate)
    VALUES (@SessionID, ISNULL(@SRowID, CONVERT(nvarchar(50), NEWID())), ISNULL(@Amount1, 0), ISNULL(@Amount2, 0), ISNULL(@PITRate, 0))
GO
CREATE PROCEDURE HI_spPITTable_Save @PITID nvarchar(50), @PITName nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
BEGIN
    IF EXISTS (SELECT 1 FROM HI_tblPITTable WHERE PITID = @PITID)
        UPDATE HI_tblPITTable SET PITName = @PITName, IsLocked = @IsLocked WHERE PITID = @PITID
    ELSE
        INSERT INTO HI_tblPITTable (PITID, PITName, IsLocked, CreatorID) VALUES (@PITID, @PITName, @IsLocked, @CreatorID)
    DELETE FROM HI_tblPITTableDetail WHERE PITID = @PITID
    INSERT INTO HI_tblPITTableDetail (RowID, PITID, Amount1, Amount2, PITRate)
    SELECT RowID, @PITID, Amount1, Amount2, PITRate FROM HI_tblPITTableDetailTmp WHERE SessionID = @SessionID
    DELETE FROM HI_tblPITTableDetailTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE HI_spPITTable_Del @PITID nvarchar(50)
AS
BEGIN
    DELETE FROM HI_tblPITTableDetail WHERE PITID = @PITID
    DELETE FROM HI_tblPITTable WHERE PITID = @PITID
END
GO
-- The tax of a monthly taxable income by the table's brackets: each bracket taxes at its rate the part of the income
-- between its Amount1 and Amount2 (an Amount2 not above Amount1 has no top); rounded to the unit.
CREATE FUNCTION PITGross (@PITID nvarchar(50), @Income decimal(28, 4))
RETURNS decimal(28, 4)
AS
BEGIN
    DECLARE @Tax decimal(28, 4)
    SELECT @Tax = SUM((CASE WHEN Amount2 > Amount1 AND @Income > Amount2 THEN Amount2 ELSE @Income END - Amount1) * PITRate / 100)
    FROM HI_tblPITTableDetail WHERE PITID = @PITID AND @Income > Amount1
    RETURN ROUND(ISNULL(@Tax, 0), 0)
END
GO
-- The part of a tax the setup frees (HR_tblSetup.iPITFree): none at 0, else half of it.
CREATE FUNCTION PITFree (@PITID nvarchar(50), @PITAmt decimal(28, 4))
RETURNS decimal(28, 4)
AS
BEGIN
    DECLARE @iPITFree tinyint
    SELECT TOP 1 @iPITFree = iPITFree FROM HR_tblSetup WHERE IsActive = 1
    IF ISNULL(@iPITFree, 0) = 0 RETURN 0
    RETURN ROUND(ISNULL(@PITAmt, 0) / 2, 0)
END
GO
-- Monthly insurance (IAI): lines staged under @SessionID, the save, the delete.
CREATE TABLE HI_tblInsuranceDetailTmp (
    SessionID nvarchar(50) NOT NULL,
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
    UFAmtCom decimal(28, 4) NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE HI_spInsuranceDetailTmp_Save @EmpRowID nvarchar(50), @WorkDay decimal(28, 4), @SalaryInsur decimal(28, 4),
    @AllowanceInsur decimal(28, 4), @iSI tinyint, @SalaryCalcSI decimal(28, 4), @SIAmtEmp decimal(28, 4), @SIAmtCom decimal(28, 4),
    @iHI tinyint, @SalaryCalcHI decimal(28, 4), @HIAmtEmp decimal(28, 4), @HIAmtCom decimal(28, 4), @iJL tinyint, @SalaryCalcJL decimal(28, 4),
    @JLAmtEmp decimal(28, 4), @JLAmtCom decimal(28, 4), @iUF tinyint, @SalaryCalcUF decimal(28, 4), @UFAmtEmp decimal(28, 4),
    @UFAmtCom decimal(28, 4), @SessionID nvarchar(50)
AS
    INSERT INTO HI_tblInsuranceDetailTmp (SessionID, EmpRowID, WorkDay, SalaryInsur, AllowanceInsur, iSI, SalaryCalcSI, SIAmtEmp, SIAmtCom,
        iHI, SalaryCalcHI, HIAmtEmp, HIAmtCom, iJL, SalaryCalcJL, JLAmtEmp, JLAmtCom, iUF, SalaryCalcUF, UFAmtEmp, UFAmtCom)
    VALUES (@SessionID, @EmpRowID, ISNULL(@WorkDay, 0), ISNULL(@SalaryInsur, 0), ISNULL(@AllowanceInsur, 0), ISNULL(@iSI, 0),
        ISNULL(@SalaryCalcSI, 0), ISNULL(@SIAmtEmp, 0), ISNULL(@SIAmtCom, 0), ISNULL(@iHI, 0), ISNULL(@SalaryCalcHI, 0), ISNULL(@HIAmtEmp, 0),
        ISNULL(@HIAmtCom, 0), ISNULL(@iJL, 0), ISNULL(@SalaryCalcJL, 0), ISNULL(@JLAmtEmp, 0), ISNULL(@JLAmtCom, 0), ISNULL(@iUF, 0),
        ISNULL(@SalaryCalcUF, 0), ISNULL(@UFAmtEmp, 0), ISNULL(@UFAmtCom, 0))
GO
CREATE PROCEDURE HI_spInsurance_Save @MRowID nvarchar(50), @PeriodID nvarchar(7), @BranchID nvarchar(50), @DayInsurMin decimal(28, 4),
    @MaxSalarySI decimal(28, 4), @MaxSalaryHI decimal(28, 4), @MaxSalaryJL decimal(28, 4), @SIRatioEmp decimal(28, 4), @SIRatioCom decimal(28, 4),
    @HIRatioEmp decimal(28, 4), @HIRatioCom decimal(28, 4), @JLRatioEmp decimal(28, 4), @JLRatioCom decimal(28, 4), @UFSalaryMax decimal(28, 4),
    @UFRatioEmp decimal(28, 4), @UFRatioCom decimal(28, 4), @iUnion tinyint, @Memo nvarchar(500), @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
BEGIN
    IF EXISTS (SELECT 1 FROM HI_tblInsurance WHERE MRowID = @MRowID)
        UPDATE HI_tblInsurance SET PeriodID = @PeriodID, BranchID = @BranchID, DayInsurMin = @DayInsurMin, MaxSalarySI = @MaxSalarySI,
            MaxSalaryHI = @MaxSalaryHI, MaxSalaryJL = @MaxSalaryJL, SIRatioEmp = @SIRatioEmp, SIRatioCom = @SIRatioCom, HIRatioEmp = @HIRatioEmp,
            HIRatioCom = @HIRatioCom, JLRatioEmp = @JLRatioEmp, JLRatioCom = @JLRatioCom, UFSalaryMax = @UFSalaryMax, UFRatioEmp = @UFRatioEmp,
            UFRatioCom = @UFRatioCom, iUnion = @iUnion, Memo = @Memo
        WHERE MRowID = @MRowID
    ELSE
        INSERT INTO HI_tblInsurance (MRowID, PeriodID, BranchID, DayInsurMin, MaxSalarySI, MaxSalaryHI, MaxSalaryJL, SIRatioEmp, SIRatioCom,
            HIRatioEmp, HIRatioCom, JLRatioEmp, JLRatioCom, UFSalaryMax, UFRatioEmp, UFRatioCom, iUnion, Memo, CreatorID)
        VALUES (@MRowID, @PeriodID, @BranchID, @DayInsurMin, @MaxSalarySI, @MaxSalaryHI, @MaxSalaryJL, @SIRatioEmp, @SIRatioCom, @HIRatioEmp,
            @HIRatioCom, @JLRatioEmp, @JLRatioCom, @UFSalaryMax, @UFRatioEmp, @UFRatioCom, @iUnion, @Memo, @CreatorID)
    DELETE FROM HI_tblInsuranceDetail WHERE MRowID = @MRowID
    INSERT INTO HI_tblInsuranceDetail (MRowID, EmpRowID, WorkDay, SalaryInsur, AllowanceInsur, iSI, SalaryCalcSI, SIAmtEmp, SIAmtCom, iHI,
        SalaryCalcHI, HIAmtEmp, HIAmtCom, iJL, SalaryCalcJL, JLAmtEmp, JLAmtCom, iUF, SalaryCalcUF, UFAmtEmp, UFAmtCom)
    SELECT @MRowID, EmpRowID, WorkDay, SalaryInsur, AllowanceInsur, iSI, SalaryCalcSI, SIAmtEmp, SIAmtCom, iHI, SalaryCalcHI, HIAmtEmp,
        HIAmtCom, iJL, SalaryCalcJL, JLAmtEmp, JLAmtCom, iUF, SalaryCalcUF, UFAmtEmp, UFAmtCom
    FROM HI_tblInsuranceDetailTmp WHERE SessionID = @SessionID
    DELETE FROM HI_tblInsuranceDetailTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE HI_spInsurance_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM HI_tblInsuranceDetail WHERE MRowID = @MRowID
    DELETE FROM HI_tblInsurance WHERE MRowID = @MRowID
END
GO
-- IZ01: the month's insurance of the employees of the selected branches and departments (saved under @SessionID), from the
-- insurance salary of each one's salary decision in force at the period's end and its SI/HI/JL/UF flags. A branch's
-- insurance of the period is made with the setup's rates when it has none; a locked one (IsSystem) stays as it is. The
-- work days are the standard days when the month is not yet timekept (@IsNew), else the days of its timesheets. The
-- amounts follow the screen's own rule (HI_frmInsuranceAdj.InsuranceCalc).
CREATE PROCEDURE HI_spInsurance_Calc @PeriodID nvarchar(7), @BranchID nvarchar(50), @UserID nvarchar(50), @IsNew bit = 0,
    @SessionID nvarchar(50)
AS
BEGIN
    DECLARE @Date1 datetime, @Date2 datetime
    SELECT @Date1 = HRDate1, @Date2 = HRDate2 FROM AP_tblPeriodList WHERE PeriodID = @PeriodID
    IF @Date2 IS NULL
    BEGIN
        RAISERROR (N'Kỳ %s chưa có trong danh sách kỳ.', 16, 1, @PeriodID)
        RETURN
    END
    INSERT INTO HI_tblInsurance (MRowID, PeriodID, BranchID, DayInsurMin, MaxSalarySI, MaxSalaryHI, MaxSalaryJL, SIRatioEmp, SIRatioCom,
        HIRatioEmp, HIRatioCom, JLRatioEmp, JLRatioCom, UFSalaryMax, UFRatioEmp, UFRatioCom, iUnion, CreatorID)
    SELECT CONVERT(nvarchar(50), NEWID()), @PeriodID, B.CodeID, S.MinInsurDay, S.MaxSalarySI, S.MaxSalaryHI, S.MaxSalaryJL, S.InsurSocialE,
        S.InsurSocialC, S.InsurHealthE, S.InsurHealthC, S.InsurJoblessE, S.InsurJoblessC, S.MaxSalaryUF, S.RatioUFE, S.RatioUFC, S.iUF, @UserID
    FROM AP_tblSessionList B CROSS JOIN (SELECT TOP 1 * FROM HR_tblSetup WHERE IsActive = 1) S
    WHERE B.SessionID = @SessionID AND B.CFID = 'BranchID'
        AND NOT EXISTS (SELECT 1 FROM HI_tblInsurance I WHERE I.PeriodID = @PeriodID AND I.BranchID = B.CodeID)
    SELECT J.EmpRowID, I.MRowID INTO #emp
    FROM HR_ftSessionJob(@SessionID, @PeriodID) J INNER JOIN HI_tblInsurance I ON I.PeriodID = @PeriodID AND I.BranchID = J.BranchID AND I.IsSystem = 0
    WHERE J.QuitID <= 'Q02' OR J.QuitDate >= @Date1
    DELETE FROM HI_tblInsuranceDetail WHERE EXISTS (SELECT 1 FROM #emp X WHERE X.MRowID = HI_tblInsuranceDetail.MRowID AND X.EmpRowID = HI_tblInsuranceDetail.EmpRowID)
    INSERT INTO HI_tblInsuranceDetail (MRowID, EmpRowID, WorkDay, SalaryInsur, AllowanceInsur, iSI, iHI, iJL, iUF)
    SELECT X.MRowID, X.EmpRowID,
        CASE WHEN @IsNew = 1 THEN CASE WHEN S.DayStd > 0 THEN S.DayStd ELSE ISNULL((SELECT TOP 1 DayStd FROM HR_tblSetup WHERE IsActive = 1), 26) END
            ELSE ISNULL((SELECT SUM(D.WorkDay) FROM HT_tblTimeSheetDetail D INNER JOIN HT_tblTimeSheet T ON T.MRowID = D.MRowID
                WHERE T.PeriodID = @PeriodID AND D.EmpRowID = X.EmpRowID), 0) END,
        S.InsurSalary, 0, CONVERT(tinyint, S.iInsurSocial), CONVERT(tinyint, S.iInsurHealth), CONVERT(tinyint, S.iInsurJobless),
        CONVERT(tinyint, S.iUnionFee)
    FROM #emp X INNER JOIN HR_ftEmployeeSalary(@Date2) S ON S.EmpRowID = X.EmpRowID
    UPDATE D SET
        SalaryCalcSI = CASE WHEN D.SalaryInsur + D.AllowanceInsur >= I.MaxSalarySI THEN I.MaxSalarySI ELSE D.SalaryInsur + D.AllowanceInsur END,
        SalaryCalcHI = CASE WHEN D.SalaryInsur + D.AllowanceInsur >= I.MaxSalaryHI THEN I.MaxSalaryHI ELSE D.SalaryInsur + D.AllowanceInsur END,
        SalaryCalcJL = CASE WHEN D.SalaryInsur + D.AllowanceInsur >= I.MaxSalaryJL THEN I.MaxSalaryJL ELSE D.SalaryInsur + D.AllowanceInsur END
    FROM HI_tblInsuranceDetail D INNER JOIN #emp X ON X.MRowID = D.MRowID AND X.EmpRowID = D.EmpRowID INNER JOIN HI_tblInsurance I ON I.MRowID = D.MRowID
    UPDATE D SET SalaryCalcUF = D.SalaryCalcSI,
        SIAmtEmp = CASE WHEN D.iSI = 1 THEN ROUND(D.SalaryCalcSI * I.SIRatioEmp / 100, 0) ELSE 0 END,
        SIAmtCom = CASE D.iSI WHEN 1 THEN ROUND(D.SalaryCalcSI * I.SIRatioCom / 100, 0) WHEN 2 THEN ROUND(D.SalaryCalcSI * (I.SIRatioEmp + I.SIRatioCom) / 100, 0) ELSE 0 END,
        HIAmtEmp = CASE WHEN D.iHI = 1 THEN ROUND(D.SalaryCalcHI * I.HIRatioEmp / 100, 0) ELSE 0 END,
        HIAmtCom = CASE D.iHI WHEN 1 THEN ROUND(D.SalaryCalcHI * I.HIRatioCom / 100, 0) WHEN 2 THEN ROUND(D.SalaryCalcHI * (I.HIRatioEmp + I.HIRatioCom) / 100, 0) ELSE 0 END,
        JLAmtEmp = CASE WHEN D.iJL = 1 THEN ROUND(D.SalaryCalcJL * I.JLRatioEmp / 100, 0) ELSE 0 END,
        JLAmtCom = CASE D.iJL WHEN 1 THEN ROUND(D.SalaryCalcJL * I.JLRatioCom / 100, 0) WHEN 2 THEN ROUND(D.SalaryCalcJL * (I.JLRatioEmp + I.JLRatioCom) / 100, 0) ELSE 0 END,
        UFAmtEmp = CASE WHEN D.iUF = 1 THEN CASE I.iUnion WHEN 1 THEN S.AmtUFE WHEN 2 THEN ROUND(D.SalaryCalcSI * I.UFRatioEmp / 100, 0) ELSE 0 END ELSE 0 END,
        UFAmtCom = CASE D.iUF WHEN 1 THEN CASE I.iUnion WHEN 1 THEN S.AmtUFC WHEN 2 THEN ROUND(D.SalaryCalcSI * I.UFRatioCom / 100, 0) ELSE 0 END
            WHEN 2 THEN CASE I.iUnion WHEN 1 THEN S.AmtUFE + S.AmtUFC WHEN 2 THEN ROUND(D.SalaryCalcSI * (I.UFRatioEmp + I.UFRatioCom) / 100, 0) ELSE 0 END
            ELSE 0 END
    FROM HI_tblInsuranceDetail D INNER JOIN #emp X ON X.MRowID = D.MRowID AND X.EmpRowID = D.EmpRowID INNER JOIN HI_tblInsurance I ON I.MRowID = D.MRowID
        CROSS JOIN (SELECT TOP 1 AmtUFE, AmtUFC FROM HR_tblSetup WHERE IsActive = 1) S
    UPDATE D SET SIAmtEmp = 0, SIAmtCom = 0, HIAmtEmp = 0, HIAmtCom = 0, JLAmtEmp = 0, JLAmtCom = 0, UFAmtEmp = 0, UFAmtCom = 0
    FROM HI_tblInsuranceDetail D INNER JOIN #emp X ON X.MRowID = D.MRowID AND X.EmpRowID = D.EmpRowID INNER JOIN HI_tblInsurance I ON I.MRowID = D.MRowID
    WHERE D.WorkDay < I.DayInsurMin
END
GO
-- Monthly PIT (IAT): lines staged in z<OutputName>_HI_tmpPITDetail, the save (the net income as the screen's PITNet
-- makes it), the delete.
CREATE PROCEDURE HI_spPITDetail_tmpSave @MRowID nvarchar(50), @EmpRowID nvarchar(50), @iPIT tinyint, @IncomeGross decimal(28, 4),
    @PITAmtDed1 decimal(28, 4), @PITAmtDed2 decimal(28, 4), @PITAmt decimal(28, 4), @PITFree decimal(28, 4), @OutputName nvarchar(100)
AS
    DECLARE @SQL nvarchar(max)
    SET @SQL = N'INSERT INTO [z' + @OutputName + N'_HI_tmpPITDetail] (MRowID, EmpRowID, iPIT, IncomeGross, IncomeNET, PITAmtDed1,
        PITAmtDed2, PITAmt, PITFree) VALUES (@MRowID, @EmpRowID, ISNULL(@iPIT, 0), ISNULL(@IncomeGross, 0),
        ISNULL(@IncomeGross, 0) - ISNULL(@PITAmt, 0) + ISNULL(@PITFree, 0), ISNULL(@PITAmtDed1, 0), ISNULL(@PITAmtDed2, 0), ISNULL(@PITAmt, 0),
        ISNULL(@PITFree, 0))'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50), @EmpRowID nvarchar(50), @iPIT tinyint, @IncomeGross decimal(28, 4), @PITAmtDed1 decimal(28, 4),
        @PITAmtDed2 decimal(28, 4), @PITAmt decimal(28, 4), @PITFree decimal(28, 4)',
        @MRowID = @MRowID, @EmpRowID = @EmpRowID, @iPIT = @iPIT, @IncomeGross = @IncomeGross, @PITAmtDed1 = @PITAmtDed1,
        @PITAmtDed2 = @PITAmtDed2, @PITAmt = @PITAmt, @PITFree = @PITFree
GO
CREATE PROCEDURE HI_spPIT_Save @RowID nvarchar(50), @PeriodID nvarchar(7), @BranchID nvarchar(50), @PITID nvarchar(50), @Memo nvarchar(500),
    @CreatorID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    IF EXISTS (SELECT 1 FROM HI_tblPIT WHERE RowID = @RowID)
        UPDATE HI_tblPIT SET PeriodID = @PeriodID, BranchID = @BranchID, PITID = @PITID, Memo = @Memo WHERE RowID = @RowID
    ELSE
        INSERT INTO HI_tblPIT (RowID, PeriodID, BranchID, PITID, Memo, CreatorID) VALUES (@RowID, @PeriodID, @BranchID, @PITID, @Memo, @CreatorID)
    DELETE FROM HI_tblPITDetail WHERE MRowID = @RowID
    DECLARE @SQL nvarchar(max)
    SET @SQL = N'INSERT INTO HI_tblPITDetail (MRowID, EmpRowID, iPIT, IncomeGross, IncomeNET, PITAmtDed1, PITAmtDed2, PITAmt, PITFree)
        SELECT @RowID, EmpRowID, iPIT, IncomeGross, IncomeNET, PITAmtDed1, PITAmtDed2, PITAmt, PITFree FROM [z' + @OutputName + N'_HI_tmpPITDetail]
        WHERE MRowID = @RowID'
    EXEC sp_executesql @SQL, N'@RowID nvarchar(50)', @RowID = @RowID
END
GO
CREATE PROCEDURE HI_spPIT_Del @RowID nvarchar(50)
AS
BEGIN
    DELETE FROM HI_tblPITDetail WHERE MRowID = @RowID
    DELETE FROM HI_tblPIT WHERE RowID = @RowID
END
GO
-- IZ02: the month's PIT of the selected branches' and departments' employees from the payroll of the period
-- (HP_tblSalaryMaster.IncomeGross). Deduction 1 is the personal deduction with the employee's own insurance of the month,
-- deduction 2 the dependents' (HR_tblEmployeeFamily.IsDependent within their periods); the tax is the branch PIT's table
-- on what is left, for employees whose salary says they pay it (iPIT). A locked PIT (IsSystem) stays as it is.
CREATE PROCEDURE HI_spPIT_Calc @SessionID nvarchar(50), @PeriodID nvarchar(7), @BranchID nvarchar(50), @UserID nvarchar(50)
AS
BEGIN
    DECLARE @DedSelf decimal(28, 4), @DedDepend decimal(28, 4)
    SELECT @DedSelf = 9000000, @DedDepend = 3600000
    INSERT INTO HI_tblPIT (RowID, PeriodID, BranchID, PITID, CreatorID)
    SELECT CONVERT(nvarchar(50), NEWID()), @PeriodID, B.CodeID, (SELECT TOP 1 PITID FROM HI_tblPITTable WHERE IsLocked = 0 ORDER BY PITID), @UserID
    FROM AP_tblSessionList B
    WHERE B.SessionID = @SessionID AND B.CFID = 'BranchID' AND NOT EXISTS (SELECT 1 FROM HI_tblPIT P WHERE P.PeriodID = @PeriodID AND P.BranchID = B.CodeID)
    SELECT M.EmpRowID, P.RowID AS MRowID, P.PITID, M.IncomeGross, CONVERT(tinyint, ISNULL(S.iPIT, 0)) AS iPIT INTO #emp
    FROM HP_tblSalaryMaster M INNER JOIN HR_ftSessionJob(@SessionID, @PeriodID) J ON J.EmpRowID = M.EmpRowID
        INNER JOIN HI_tblPIT P ON P.PeriodID = @PeriodID AND P.BranchID = J.BranchID AND P.IsSystem = 0
        LEFT JOIN HR_tblEmployeeSalary S ON S.RowID = M.SalaryRowID
    WHERE M.PeriodID = @PeriodID
    DELETE FROM HI_tblPITDetail WHERE EXISTS (SELECT 1 FROM #emp X WHERE X.MRowID = HI_tblPITDetail.MRowID AND X.EmpRowID = HI_tblPITDetail.EmpRowID)
    INSERT INTO HI_tblPITDetail (MRowID, EmpRowID, iPIT, IncomeGross, PITAmtDed1, PITAmtDed2)
    SELECT X.MRowID, X.EmpRowID, X.iPIT, X.IncomeGross,
        @DedSelf + ISNULL((SELECT SUM(D.SIAmtEmp + D.HIAmtEmp + D.JLAmtEmp) FROM HI_tblInsuranceDetail D INNER JOIN HI_tblInsurance I ON I.MRowID = D.MRowID
            WHERE I.PeriodID = @PeriodID AND D.EmpRowID = X.EmpRowID), 0),
        @DedDepend * (SELECT COUNT(*) FROM HR_tblEmployeeFamily F WHERE F.EmpRowID = X.EmpRowID AND F.IsDependent = 1
            AND ISNULL(F.PeriodID1, '') <= @PeriodID AND (ISNULL(F.PeriodID2, '') = '' OR F.PeriodID2 >= @PeriodID))
    FROM #emp X
    UPDATE D SET PITAmt = CASE WHEN D.iPIT > 0 AND D.IncomeGross - D.PITAmtDed1 - D.PITAmtDed2 > 0
        THEN dbo.PITGross(X.PITID, D.IncomeGross - D.PITAmtDed1 - D.PITAmtDed2) ELSE 0 END
    FROM HI_tblPITDetail D INNER JOIN #emp X ON X.MRowID = D.MRowID AND X.EmpRowID = D.EmpRowID
    UPDATE D SET PITFree = dbo.PITFree(X.PITID, D.PITAmt)
    FROM HI_tblPITDetail D INNER JOIN #emp X ON X.MRowID = D.MRowID AND X.EmpRowID = D.EmpRowID
    UPDATE D SET IncomeNET = D.IncomeGross - D.PITAmt + D.PITFree
    FROM HI_tblPITDetail D INNER JOIN #emp X ON X.MRowID = D.MRowID AND X.EmpRowID = D.EmpRowID
END
GO
-- Insurance payments (IIP): the lines a payment proposes (each employee's SI, HI and JL of the salary period, the
-- employee's and the company's shares together), lines staged under @SessionID, the save, the delete.
CREATE PROCEDURE HI_spInsurancePayment_Calc @BranchID nvarchar(50), @PeriodID nvarchar(7)
AS
    SELECT CONVERT(nvarchar(50), NULL) AS MRowID, D.EmpRowID, D.SalaryCalcSI, D.SalaryCalcHI, D.SalaryCalcJL, D.SIAmtEmp + D.SIAmtCom AS SIAmt,
        D.HIAmtEmp + D.HIAmtCom AS HIAmt, D.JLAmtEmp + D.JLAmtCom AS JLAmt,
        D.SIAmtEmp + D.SIAmtCom + D.HIAmtEmp + D.HIAmtCom + D.JLAmtEmp + D.JLAmtCom AS PaymentAmt, CONVERT(nvarchar(500), NULL) AS Remarks,
        E.EmployeeID, E.EmployeeName
    FROM HI_tblInsuranceDetail D INNER JOIN HI_tblInsurance I ON I.MRowID = D.MRowID INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID
    WHERE I.PeriodID = @PeriodID AND I.BranchID = @BranchID
    ORDER BY E.EmployeeID
GO
CREATE TABLE HI_tblInsurancePaymentTmp (
    SessionID nvarchar(50) NOT NULL,
    EmpRowID nvarchar(50) NOT NULL,
    SalaryCalcSI decimal(28, 4) NOT NULL DEFAULT 0,
    SalaryCalcHI decimal(28, 4) NOT NULL DEFAULT 0,
    SalaryCalcJL decimal(28, 4) NOT NULL DEFAULT 0,
    SIAmt decimal(28, 4) NOT NULL DEFAULT 0,
    HIAmt decimal(28, 4) NOT NULL DEFAULT 0,
    JLAmt decimal(28, 4) NOT NULL DEFAULT 0,
    PaymentAmt decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL
)
GO
CREATE PROCEDURE HI_spInsurancePaymentTmp_Save @EmpRowID nvarchar(50), @SalaryCalcSI decimal(28, 4), @SalaryCalcHI decimal(28, 4),
    @SalaryCalcJL decimal(28, 4), @SIAmt decimal(28, 4), @HIAmt decimal(28, 4), @JLAmt decimal(28, 4), @PaymentAmt decimal(28, 4),
    @Remarks nvarchar(500), @SessionID nvarchar(50)
AS
    INSERT INTO HI_tblInsurancePaymentTmp (SessionID, EmpRowID, SalaryCalcSI, SalaryCalcHI, SalaryCalcJL, SIAmt, HIAmt, JLAmt, PaymentAmt, Remarks)
    VALUES (@SessionID, @EmpRowID, ISNULL(@SalaryCalcSI, 0), ISNULL(@SalaryCalcHI, 0), ISNULL(@SalaryCalcJL, 0), ISNULL(@SIAmt, 0),
        ISNULL(@HIAmt, 0), ISNULL(@JLAmt, 0), ISNULL(@PaymentAmt, 0), @Remarks)
GO
CREATE PROCEDURE HI_spInsurancePayment_Save @MRowID nvarchar(50), @SalaryPeriodID nvarchar(7), @PaymentPeriodID nvarchar(7),
    @BranchID nvarchar(50), @PaymentID nvarchar(50), @PaymentDate datetime, @Payer nvarchar(250), @Memo nvarchar(500),
    @BeginBalAmt decimal(28, 4), @RetainedAmt decimal(28, 4), @PayableAmt decimal(28, 4), @PaymentAmt decimal(28, 4), @CreatorID nvarchar(50),
    @SessionID nvarchar(50)
AS
BEGIN
    IF EXISTS (SELECT 1 FROM HI_tblInsurancePayment WHERE MRowID = @MRowID)
        UPDATE HI_tblInsurancePayment SET SalaryPeriodID = @SalaryPeriodID, PaymentPeriodID = @PaymentPeriodID, BranchID = @BranchID,
            PaymentID = @PaymentID, PaymentDate = @PaymentDate, Payer = @Payer, Memo = @Memo, BeginBalAmt = @BeginBalAmt,
            RetainedAmt = @RetainedAmt, PayableAmt = @PayableAmt, PaymentAmt = @PaymentAmt
        WHERE MRowID = @MRowID
    ELSE
        INSERT INTO HI_tblInsurancePayment (MRowID, SalaryPeriodID, PaymentPeriodID, BranchID, PaymentID, PaymentDate, Payer, Memo, BeginBalAmt,
            RetainedAmt, PayableAmt, PaymentAmt, CreatorID)
        VALUES (@MRowID, @SalaryPeriodID, @PaymentPeriodID, @BranchID, @PaymentID, @PaymentDate, @Payer, @Memo, @BeginBalAmt, @RetainedAmt,
            @PayableAmt, @PaymentAmt, @CreatorID)
    DELETE FROM HI_tblInsurancePaymentDetail WHERE MRowID = @MRowID
    INSERT INTO HI_tblInsurancePaymentDetail (MRowID, EmpRowID, SalaryCalcSI, SalaryCalcHI, SalaryCalcJL, SIAmt, HIAmt, JLAmt, PaymentAmt, Remarks)
    SELECT @MRowID, EmpRowID, SalaryCalcSI, SalaryCalcHI, SalaryCalcJL, SIAmt, HIAmt, JLAmt, PaymentAmt, Remarks
    FROM HI_tblInsurancePaymentTmp WHERE SessionID = @SessionID
    DELETE FROM HI_tblInsurancePaymentTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE HI_spInsurancePayment_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM HI_tblInsurancePaymentDetail WHERE MRowID = @MRowID
    DELETE FROM HI_tblInsurancePayment WHERE MRowID = @MRowID
END
GO
-- PIT payments (IPP): the staged lines, the tax each staged employee owes for @PeriodID (PIT less its freed part), the
-- save, the delete.
CREATE PROCEDURE HI_spPITPaymentDetail_tmpSave @MRowID nvarchar(50), @EmpRowID nvarchar(50), @PaymentAmt decimal(28, 4),
    @Remarks nvarchar(500), @OutputName nvarchar(100)
AS
    DECLARE @SQL nvarchar(max)
    SET @SQL = N'INSERT INTO [z' + @OutputName + N'_HI_tmpPITPaymentDetail] (MRowID, EmpRowID, PaymentAmt, Remarks)
        VALUES (@MRowID, @EmpRowID, ISNULL(@PaymentAmt, 0), @Remarks)'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50), @EmpRowID nvarchar(50), @PaymentAmt decimal(28, 4), @Remarks nvarchar(500)',
        @MRowID = @MRowID, @EmpRowID = @EmpRowID, @PaymentAmt = @PaymentAmt, @Remarks = @Remarks
GO
CREATE PROCEDURE HI_spPITPayment_Calc @PeriodID nvarchar(7), @OutputName nvarchar(100)
AS
    DECLARE @SQL nvarchar(max)
    SET @SQL = N'SELECT R.MRowID, R.EmpRowID, ISNULL((SELECT SUM(D.PITAmt - D.PITFree) FROM HI_tblPITDetail D
            INNER JOIN HI_tblPIT P ON P.RowID = D.MRowID WHERE P.PeriodID = @PeriodID AND D.EmpRowID = R.EmpRowID), 0) AS PaymentAmt, R.Remarks,
        E.EmployeeID, E.EmployeeName
        FROM [z' + @OutputName + N'_HI_tmpPITPaymentDetail] R INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = R.EmpRowID ORDER BY E.EmployeeID'
    EXEC sp_executesql @SQL, N'@PeriodID nvarchar(7)', @PeriodID = @PeriodID
GO
CREATE PROCEDURE HI_spPITPayment_Save @RowID nvarchar(50), @PeriodID nvarchar(7), @BranchID nvarchar(50), @PaymentID nvarchar(50),
    @Payer nvarchar(250), @PaymentDate datetime, @Memo nvarchar(500), @CreatorID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    IF EXISTS (SELECT 1 FROM HI_tblPITPayment WHERE RowID = @RowID)
        UPDATE HI_tblPITPayment SET PeriodID = @PeriodID, BranchID = @BranchID, PaymentID = @PaymentID, Payer = @Payer, PaymentDate = @PaymentDate,
            Memo = @Memo
        WHERE RowID = @RowID
    ELSE
        INSERT INTO HI_tblPITPayment (RowID, PeriodID, BranchID, PaymentID, Payer, PaymentDate, Memo, CreatorID)
        VALUES (@RowID, @PeriodID, @BranchID, @PaymentID, @Payer, @PaymentDate, @Memo, @CreatorID)
    DELETE FROM HI_tblPITPaymentDetail WHERE MRowID = @RowID
    DECLARE @SQL nvarchar(max)
    SET @SQL = N'INSERT INTO HI_tblPITPaymentDetail (MRowID, EmpRowID, PaymentAmt, Remarks)
        SELECT @RowID, EmpRowID, PaymentAmt, Remarks FROM [z' + @OutputName + N'_HI_tmpPITPaymentDetail] WHERE MRowID = @RowID'
    EXEC sp_executesql @SQL, N'@RowID nvarchar(50)', @RowID = @RowID
END
GO
CREATE PROCEDURE HI_spPITPayment_Del @RowID nvarchar(50)
AS
BEGIN
    DELETE FROM HI_tblPITPaymentDetail WHERE MRowID = @RowID
    DELETE FROM HI_tblPITPayment WHERE RowID = @RowID
END
GO
-- Insurance changes (IX05): the staged lines, the salaries and job titles before and after the employee's last change,
-- the save (the period is the one of the document's date), the delete, the print.
CREATE PROCEDURE HI_spInsurChangedDetail_tmpSave @MRowID nvarchar(50), @RowID nvarchar(50), @EmpRowID nvarchar(50), @GroupID nvarchar(50),
    @JobTitleID1 nvarchar(50), @JobTitleID2 nvarchar(50), @SalaryCalcInsurO decimal(28, 4), @AllowanceInsurO1 decimal(28, 4),
    @AllowanceInsurO2 decimal(28, 4), @AllowanceInsurO3 decimal(28, 4), @AllowanceInsurO9 decimal(28, 4), @SalaryCalcInsurN decimal(28, 4),
    @AllowanceInsurN1 decimal(28, 4), @AllowanceInsurN2 decimal(28, 4), @AllowanceInsurN3 decimal(28, 4), @AllowanceInsurN9 decimal(28, 4),
    @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @Ratio decimal(28, 4), @IsNoReturnHICard bit, @Remarks nvarchar(500), @OutputName nvarchar(100)
AS
    DECLARE @SQL nvarchar(max)
    SET @SQL = N'INSERT INTO [z' + @OutputName + N'_HI_tmpInsurChangedDetail] (RowID, MRowID, EmpRowID, GroupID, JobTitleID1, JobTitleID2,
        SalaryCalcInsurO, AllowanceInsurO1, AllowanceInsurO2, AllowanceInsurO3, AllowanceInsurO9, SalaryCalcInsurN, AllowanceInsurN1,
        AllowanceInsurN2, AllowanceInsurN3, AllowanceInsurN9, PeriodID1, PeriodID2, Ratio, IsNoReturnHICard, Remarks)
        VALUES (ISNULL(@RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, @EmpRowID, @GroupID, @JobTitleID1, @JobTitleID2, ISNULL(@SalaryCalcInsurO, 0),
        ISNULL(@AllowanceInsurO1, 0), ISNULL(@AllowanceInsurO2, 0), ISNULL(@AllowanceInsurO3, 0), ISNULL(@AllowanceInsurO9, 0),
        ISNULL(@SalaryCalcInsurN, 0), ISNULL(@AllowanceInsurN1, 0), ISNULL(@AllowanceInsurN2, 0), ISNULL(@AllowanceInsurN3, 0),
        ISNULL(@AllowanceInsurN9, 0), @PeriodID1, @PeriodID2, ISNULL(@Ratio, 0), ISNULL(@IsNoReturnHICard, 0), @Remarks)'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50), @RowID nvarchar(50), @EmpRowID nvarchar(50), @GroupID nvarchar(50), @JobTitleID1 nvarchar(50), @JobTitleID2 nvarchar(50),
        @SalaryCalcInsurO decimal(28, 4), @AllowanceInsurO1 decimal(28, 4), @AllowanceInsurO2 decimal(28, 4), @AllowanceInsurO3 decimal(28, 4),
        @AllowanceInsurO9 decimal(28, 4), @SalaryCalcInsurN decimal(28, 4), @AllowanceInsurN1 decimal(28, 4), @AllowanceInsurN2 decimal(28, 4),
        @AllowanceInsurN3 decimal(28, 4), @AllowanceInsurN9 decimal(28, 4), @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @Ratio decimal(28, 4),
        @IsNoReturnHICard bit, @Remarks nvarchar(500)',
        @MRowID = @MRowID, @RowID = @RowID, @EmpRowID = @EmpRowID, @GroupID = @GroupID, @JobTitleID1 = @JobTitleID1, @JobTitleID2 = @JobTitleID2,
        @SalaryCalcInsurO = @SalaryCalcInsurO, @AllowanceInsurO1 = @AllowanceInsurO1, @AllowanceInsurO2 = @AllowanceInsurO2,
        @AllowanceInsurO3 = @AllowanceInsurO3, @AllowanceInsurO9 = @AllowanceInsurO9, @SalaryCalcInsurN = @SalaryCalcInsurN,
        @AllowanceInsurN1 = @AllowanceInsurN1, @AllowanceInsurN2 = @AllowanceInsurN2, @AllowanceInsurN3 = @AllowanceInsurN3,
        @AllowanceInsurN9 = @AllowanceInsurN9, @PeriodID1 = @PeriodID1, @PeriodID2 = @PeriodID2, @Ratio = @Ratio,
        @IsNoReturnHICard = @IsNoReturnHICard, @Remarks = @Remarks
GO
CREATE PROCEDURE HI_spInsurChangedDetail_Calc @OutputName nvarchar(100)
AS
    EXEC ('SELECT R.RowID, R.MRowID, R.EmpRowID, R.GroupID, ISNULL(NULLIF(R.JobTitleID1, ''''), (SELECT TOP 1 J.JobTitleID FROM HR_tblEmployeeJob J
            WHERE J.EmpRowID = R.EmpRowID AND J.RowID <> ISNULL(E.JobRowID, '''') ORDER BY J.BeginDate DESC)) AS JobTitleID1,
        ISNULL(NULLIF(R.JobTitleID2, ''''), (SELECT J.JobTitleID FROM HR_tblEmployeeJob J WHERE J.RowID = E.JobRowID)) AS JobTitleID2,
        ISNULL((SELECT TOP 1 S.InsurSalary FROM HR_tblEmployeeSalary S WHERE S.EmpRowID = R.EmpRowID AND S.iApp >= 2 AND S.EffectDate <
            (SELECT MAX(X.EffectDate) FROM HR_tblEmployeeSalary X WHERE X.EmpRowID = R.EmpRowID AND X.iApp >= 2) ORDER BY S.EffectDate DESC), 0)
            AS SalaryCalcInsurO, R.AllowanceInsurO1, R.AllowanceInsurO2, R.AllowanceInsurO3, R.AllowanceInsurO9,
        ISNULL((SELECT TOP 1 S.InsurSalary FROM HR_tblEmployeeSalary S WHERE S.EmpRowID = R.EmpRowID AND S.iApp >= 2 ORDER BY S.EffectDate DESC), 0)
            AS SalaryCalcInsurN, R.AllowanceInsurN1, R.AllowanceInsurN2, R.AllowanceInsurN3, R.AllowanceInsurN9, R.PeriodID1, R.PeriodID2, R.Ratio,
        R.IsNoReturnHICard, R.Remarks, E.EmployeeID, E.EmployeeName
        FROM [z' + @OutputName + '_HI_tmpInsurChangedDetail] R INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = R.EmpRowID ORDER BY E.EmployeeID')
GO
CREATE PROCEDURE HI_spInsurChanged_Save @RowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @BranchID nvarchar(50),
    @Memo nvarchar(500), @CreatorID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @PeriodID nvarchar(7)
    SELECT TOP 1 @PeriodID = PeriodID FROM AP_tblPeriodList WHERE HRDate1 <= @DocumentDate AND DATEADD(day, 1, HRDate2) > @DocumentDate
    IF EXISTS (SELECT 1 FROM HI_tblInsurChanged WHERE RowID = @RowID)
        UPDATE HI_tblInsurChanged SET PeriodID = @PeriodID, BranchID = @BranchID, DocumentID = @DocumentID, DocumentDate = @DocumentDate,
            Memo = @Memo
        WHERE RowID = @RowID
    ELSE
        INSERT INTO HI_tblInsurChanged (RowID, PeriodID, BranchID, DocumentID, DocumentDate, Memo, CreatorID)
        VALUES (@RowID, @PeriodID, @BranchID, @DocumentID, @DocumentDate, @Memo, @CreatorID)
    DELETE FROM HI_tblInsurChangedDetail WHERE MRowID = @RowID
    DECLARE @SQL nvarchar(max)
    SET @SQL = N'INSERT INTO HI_tblInsurChangedDetail (RowID, MRowID, EmpRowID, GroupID, JobTitleID1, JobTitleID2, SalaryCalcInsurO,
        AllowanceInsurO1, AllowanceInsurO2, AllowanceInsurO3, AllowanceInsurO9, SalaryCalcInsurN, AllowanceInsurN1, AllowanceInsurN2,
        AllowanceInsurN3, AllowanceInsurN9, PeriodID1, PeriodID2, Ratio, IsNoReturnHICard, Remarks)
        SELECT RowID, @RowID, EmpRowID, GroupID, JobTitleID1, JobTitleID2, SalaryCalcInsurO, AllowanceInsurO1, AllowanceInsurO2, AllowanceInsurO3,
        AllowanceInsurO9, SalaryCalcInsurN, AllowanceInsurN1, AllowanceInsurN2, AllowanceInsurN3, AllowanceInsurN9, PeriodID1, PeriodID2, Ratio,
        IsNoReturnHICard, Remarks FROM [z' + @OutputName + N'_HI_tmpInsurChangedDetail] WHERE MRowID = @RowID'
    EXEC sp_executesql @SQL, N'@RowID nvarchar(50)', @RowID = @RowID
END
GO
CREATE PROCEDURE HI_spInsurChanged_Del @RowID nvarchar(50)
AS
BEGIN
    DELETE FROM HI_tblInsurChangedDetail WHERE MRowID = @RowID
    DELETE FROM HI_tblInsurChanged WHERE RowID = @RowID
END
GO
-- The print: 1 the document, 2 its lines by group with the insurance salary before and after each change.
CREATE PROCEDURE HI_rptInsurChanged @MRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT P.RowID, P.DocumentID, P.DocumentDate, P.PeriodID, P.BranchID, B.BranchName, P.Memo,
        (SELECT COUNT(*) FROM HI_tblInsurChangedDetail D WHERE D.MRowID = P.RowID) AS EmpCount
    INTO #rpt FROM HI_tblInsurChanged P LEFT JOIN AP_tblBranchList B ON B.BranchID = P.BranchID WHERE P.RowID = @MRowID
    EXEC HR_spReportOut @OutputName, '_HI_tmpInsurChanged1'
    SELECT D.GroupID, G.GroupName, E.EmployeeID, E.EmployeeName, E.InsurSocialNo, D.JobTitleID1, D.JobTitleID2,
        D.SalaryCalcInsurO + D.AllowanceInsurO1 + D.AllowanceInsurO2 + D.AllowanceInsurO3 + D.AllowanceInsurO9 AS SalaryInsurO,
        D.SalaryCalcInsurN + D.AllowanceInsurN1 + D.AllowanceInsurN2 + D.AllowanceInsurN3 + D.AllowanceInsurN9 AS SalaryInsurN,
        D.PeriodID1, D.PeriodID2, D.Ratio, D.IsNoReturnHICard, D.Remarks
    INTO #rpt2 FROM HI_tblInsurChangedDetail D INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID
        LEFT JOIN HI_tblInsurChangedGroup G ON G.GroupID = D.GroupID
    WHERE D.MRowID = @MRowID ORDER BY D.GroupID, E.EmployeeID
    EXEC HR_spReportOut @OutputName, '_HI_tmpInsurChanged2', '#rpt2'
END
GO
-- Sickness and maternity allowances (IX06).
CREATE PROCEDURE HI_spSicknessMaternityDetail_tmpSave @MRowID nvarchar(50), @EmpRowID nvarchar(50), @DayOff decimal(28, 4), @InsurAmt decimal(28, 4),
    @Condition nvarchar(250), @Remarks nvarchar(500), @OutputName nvarchar(100)
AS
    DECLARE @SQL nvarchar(max)
    SET @SQL = N'INSERT INTO [z' + @OutputName + N'_HI_tmpSicknessMaternityDetail] (MRowID, EmpRowID, DayOff, InsurAmt, Condition, Remarks)
        VALUES (@MRowID, @EmpRowID, ISNULL(@DayOff, 0), ISNULL(@InsurAmt, 0), @Condition, @Remarks)'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50), @EmpRowID nvarchar(50), @DayOff decimal(28, 4), @InsurAmt decimal(28, 4), @Condition nvarchar(250), @Remarks nvarchar(500)',
        @MRowID = @MRowID, @EmpRowID = @EmpRowID, @DayOff = @DayOff, @InsurAmt = @InsurAmt, @Condition = @Condition, @Remarks = @Remarks
GO
CREATE PROCEDURE HI_spSicknessMaternity_Save @RowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @BranchID nvarchar(50),
    @PeriodID nvarchar(7), @Memo nvarchar(500), @CreatorID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    IF EXISTS (SELECT 1 FROM HI_tblSicknessMaternity WHERE RowID = @RowID)
        UPDATE HI_tblSicknessMaternity SET PeriodID = @PeriodID, BranchID = @BranchID, DocumentID = @DocumentID, DocumentDate = @DocumentDate,
            Memo = @Memo
        WHERE RowID = @RowID
    ELSE
        INSERT INTO HI_tblSicknessMaternity (RowID, PeriodID, BranchID, DocumentID, DocumentDate, Memo, CreatorID)
        VALUES (@RowID, @PeriodID, @BranchID, @DocumentID, @DocumentDate, @Memo, @CreatorID)
    DELETE FROM HI_tblSicknessMaternityDetail WHERE MRowID = @RowID
    DECLARE @SQL nvarchar(max)
    SET @SQL = N'INSERT INTO HI_tblSicknessMaternityDetail (MRowID, EmpRowID, DayOff, InsurAmt, Condition, Remarks)
        SELECT @RowID, EmpRowID, DayOff, InsurAmt, Condition, Remarks FROM [z' + @OutputName + N'_HI_tmpSicknessMaternityDetail] WHERE MRowID = @RowID'
    EXEC sp_executesql @SQL, N'@RowID nvarchar(50)', @RowID = @RowID
END
GO
CREATE PROCEDURE HI_spSicknessMaternity_Del @RowID nvarchar(50)
AS
BEGIN
    DELETE FROM HI_tblSicknessMaternityDetail WHERE MRowID = @RowID
    DELETE FROM HI_tblSicknessMaternity WHERE RowID = @RowID
END
GO
CREATE PROCEDURE HI_rptSicknessMaternity @MRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT P.DocumentID, P.DocumentDate, P.PeriodID, P.BranchID, B.BranchName, P.Memo, E.EmployeeID, E.EmployeeName, E.InsurSocialNo, D.DayOff,
        D.InsurAmt, D.Condition, D.Remarks
    INTO #rpt FROM HI_tblSicknessMaternity P INNER JOIN HI_tblSicknessMaternityDetail D ON D.MRowID = P.RowID
        INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID LEFT JOIN AP_tblBranchList B ON B.BranchID = P.BranchID
    WHERE P.RowID = @MRowID ORDER BY E.EmployeeID
    EXEC HR_spReportOut @OutputName, '_HI_tmpSicknessMaternity'
END
GO
-- Convalescence after maternity (IX07).
CREATE PROCEDURE HI_spConvalescenceDetail_tmpSave @MRowID nvarchar(50), @EmpRowID nvarchar(50), @MinSalaryInsur decimal(28, 4),
    @DayOff1 decimal(28, 4), @DayOff2 decimal(28, 4), @DayOff3 decimal(28, 4), @InsurAmt decimal(28, 4), @Condition nvarchar(250),
    @Remarks nvarchar(500), @OutputName nvarchar(100)
AS
    DECLARE @SQL nvarchar(max)
    SET @SQL = N'INSERT INTO [z' + @OutputName + N'_HI_tmpConvalescenceDetail] (MRowID, EmpRowID, MinSalaryInsur, DayOff1, DayOff2, DayOff3,
        InsurAmt, Condition, Remarks) VALUES (@MRowID, @EmpRowID, ISNULL(@MinSalaryInsur, 0), ISNULL(@DayOff1, 0), ISNULL(@DayOff2, 0),
        ISNULL(@DayOff3, 0), ISNULL(@InsurAmt, 0), @Condition, @Remarks)'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50), @EmpRowID nvarchar(50), @MinSalaryInsur decimal(28, 4), @DayOff1 decimal(28, 4), @DayOff2 decimal(28, 4),
        @DayOff3 decimal(28, 4), @InsurAmt decimal(28, 4), @Condition nvarchar(250), @Remarks nvarchar(500)',
        @MRowID = @MRowID, @EmpRowID = @EmpRowID, @MinSalaryInsur = @MinSalaryInsur, @DayOff1 = @DayOff1, @DayOff2 = @DayOff2,
        @DayOff3 = @DayOff3, @InsurAmt = @InsurAmt, @Condition = @Condition, @Remarks = @Remarks
GO
CREATE PROCEDURE HI_spConvalescence_Save @RowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @BranchID nvarchar(50),
    @PeriodID nvarchar(7), @BankID nvarchar(50), @LaborCount decimal(28, 4), @LaborFemale decimal(28, 4), @SalaryInsurSum decimal(28, 4),
    @Memo nvarchar(500), @CreatorID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    IF EXISTS (SELECT 1 FROM HI_tblConvalescence WHERE RowID = @RowID)
        UPDATE HI_tblConvalescence SET PeriodID = @PeriodID, BankID = @BankID, BranchID = @BranchID, DocumentID = @DocumentID,
            DocumentDate = @DocumentDate, Memo = @Memo, LaborCount = @LaborCount, LaborFemale = @LaborFemale, SalaryInsurSum = @SalaryInsurSum
        WHERE RowID = @RowID
    ELSE
        INSERT INTO HI_tblConvalescence (RowID, PeriodID, BankID, BranchID, DocumentID, DocumentDate, Memo, LaborCount, LaborFemale, SalaryInsurSum,
            CreatorID)
        VALUES (@RowID, @PeriodID, @BankID, @BranchID, @DocumentID, @DocumentDate, @Memo, @LaborCount, @LaborFemale, @SalaryInsurSum, @CreatorID)
    DELETE FROM HI_tblConvalescenceDetail WHERE MRowID = @RowID
    DECLARE @SQL nvarchar(max)
    SET @SQL = N'INSERT INTO HI_tblConvalescenceDetail (MRowID, EmpRowID, MinSalaryInsur, DayOff1, DayOff2, DayOff3, InsurAmt, Condition, Remarks)
        SELECT @RowID, EmpRowID, MinSalaryInsur, DayOff1, DayOff2, DayOff3, InsurAmt, Condition, Remarks
        FROM [z' + @OutputName + N'_HI_tmpConvalescenceDetail] WHERE MRowID = @RowID'
    EXEC sp_executesql @SQL, N'@RowID nvarchar(50)', @RowID = @RowID
END
GO
CREATE PROCEDURE HI_spConvalescence_Del @RowID nvarchar(50)
AS
BEGIN
    DELETE FROM HI_tblConvalescenceDetail WHERE MRowID = @RowID
    DELETE FROM HI_tblConvalescence WHERE RowID = @RowID
END
GO
CREATE PROCEDURE HI_rptConvalescence @MRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT P.DocumentID, P.DocumentDate, P.PeriodID, P.BranchID, B.BranchName, P.BankID, P.LaborCount, P.LaborFemale, P.SalaryInsurSum, P.Memo,
        E.EmployeeID, E.EmployeeName, E.InsurSocialNo, D.MinSalaryInsur, D.DayOff1, D.DayOff2, D.DayOff3, D.InsurAmt, D.Condition, D.Remarks
    INTO #rpt FROM HI_tblConvalescence P INNER JOIN HI_tblConvalescenceDetail D ON D.MRowID = P.RowID
        INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID LEFT JOIN AP_tblBranchList B ON B.BranchID = P.BranchID
    WHERE P.RowID = @MRowID ORDER BY E.EmployeeID
    EXEC HR_spReportOut @OutputName, '_HI_tmpConvalescence'
END
GO
-- Health-card requests (IX10): the staged lines, each employee's social insurance book and last health card, the save,
-- the card numbers given back (Update), their posting to the employees' health cards (Post), the delete, the print.
CREATE PROCEDURE HI_spInsurCardSuggestedDetail_tmpSave @MRowID nvarchar(50), @RowID nvarchar(50), @EmpRowID nvarchar(50), @SIBookNo nvarchar(50),
    @IsHadBook bit, @HIProvinceID nvarchar(50), @HIHospitalID nvarchar(50), @HICode nvarchar(50), @InsurHealthNo nvarchar(50), @Date1 datetime,
    @Date2 datetime, @Remarks nvarchar(500), @OutputName nvarchar(100)
AS
    DECLARE @SQL nvarchar(max)
    SET @SQL = N'INSERT INTO [z' + @OutputName + N'_HI_tmpInsurCardSuggestedDetail] (RowID, MRowID, EmpRowID, SIBookNo, IsHadBook, HIProvinceID,
        HIHospitalID, HICode, InsurHealthNo, Date1, Date2, Remarks) VALUES (ISNULL(@RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, @EmpRowID,
        @SIBookNo, ISNULL(@IsHadBook, 0), @HIProvinceID, @HIHospitalID, @HICode, @InsurHealthNo, @Date1, @Date2, @Remarks)'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50), @RowID nvarchar(50), @EmpRowID nvarchar(50), @SIBookNo nvarchar(50), @IsHadBook bit, @HIProvinceID nvarchar(50),
        @HIHospitalID nvarchar(50), @HICode nvarchar(50), @InsurHealthNo nvarchar(50), @Date1 datetime, @Date2 datetime, @Remarks nvarchar(500)',
        @MRowID = @MRowID, @RowID = @RowID, @EmpRowID = @EmpRowID, @SIBookNo = @SIBookNo, @IsHadBook = @IsHadBook, @HIProvinceID = @HIProvinceID,
        @HIHospitalID = @HIHospitalID, @HICode = @HICode, @InsurHealthNo = @InsurHealthNo, @Date1 = @Date1, @Date2 = @Date2, @Remarks = @Remarks
GO
CREATE PROCEDURE HI_spInsurCardSuggestedDetail_Calc @OutputName nvarchar(100)
AS
    EXEC ('SELECT R.RowID, R.MRowID, R.EmpRowID, ISNULL(NULLIF(R.SIBookNo, ''''), E.InsurSocialNo) AS SIBookNo,
        CONVERT(bit, CASE WHEN ISNULL(E.InsurSocialNo, '''') <> '''' THEN 1 ELSE 0 END) AS IsHadBook, R.HIProvinceID,
        ISNULL(NULLIF(R.HIHospitalID, ''''), C.HIHospitalID) AS HIHospitalID, R.HICode, ISNULL(NULLIF(R.InsurHealthNo, ''''), C.InsurHealthNo) AS InsurHealthNo,
        ISNULL(R.Date1, C.Date1) AS Date1, ISNULL(R.Date2, C.Date2) AS Date2, R.Remarks, E.EmployeeID, E.EmployeeName
        FROM [z' + @OutputName + '_HI_tmpInsurCardSuggestedDetail] R INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = R.EmpRowID
        LEFT JOIN HR_tblEmployeeInsurCard C ON C.RowID = (SELECT TOP 1 X.RowID FROM HR_tblEmployeeInsurCard X WHERE X.EmpRowID = R.EmpRowID
            ORDER BY X.Date1 DESC)
        ORDER BY E.EmployeeID')
GO
CREATE PROCEDURE HI_spInsurCardSuggested_Save @RowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @BranchID nvarchar(50),
    @Memo nvarchar(500), @CreatorID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @PeriodID nvarchar(7)
    SELECT TOP 1 @PeriodID = PeriodID FROM AP_tblPeriodList WHERE HRDate1 <= @DocumentDate AND DATEADD(day, 1, HRDate2) > @DocumentDate
    IF EXISTS (SELECT 1 FROM HI_tblInsurCardSuggested WHERE RowID = @RowID)
        UPDATE HI_tblInsurCardSuggested SET PeriodID = @PeriodID, BranchID = @BranchID, DocumentID = @DocumentID, DocumentDate = @DocumentDate,
            Memo = @Memo
        WHERE RowID = @RowID
    ELSE
        INSERT INTO HI_tblInsurCardSuggested (RowID, PeriodID, BranchID, DocumentID, DocumentDate, Memo, CreatorID)
        VALUES (@RowID, @PeriodID, @BranchID, @DocumentID, @DocumentDate, @Memo, @CreatorID)
    DELETE FROM HI_tblInsurCardSuggestedDetail WHERE MRowID = @RowID
    DECLARE @SQL nvarchar(max)
    SET @SQL = N'INSERT INTO HI_tblInsurCardSuggestedDetail (RowID, MRowID, EmpRowID, SIBookNo, IsHadBook, HIProvinceID, HIHospitalID, HICode,
        InsurHealthNo, Date1, Date2, Remarks)
        SELECT RowID, @RowID, EmpRowID, SIBookNo, IsHadBook, HIProvinceID, HIHospitalID, HICode, InsurHealthNo, Date1, Date2, Remarks
        FROM [z' + @OutputName + N'_HI_tmpInsurCardSuggestedDetail] WHERE MRowID = @RowID'
    EXEC sp_executesql @SQL, N'@RowID nvarchar(50)', @RowID = @RowID
END
GO
CREATE PROCEDURE HI_spInsurCardSuggested_Del @RowID nvarchar(50)
AS
BEGIN
    DELETE FROM HI_tblInsurCardSuggestedDetail WHERE MRowID = @RowID
    DELETE FROM HI_tblInsurCardSuggested WHERE RowID = @RowID
END
GO
CREATE PROCEDURE HI_spInsurCardSuggestedDetail_Update @RowID nvarchar(50), @InsurHealthNo nvarchar(50), @Date1 datetime, @Date2 datetime
AS
    UPDATE HI_tblInsurCardSuggestedDetail SET InsurHealthNo = @InsurHealthNo, Date1 = @Date1, Date2 = @Date2 WHERE RowID = @RowID
GO
CREATE PROCEDURE HI_spInsurCardSuggested_Post @RowID nvarchar(50)
AS
BEGIN
    UPDATE C SET InsurHealthNo = D.InsurHealthNo, HIHospitalID = D.HIHospitalID, Date1 = D.Date1, Date2 = D.Date2, Remarks = D.Remarks
    FROM HR_tblEmployeeInsurCard C INNER JOIN HI_tblInsurCardSuggestedDetail D ON D.RowID = C.RowID
    WHERE D.MRowID = @RowID AND ISNULL(D.InsurHealthNo, '') <> ''
    INSERT INTO HR_tblEmployeeInsurCard (RowID, EmpRowID, InsurHealthNo, HIHospitalID, Date1, Date2, Remarks, CreatorID)
    SELECT D.RowID, D.EmpRowID, D.InsurHealthNo, D.HIHospitalID, D.Date1, D.Date2, D.Remarks, P.CreatorID
    FROM HI_tblInsurCardSuggestedDetail D INNER JOIN HI_tblInsurCardSuggested P ON P.RowID = D.MRowID
    WHERE D.MRowID = @RowID AND ISNULL(D.InsurHealthNo, '') <> '' AND NOT EXISTS (SELECT 1 FROM HR_tblEmployeeInsurCard C WHERE C.RowID = D.RowID)
END
GO
CREATE PROCEDURE HI_rptInsurCardSuggested @MRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT P.DocumentID, P.DocumentDate, P.PeriodID, P.BranchID, B.BranchName, P.Memo, E.EmployeeID, E.EmployeeName, E.BirthDay, E.Gender,
        D.SIBookNo, D.IsHadBook, D.HIProvinceID, D.HIHospitalID, H.HospitalName, D.HICode, D.InsurHealthNo, D.Date1, D.Date2, D.Remarks
    INTO #rpt FROM HI_tblInsurCardSuggested P INNER JOIN HI_tblInsurCardSuggestedDetail D ON D.MRowID = P.RowID
        INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID LEFT JOIN AP_tblBranchList B ON B.BranchID = P.BranchID
        LEFT JOIN HC_tblHospitalList H ON H.HospitalID = D.HIHospitalID
    WHERE P.RowID = @MRowID ORDER BY E.EmployeeID
    EXEC HR_spReportOut @OutputName, '_HI_tmpInsurCardSuggested'
END
GO
------------------------------------------------------------------------------------------------------------------------
-- Reports (IY..): each reads the saved documents of the employees whose job is in the branches and departments saved
-- under @SessionID (HR_ftSessionJob; the insurance payments by branch only), fills #rpt and hands it to HR_spReportOut.
------------------------------------------------------------------------------------------------------------------------
-- IY06: the month's insurance, an employee a row, the employee's and the company's shares.
CREATE PROCEDURE HI_rptInsurance @SessionID nvarchar(50), @PeriodID nvarchar(7), @EmployeeID nvarchar(50) = '%', @OutputName nvarchar(100)
AS
BEGIN
    SELECT I.PeriodID, I.BranchID, J.DepartmentID, J.DepartmentName, J.EmployeeID, J.EmployeeName, D.WorkDay, D.SalaryInsur, D.AllowanceInsur,
        D.SalaryCalcSI, D.SIAmtEmp, D.SIAmtCom, D.SalaryCalcHI, D.HIAmtEmp, D.HIAmtCom, D.SalaryCalcJL, D.JLAmtEmp, D.JLAmtCom, D.UFAmtEmp,
        D.UFAmtCom, D.SIAmtEmp + D.HIAmtEmp + D.JLAmtEmp AS InsurAmtEmp, D.SIAmtCom + D.HIAmtCom + D.JLAmtCom AS InsurAmtCom
    INTO #rpt
    FROM HI_tblInsuranceDetail D INNER JOIN HI_tblInsurance I ON I.MRowID = D.MRowID
        INNER JOIN HR_ftSessionJob(@SessionID, @PeriodID) J ON J.EmpRowID = D.EmpRowID
    WHERE I.PeriodID = @PeriodID AND J.EmployeeID LIKE ISNULL(@EmployeeID, '%')
    ORDER BY J.DepartmentID, J.EmployeeID
    EXEC HR_spReportOut @OutputName, '_HI_tmpInsurance'
END
GO
-- IY19: by employee, the insurance due for the salary periods @PeriodID1 to @PeriodID2 (both shares), what the payments
-- of those salary periods paid, and what is left.
CREATE PROCEDURE HI_rptInsuranceDebt @SessionID nvarchar(50), @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @EmployeeID nvarchar(50) = '%',
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT J.BranchID, J.DepartmentID, J.DepartmentName, J.EmployeeID, J.EmployeeName,
        ISNULL((SELECT SUM(D.SIAmtEmp + D.SIAmtCom + D.HIAmtEmp + D.HIAmtCom + D.JLAmtEmp + D.JLAmtCom) FROM HI_tblInsuranceDetail D
            INNER JOIN HI_tblInsurance I ON I.MRowID = D.MRowID WHERE I.PeriodID BETWEEN @PeriodID1 AND @PeriodID2 AND D.EmpRowID = J.EmpRowID), 0)
            AS PayableAmt,
        ISNULL((SELECT SUM(D.PaymentAmt) FROM HI_tblInsurancePaymentDetail D INNER JOIN HI_tblInsurancePayment P ON P.MRowID = D.MRowID
            WHERE P.SalaryPeriodID BETWEEN @PeriodID1 AND @PeriodID2 AND D.EmpRowID = J.EmpRowID), 0) AS PaymentAmt
    INTO #dbt
    FROM HR_ftSessionJob(@SessionID, @PeriodID2) J WHERE J.EmployeeID LIKE ISNULL(@EmployeeID, '%')
    SELECT BranchID, DepartmentID, DepartmentName, EmployeeID, EmployeeName, PayableAmt, PaymentAmt, PayableAmt - PaymentAmt AS BalanceAmt
    INTO #rpt FROM #dbt WHERE PayableAmt <> 0 OR PaymentAmt <> 0 ORDER BY DepartmentID, EmployeeID
    EXEC HR_spReportOut @OutputName, '_HI_tmpInsuranceDebt'
END
GO
-- IY07: the insurance payments made in @PeriodID, a line a row under its payment.
CREATE PROCEDURE HI_rptInsurancePayment @PeriodID nvarchar(7), @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT P.BranchID, P.PaymentID, P.PaymentDate, P.Payer, P.SalaryPeriodID, P.PaymentPeriodID, P.BeginBalAmt, P.RetainedAmt, P.PayableAmt,
        P.PaymentAmt AS DocPaymentAmt, E.EmployeeID, E.EmployeeName, D.SalaryCalcSI, D.SalaryCalcHI, D.SalaryCalcJL, D.SIAmt, D.HIAmt, D.JLAmt,
        D.PaymentAmt, D.Remarks
    INTO #rpt
    FROM HI_tblInsurancePayment P INNER JOIN HI_tblInsurancePaymentDetail D ON D.MRowID = P.MRowID INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID
    WHERE P.PaymentPeriodID = @PeriodID AND P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
    ORDER BY P.PaymentDate, P.PaymentID, E.EmployeeID
    EXEC HR_spReportOut @OutputName, '_HI_tmpInsurancePayment'
END
GO
-- IY01: the month's PIT, an employee a row, with the taxable income (gross less both deductions).
CREATE PROCEDURE HI_rptPIT @SessionID nvarchar(50), @PeriodID nvarchar(7), @EmployeeID nvarchar(50) = '%', @OutputName nvarchar(100)
AS
BEGIN
    SELECT P.PeriodID, P.BranchID, P.PITID, J.DepartmentID, J.DepartmentName, J.EmployeeID, J.EmployeeName, E.TAXCode, D.iPIT, D.IncomeGross,
        D.PITAmtDed1, D.PITAmtDed2, D.IncomeGross - D.PITAmtDed1 - D.PITAmtDed2 AS IncomeTaxable, D.PITAmt, D.PITFree, D.IncomeNET
    INTO #rpt
    FROM HI_tblPITDetail D INNER JOIN HI_tblPIT P ON P.RowID = D.MRowID INNER JOIN HR_ftSessionJob(@SessionID, @PeriodID) J ON J.EmpRowID = D.EmpRowID
        INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID
    WHERE P.PeriodID = @PeriodID AND J.EmployeeID LIKE ISNULL(@EmployeeID, '%')
    ORDER BY J.DepartmentID, J.EmployeeID
    EXEC HR_spReportOut @OutputName, '_HI_tmpPIT'
END
GO
-- IY05: by employee, the PIT due for @PeriodID1 to @PeriodID2 (the tax less its freed part), what the PIT payments of those
-- periods paid, and what is left.
CREATE PROCEDURE HI_rptPITDebt @SessionID nvarchar(50), @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @EmployeeID nvarchar(50) = '%',
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT J.BranchID, J.DepartmentID, J.DepartmentName, J.EmployeeID, J.EmployeeName,
        ISNULL((SELECT SUM(D.PITAmt - D.PITFree) FROM HI_tblPITDetail D INNER JOIN HI_tblPIT P ON P.RowID = D.MRowID
            WHERE P.PeriodID BETWEEN @PeriodID1 AND @PeriodID2 AND D.EmpRowID = J.EmpRowID), 0) AS PayableAmt,
        ISNULL((SELECT SUM(D.PaymentAmt) FROM HI_tblPITPaymentDetail D INNER JOIN HI_tblPITPayment P ON P.RowID = D.MRowID
            WHERE P.PeriodID BETWEEN @PeriodID1 AND @PeriodID2 AND D.EmpRowID = J.EmpRowID), 0) AS PaymentAmt
    INTO #dbt
    FROM HR_ftSessionJob(@SessionID, @PeriodID2) J WHERE J.EmployeeID LIKE ISNULL(@EmployeeID, '%')
    SELECT BranchID, DepartmentID, DepartmentName, EmployeeID, EmployeeName, PayableAmt, PaymentAmt, PayableAmt - PaymentAmt AS BalanceAmt
    INTO #rpt FROM #dbt WHERE PayableAmt <> 0 OR PaymentAmt <> 0 ORDER BY DepartmentID, EmployeeID
    EXEC HR_spReportOut @OutputName, '_HI_tmpPITDebt'
END
GO
-- IY04: the employees' dependents for PIT: all of them, or (@IsNew) those whose deduction starts in @PeriodID.
CREATE PROCEDURE HI_rptPITFamilyDepend @SessionID nvarchar(50), @PeriodID nvarchar(7), @IsNew bit = 0, @OutputName nvarchar(100)
AS
BEGIN
    SELECT J.BranchID, J.DepartmentID, J.DepartmentName, J.EmployeeID, J.EmployeeName, E.TAXCode, F.RefName, F.RefRelation, F.BirthDay,
        F.RefIDCard, F.RefTaxCode, F.RefAddress, F.PeriodID1, F.PeriodID2, F.Remarks
    INTO #rpt
    FROM HR_tblEmployeeFamily F INNER JOIN HR_ftSessionJob(@SessionID, @PeriodID) J ON J.EmpRowID = F.EmpRowID
        INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = F.EmpRowID
    WHERE F.IsDependent = 1 AND (@IsNew = 0 OR F.PeriodID1 = @PeriodID)
    ORDER BY J.DepartmentID, J.EmployeeID, F.BirthDay
    EXEC HR_spReportOut @OutputName, '_HI_tmpPITFamilyDepend'
END
GO
-- IY02: the year's PIT by employee: the incomes, deductions and taxes of the year's periods and what was paid.
CREATE PROCEDURE HI_rptPITYearly @Year int, @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @PeriodID nvarchar(7)
    SELECT @PeriodID = MAX(PeriodID) FROM AP_tblPeriodList WHERE YearID = @Year
    SELECT @Year AS YearID, J.BranchID, J.DepartmentID, J.DepartmentName, J.EmployeeID, J.EmployeeName, E.TAXCode,
        SUM(D.IncomeGross) AS IncomeGross, SUM(D.PITAmtDed1) AS PITAmtDed1, SUM(D.PITAmtDed2) AS PITAmtDed2,
        SUM(D.IncomeGross - D.PITAmtDed1 - D.PITAmtDed2) AS IncomeTaxable, SUM(D.PITAmt) AS PITAmt, SUM(D.PITFree) AS PITFree,
        ISNULL((SELECT SUM(X.PaymentAmt) FROM HI_tblPITPaymentDetail X INNER JOIN HI_tblPITPayment Y ON Y.RowID = X.MRowID
            WHERE Y.PeriodID IN (SELECT PeriodID FROM AP_tblPeriodList WHERE YearID = @Year) AND X.EmpRowID = J.EmpRowID), 0) AS PaymentAmt
    INTO #rpt
    FROM HI_tblPITDetail D INNER JOIN HI_tblPIT P ON P.RowID = D.MRowID INNER JOIN HR_ftSessionJob(@SessionID, @PeriodID) J ON J.EmpRowID = D.EmpRowID
        INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID
    WHERE P.PeriodID IN (SELECT PeriodID FROM AP_tblPeriodList WHERE YearID = @Year)
    GROUP BY J.BranchID, J.DepartmentID, J.DepartmentName, J.EmployeeID, J.EmployeeName, E.TAXCode, J.EmpRowID
    ORDER BY J.DepartmentID, J.EmployeeID
    EXEC HR_spReportOut @OutputName, '_HI_tmpPITYearly'
END
GO
