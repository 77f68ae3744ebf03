-- HP: payroll (003): allowance adjustments of a period (HPA) and salary payments (HPP); the payroll itself and its
-- reports are computed by procedures. Aliases: A (allowance document), S (payment), B (the session's branch row).
CREATE TABLE HP_tblAllowance (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    AllowanceID nvarchar(50) NULL,
    Memo nvarchar(500) NULL,
    IsSystem bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HP_tblAllowanceDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    EmpRowID nvarchar(50) NULL,
    AllowanceAmt decimal(28, 4) NOT NULL DEFAULT 0,
    iYear int NOT NULL DEFAULT 0,
    iDay int NOT NULL DEFAULT 0,
    RefDate datetime NULL,
    Remarks nvarchar(500) NULL
)
GO
CREATE PROCEDURE HP_spAllowance_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT A.*, B.IsRead, B.IsWrite FROM HP_tblAllowance A INNER JOIN AP_tblSessionList B ON B.SessionID = @SessionID AND B.CFID = ''BranchID'' AND B.CodeID = A.BranchID'
        + dbo.AP_fWhere(@Where, '', '') + ' ORDER BY A.PeriodID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HP_spAllowanceDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName FROM HP_tblAllowanceDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE (D.MRowID = @MRowID) ORDER BY E.EmployeeID
GO
CREATE TABLE HP_tblSalaryPayment (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    PaymentID nvarchar(50) NULL,
    Payer nvarchar(250) NULL,
    PaymentDate datetime NULL,
    AdvanceDate datetime NULL,
    IsAdvance bit NOT NULL DEFAULT 0,
    Memo nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HP_tblSalaryPaymentDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    EmpRowID nvarchar(50) NULL,
    WorkDayWR decimal(28, 4) NOT NULL DEFAULT 0,
    WorkDayRA decimal(28, 4) NOT NULL DEFAULT 0,
    PaymentAmt decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL
)
GO
CREATE PROCEDURE HP_spSalaryPayment_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT S.*, B.IsRead, B.IsWrite FROM HP_tblSalaryPayment S INNER JOIN AP_tblSessionList B ON B.SessionID = @SessionID AND B.CFID = ''BranchID'' AND B.CodeID = S.BranchID'
        + dbo.AP_fWhere(@Where, '', '') + ' ORDER BY S.PaymentDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HP_spSalaryPaymentDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName FROM HP_tblSalaryPaymentDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE (D.MRowID = @MRowID) ORDER BY E.EmployeeID
GO
-- Allowance adjustments (HPA): the lines staged under @SessionID, then the document with its lines put in place.
CREATE TABLE HP_tblAllowanceDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    EmpRowID nvarchar(50) NULL,
    AllowanceAmt decimal(28, 4) NOT NULL DEFAULT 0,
    iYear int NOT NULL DEFAULT 0,
    iDay int NOT NULL DEFAULT 0,
    RefDate datetime NULL,
    Remarks nvarchar(500) NULL
)
GO
CREATE PROCEDURE HP_spAllowanceDetailTmp_Save @EmpRowID nvarchar(50), @AllowanceAmt decimal(28, 4), @iYear decimal(28, 4), @iDay decimal(28, 4),
    @RefDate datetime, @Remarks nvarchar(500), @SessionID nvarchar(50)
AS
    INSERT INTO HP_tblAllowanceDetailTmp (SessionID, EmpRowID, AllowanceAmt, iYear, iDay, RefDate, Remarks)
    VALUES (@SessionID, @EmpRowID, ISNULL(@AllowanceAmt, 0), ISNULL(@iYear, 0), ISNULL(@iDay, 0), @RefDate, @Remarks)
GO
CREATE PROCEDURE HP_spAllowance_Save @MRowID nvarchar(50), @PeriodID nvarchar(7), @BranchID nvarchar(50), @AllowanceID nvarchar(50),
    @Memo nvarchar(500), @CreatorID nvarchar(50) = NULL, @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM HP_tblAllowance WHERE MRowID = @MRowID)
        INSERT INTO HP_tblAllowance (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE HP_tblAllowance SET PeriodID = @PeriodID, BranchID = @BranchID, AllowanceID = @AllowanceID, Memo = @Memo WHERE MRowID = @MRowID
    DELETE FROM HP_tblAllowanceDetail WHERE MRowID = @MRowID
    INSERT INTO HP_tblAllowanceDetail (RowID, MRowID, EmpRowID, AllowanceAmt, iYear, iDay, RefDate, Remarks)
    SELECT CONVERT(nvarchar(50), NEWID()), @MRowID, EmpRowID, AllowanceAmt, iYear, iDay, RefDate, Remarks
    FROM HP_tblAllowanceDetailTmp WHERE SessionID = @SessionID AND ISNULL(EmpRowID, '') <> ''
    DELETE FROM HP_tblAllowanceDetailTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE HP_spAllowance_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM HP_tblAllowanceDetail WHERE MRowID = @MRowID
    DELETE FROM HP_tblAllowance WHERE MRowID = @MRowID
END
GO
-- Lines read from the import sheet AllowanceDetail (EmployeeID, AllowanceAmt, Remarks), in the shape of HP_spAllowanceDetail_Load.
CREATE PROCEDURE HP_spAllowanceDetail_Imp @OuputName nvarchar(100)
AS
    EXEC ('SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, CONVERT(nvarchar(50), NULL) AS MRowID, E.EmpRowID, '
        + 'CONVERT(decimal(28, 4), ISNULL(X.AllowanceAmt, 0)) AS AllowanceAmt, 0 AS iYear, 0 AS iDay, CONVERT(datetime, NULL) AS RefDate, '
        + 'X.Remarks, E.EmployeeID, E.EmployeeName FROM [z' + @OuputName + '_AllowanceDetail] X INNER JOIN HR_tblEmployeeList E ON E.EmployeeID = X.EmployeeID '
        + 'ORDER BY E.EmployeeID')
GO
-- The children's allowance (HP_frmAllowanceChild): one line of @Amount for each family member of a working employee
-- who is from @Month1 to @Month2 months old on @Date; the member's name is the line's remark.
CREATE PROCEDURE HP_spAllowanceDetail_Child @Month1 decimal(28, 4), @Month2 decimal(28, 4), @Amount decimal(28, 4), @Date datetime
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, CONVERT(nvarchar(50), NULL) AS MRowID, E.EmpRowID, @Amount AS AllowanceAmt,
        DATEDIFF(month, F.BirthDay, @Date) / 12 AS iYear, DATEDIFF(day, F.BirthDay, @Date) AS iDay, F.BirthDay AS RefDate,
        F.RefName AS Remarks, E.EmployeeID, E.EmployeeName
    FROM HR_tblEmployeeFamily F INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = F.EmpRowID
    WHERE E.QuitID <= 'Q02' AND F.BirthDay IS NOT NULL AND DATEDIFF(month, F.BirthDay, @Date) BETWEEN @Month1 AND @Month2
    ORDER BY E.EmployeeID, F.BirthDay
GO
-- The print of an adjustment: its header (..._HP_rptAllowance1) and its lines (..._HP_rptAllowance2).
CREATE PROCEDURE HP_spAllowance_Prt @MRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT A.MRowID, A.PeriodID, A.BranchID, B.BranchName, A.AllowanceID, L.AllowanceName, A.Memo, A.CreatorID,
        (SELECT SUM(AllowanceAmt) FROM HP_tblAllowanceDetail WHERE MRowID = A.MRowID) AS AllowanceAmt
    INTO #rpt
    FROM HP_tblAllowance A LEFT JOIN AP_tblBranchList B ON B.BranchID = A.BranchID LEFT JOIN HR_tblAllowanceList L ON L.AllowanceID = A.AllowanceID
    WHERE A.MRowID = @MRowID
    EXEC HR_spReportOut @OutputName, '_HP_rptAllowance1'
    SELECT E.EmployeeID, E.EmployeeName, D.AllowanceAmt, D.iYear, D.iDay, D.RefDate, D.Remarks
    INTO #rpt2
    FROM HP_tblAllowanceDetail D INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID
    WHERE D.MRowID = @MRowID
    ORDER BY E.EmployeeID
    EXEC HR_spReportOut @OutputName, '_HP_rptAllowance2', '#rpt2'
END
GO
-- Allowance calculation (PZ02): for each branch saved under @SessionID, the system document of @AllowanceID for
-- @PeriodID is made anew. Who gets it: every employee of the allowance's branch (ApplyID T01), the employees listed
-- for it (T02, T04; within Date1/Date2 when the allowance keeps them) or those of its job titles (T03). How much:
-- AllowanceValue a month (V01), a day worked in the period's timekeeping (V02) or a percent of the basic salary (V03).
CREATE PROCEDURE HP_spAllowance_Calc @PeriodID nvarchar(7), @AllowanceID nvarchar(50), @CreatorID nvarchar(50) = NULL, @SessionID nvarchar(50)
AS
BEGIN
    DECLARE @Date1 datetime, @Date2 datetime
    SELECT @Date1 = HRDate1, @Date2 = HRDate2 FROM AP_tblPeriodList WHERE PeriodID = @PeriodID
    DELETE FROM HP_tblAllowanceDetail WHERE MRowID IN (SELECT MRowID FROM HP_tblAllowance WHERE PeriodID = @PeriodID AND AllowanceID = @AllowanceID
        AND IsSystem = 1 AND BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID'))
    DELETE FROM HP_tblAllowance WHERE PeriodID = @PeriodID AND AllowanceID = @AllowanceID AND IsSystem = 1
        AND BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
    SELECT J.EmpRowID, J.BranchID,
        ROUND(CASE L.AllowanceValueID WHEN 'V02' THEN L.AllowanceValue * ISNULL((SELECT SUM(D.WorkDay) FROM HT_tblTimeSheetDetail D
                INNER JOIN HT_tblTimeSheet T ON T.MRowID = D.MRowID WHERE T.PeriodID = @PeriodID AND D.EmpRowID = J.EmpRowID), 0)
            WHEN 'V03' THEN L.AllowanceValue * ISNULL(S.BasicSalary, 0) / 100 ELSE L.AllowanceValue END, 0) AS AllowanceAmt
    INTO #Calc
    FROM HR_tblAllowanceList L INNER JOIN HR_ftEmployeeJob(@PeriodID) J ON J.BranchID = L.BranchID
        INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = J.EmpRowID LEFT JOIN HR_ftEmployeeSalary(@Date2) S ON S.EmpRowID = J.EmpRowID
    WHERE L.AllowanceID = @AllowanceID AND ISNULL(E.EnterDate, @Date1) <= @Date2 AND (E.QuitID <= 'Q02' OR E.QuitDate >= @Date1)
        AND J.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND (L.ApplyID = 'T01'
            OR (L.ApplyID IN ('T02', 'T04') AND EXISTS (SELECT 1 FROM HR_tblAllowanceEmp X WHERE X.AllowanceID = L.AllowanceID AND X.EmpRowID = J.EmpRowID
                AND (L.IsDate1 = 0 OR ISNULL(X.Date1, @Date1) <= @Date2) AND (L.IsDate2 = 0 OR ISNULL(X.Date2, @Date2) >= @Date1)))
            OR (L.ApplyID = 'T03' AND EXISTS (SELECT 1 FROM HR_tblAllowanceJob X WHERE X.AllowanceID = L.AllowanceID AND X.JobTitleID = J.JobTitleID)))
    INSERT INTO HP_tblAllowance (MRowID, PeriodID, BranchID, AllowanceID, Memo, IsSystem, CreatorID)
    SELECT CONVERT(nvarchar(50), NEWID()), @PeriodID, BranchID, @AllowanceID, N'Tính phụ cấp', 1, @CreatorID FROM #Calc GROUP BY BranchID
    INSERT INTO HP_tblAllowanceDetail (RowID, MRowID, EmpRowID, AllowanceAmt)
    SELECT CONVERT(nvarchar(50), NEWID()), A.MRowID, C.EmpRowID, C.AllowanceAmt
    FROM #Calc C INNER JOIN HP_tblAllowance A ON A.PeriodID = @PeriodID AND A.AllowanceID = @AllowanceID AND A.IsSystem = 1 AND A.BranchID = C.BranchID
    WHERE C.AllowanceAmt <> 0
END
GO
-- Salary payments (HPP): the lines staged under @SessionID, then the document with its lines put in place.
CREATE TABLE HP_tblSalaryPaymentTmp (
    SessionID nvarchar(50) NOT NULL,
    EmpRowID nvarchar(50) NULL,
    WorkDayWR decimal(28, 4) NOT NULL DEFAULT 0,
    WorkDayRA decimal(28, 4) NOT NULL DEFAULT 0,
    PaymentAmt decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL
)
GO
CREATE PROCEDURE HP_spSalaryPaymentTmp_Save @SessionID nvarchar(50), @EmpRowID nvarchar(50), @WorkDayWR decimal(28, 4), @WorkDayRA decimal(28, 4),
    @PaymentAmt decimal(28, 4), @Remarks nvarchar(500)
AS
    INSERT INTO HP_tblSalaryPaymentTmp (SessionID, EmpRowID, WorkDayWR, WorkDayRA, PaymentAmt, Remarks)
    VALUES (@SessionID, @EmpRowID, ISNULL(@WorkDayWR, 0), ISNULL(@WorkDayRA, 0), ISNULL(@PaymentAmt, 0), @Remarks)
GO
CREATE PROCEDURE HP_spSalaryPayment_Save @MRowID nvarchar(50), @PeriodID nvarchar(7), @BranchID nvarchar(50), @PaymentID nvarchar(50),
    @Payer nvarchar(250), @PaymentDate datetime, @AdvanceDate datetime, @Memo nvarchar(500), @IsAdvance bit, @CreatorID nvarchar(50) = NULL,
    @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM HP_tblSalaryPayment WHERE MRowID = @MRowID)
        INSERT INTO HP_tblSalaryPayment (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE HP_tblSalaryPayment SET PeriodID = @PeriodID, BranchID = @BranchID, PaymentID = @PaymentID, Payer = @Payer, PaymentDate = @PaymentDate,
        AdvanceDate = @AdvanceDate, Memo = @Memo, IsAdvance = @IsAdvance
    WHERE MRowID = @MRowID
    DELETE FROM HP_tblSalaryPaymentDetail WHERE MRowID = @MRowID
    INSERT INTO HP_tblSalaryPaymentDetail (RowID, MRowID, EmpRowID, WorkDayWR, WorkDayRA, PaymentAmt, Remarks)
    SELECT CONVERT(nvarchar(50), NEWID()), @MRowID, EmpRowID, WorkDayWR, WorkDayRA, PaymentAmt, Remarks
    FROM HP_tblSalaryPaymentTmp WHERE SessionID = @SessionID AND ISNULL(EmpRowID, '') <> ''
    DELETE FROM HP_tblSalaryPaymentTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE HP_spSalaryPayment_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM HP_tblSalaryPaymentDetail WHERE MRowID = @MRowID
    DELETE FROM HP_tblSalaryPayment WHERE MRowID = @MRowID
END
GO
CREATE PROCEDURE HP_spSalaryPaymentDetail_Imp @OuputName nvarchar(100)
AS
    EXEC ('SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, CONVERT(nvarchar(50), NULL) AS MRowID, E.EmpRowID, '
        + 'CONVERT(decimal(28, 4), 0) AS WorkDayWR, CONVERT(decimal(28, 4), 0) AS WorkDayRA, '
        + 'CONVERT(decimal(28, 4), ISNULL(X.PaymentAmt, 0)) AS PaymentAmt, X.Remarks, E.EmployeeID, E.EmployeeName '
        + 'FROM [z' + @OuputName + '_SalaryPayment] X INNER JOIN HR_tblEmployeeList E ON E.EmployeeID = X.EmployeeID ORDER BY E.EmployeeID')
GO
------------------------------------------------------------------------------------------------------------------------
-- Payroll (PZ01): each employee at work in the period with an approved salary decision in force at its end, the job
-- held then, the days and overtime hours of the period's timesheets, the piece-rate work of its piece-rate documents at
-- the approved prices of the branch, its allowances (PrintID PC and TG add, BL deducts), the employee's share of
-- insurance and the personal income tax of HI's monthly documents and the advances paid. Time salary:
-- BasicSalary x SalaryRate% / DayStd a day worked, overtime at 150% of its hourly rate (WorkHour hours a day); the
-- fixed bonus of the decision by the days worked. Net = gross - insurance - union fee - PIT - deductions; to pay = net
-- - advances.
------------------------------------------------------------------------------------------------------------------------
CREATE TABLE HP_tblSalaryMaster (
    PeriodID nvarchar(7) NOT NULL,
    EmpRowID nvarchar(50) NOT NULL,
    BranchID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    JobTitleID nvarchar(50) NULL,
    SalaryRowID nvarchar(50) NULL,
    SalaryID nvarchar(50) NULL,
    PITID nvarchar(50) NULL,
    DayStd decimal(28, 4) NOT NULL DEFAULT 0,
    WorkHour decimal(28, 4) NOT NULL DEFAULT 0,
    BasicSalary decimal(28, 4) NOT NULL DEFAULT 0,
    InsurSalary decimal(28, 4) NOT NULL DEFAULT 0,
    BonusSalary decimal(28, 4) NOT NULL DEFAULT 0,
    SalaryRate decimal(28, 4) NOT NULL DEFAULT 0,
    WorkDay decimal(28, 4) NOT NULL DEFAULT 0,
    OTHour decimal(28, 4) NOT NULL DEFAULT 0,
    SalaryOH decimal(28, 4) NOT NULL DEFAULT 0,
    SalaryOT decimal(28, 4) NOT NULL DEFAULT 0,
    SalaryBonus decimal(28, 4) NOT NULL DEFAULT 0,
    SalaryPrivate decimal(28, 4) NOT NULL DEFAULT 0,
    AllowanceAmt decimal(28, 4) NOT NULL DEFAULT 0,
    IncomeGross decimal(28, 4) NOT NULL DEFAULT 0,
    InsurAmt decimal(28, 4) NOT NULL DEFAULT 0,
    UnionAmt decimal(28, 4) NOT NULL DEFAULT 0,
    PITAmt decimal(28, 4) NOT NULL DEFAULT 0,
    ExceptionAmt decimal(28, 4) NOT NULL DEFAULT 0,
    IncomeNET decimal(28, 4) NOT NULL DEFAULT 0,
    AdvanceAmt decimal(28, 4) NOT NULL DEFAULT 0,
    PaymentAmt decimal(28, 4) NOT NULL DEFAULT 0,
    CreatedDate datetime NOT NULL DEFAULT GETDATE(),
    PRIMARY KEY (PeriodID, EmpRowID)
)
GO
CREATE PROCEDURE HP_spSalaryMaster_Post @PeriodID nvarchar(7)
AS
BEGIN
    DECLARE @Date1 datetime, @Date2 datetime, @DayStd decimal(28, 4), @WorkHour decimal(28, 4)
    SELECT @Date1 = HRDate1, @Date2 = HRDate2 FROM AP_tblPeriodList WHERE PeriodID = @PeriodID
    IF @Date2 IS NULL
    BEGIN
        RAISERROR (N'Kỳ %s chưa có trong danh sách kỳ.', 16, 1, @PeriodID)
        RETURN
    END
    SELECT TOP 1 @DayStd = DayStd, @WorkHour = WorkHour FROM HR_tblSetup WHERE IsActive = 1
    DELETE FROM HP_tblSalaryMaster WHERE PeriodID = @PeriodID
    INSERT INTO HP_tblSalaryMaster (PeriodID, EmpRowID, BranchID, DepartmentID, JobTitleID, SalaryRowID, SalaryID, PITID, DayStd, WorkHour,
        BasicSalary, InsurSalary, BonusSalary, SalaryRate)
    SELECT @PeriodID, E.EmpRowID, J.BranchID, J.DepartmentID, J.JobTitleID, S.RowID, S.SalaryID, S.PITID,
        CASE WHEN S.DayStd > 0 THEN S.DayStd ELSE ISNULL(@DayStd, 26) END, CASE WHEN S.WorkHour > 0 THEN S.WorkHour ELSE ISNULL(@WorkHour, 8) END,
        S.BasicSalary, S.InsurSalary, S.BonusSalary, S.SalaryRate
    FROM HR_tblEmployeeList E INNER JOIN HR_ftEmployeeJob(@PeriodID) J ON J.EmpRowID = E.EmpRowID
        INNER JOIN HR_ftEmployeeSalary(@Date2) S ON S.EmpRowID = E.EmpRowID
    WHERE ISNULL(E.EnterDate, @Date1) <= @Date2 AND (E.QuitID <= 'Q02' OR E.QuitDate >= @Date1)
    UPDATE HP_tblSalaryMaster SET
        WorkDay = ISNULL((SELECT SUM(D.WorkDay) FROM HT_tblTimeSheetDetail D INNER JOIN HT_tblTimeSheet T ON T.MRowID = D.MRowID
            WHERE T.PeriodID = @PeriodID AND D.EmpRowID = HP_tblSalaryMaster.EmpRowID), 0),
        OTHour = ISNULL((SELECT SUM(D.OTHour) FROM HT_tblTimeSheetDetail D INNER JOIN HT_tblTimeSheet T ON T.MRowID = D.MRowID
            WHERE T.PeriodID = @PeriodID AND D.EmpRowID = HP_tblSalaryMaster.EmpRowID), 0),
        SalaryPrivate = ROUND(ISNULL((SELECT SUM(D.Quantity * ISNULL((SELECT TOP 1 P.PriceOH FROM HT_tblItemPriceDetail P
                INNER JOIN HT_tblItemPrice H ON H.MRowID = P.MRowID WHERE P.ItemID = D.ItemID AND H.BranchID = T.BranchID AND H.iApp >= 2
                AND H.PeriodID1 <= @PeriodID AND H.PeriodID2 >= @PeriodID ORDER BY H.PriceDate DESC), 0))
            FROM HT_tblItemPrivateDetail D INNER JOIN HT_tblItemPrivate T ON T.MRowID = D.MRowID
            WHERE T.PeriodID = @PeriodID AND D.EmpRowID = HP_tblSalaryMaster.EmpRowID), 0), 0),
        AllowanceAmt = ISNULL((SELECT SUM(D.AllowanceAmt) FROM HP_tblAllowanceDetail D INNER JOIN HP_tblAllowance A ON A.MRowID = D.MRowID
            INNER JOIN HR_tblAllowanceList L ON L.AllowanceID = A.AllowanceID
            WHERE A.PeriodID = @PeriodID AND ISNULL(L.PrintID, '') <> 'BL' AND D.EmpRowID = HP_tblSalaryMaster.EmpRowID), 0),
        ExceptionAmt = ISNULL((SELECT SUM(D.AllowanceAmt) FROM HP_tblAllowanceDetail D INNER JOIN HP_tblAllowance A ON A.MRowID = D.MRowID
            INNER JOIN HR_tblAllowanceList L ON L.AllowanceID = A.AllowanceID
            WHERE A.PeriodID = @PeriodID AND L.PrintID = 'BL' AND D.EmpRowID = HP_tblSalaryMaster.EmpRowID), 0),
        InsurAmt = ISNULL((SELECT SUM(D.SIAmtEmp + D.HIAmtEmp + D.JLAmtEmp) FROM HI_tblInsuranceDetail D INNER JOIN HI_tblInsurance I ON I.MRowID = D.MRowID
            WHERE I.PeriodID = @PeriodID AND D.EmpRowID = HP_tblSalaryMaster.EmpRowID), 0),
        UnionAmt = ISNULL((SELECT SUM(D.UFAmtEmp) FROM HI_tblInsuranceDetail D INNER JOIN HI_tblInsurance I ON I.MRowID = D.MRowID
            WHERE I.PeriodID = @PeriodID AND D.EmpRowID = HP_tblSalaryMaster.EmpRowID), 0),
        PITAmt = ISNULL((SELECT SUM(D.PITAmt) FROM HI_tblPITDetail D INNER JOIN HI_tblPIT P ON P.RowID = D.MRowID
            WHERE P.PeriodID = @PeriodID AND D.EmpRowID = HP_tblSalaryMaster.EmpRowID), 0),
        AdvanceAmt = ISNULL((SELECT SUM(D.PaymentAmt) FROM HP_tblSalaryPaymentDetail D INNER JOIN HP_tblSalaryPayment P ON P.MRowID = D.MRowID
            WHERE P.PeriodID = @PeriodID AND P.IsAdvance = 1 AND D.EmpRowID = HP_tblSalaryMaster.EmpRowID), 0)
    WHERE PeriodID = @PeriodID
    UPDATE HP_tblSalaryMaster SET SalaryOH = ROUND(BasicSalary * SalaryRate / 100 / DayStd * WorkDay, 0),
        SalaryOT = ROUND(BasicSalary * SalaryRate / 100 / DayStd / WorkHour * OTHour * 1.5, 0), SalaryBonus = ROUND(BonusSalary / DayStd * WorkDay, 0)
    WHERE PeriodID = @PeriodID AND DayStd > 0 AND WorkHour > 0
    UPDATE HP_tblSalaryMaster SET IncomeGross = SalaryOH + SalaryOT + SalaryBonus + SalaryPrivate + AllowanceAmt WHERE PeriodID = @PeriodID
    UPDATE HP_tblSalaryMaster SET IncomeNET = IncomeGross - InsurAmt - UnionAmt - PITAmt - ExceptionAmt WHERE PeriodID = @PeriodID
    UPDATE HP_tblSalaryMaster SET PaymentAmt = IncomeNET - AdvanceAmt WHERE PeriodID = @PeriodID
END
GO
-- The lines a payment of @BranchID proposes: an advance (@IsAdvance 1) pays the time salary of the days worked in the
-- period's timesheets dated up to @AdvanceDate; the month's payment pays the payroll's net less the advances paid.
-- WorkDayWR is the days worked, WorkDayRA the standard days of a month.
CREATE PROCEDURE HP_spSalaryPayment_Load @PeriodID nvarchar(7), @BranchID nvarchar(50), @AdvanceDate datetime, @IsAdvance bit
AS
BEGIN
    IF @IsAdvance = 1
        SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, CONVERT(nvarchar(50), NULL) AS MRowID, E.EmpRowID, X.WorkDayWR, X.WorkDayRA,
            ROUND(CASE WHEN X.WorkDayRA > 0 THEN X.BasicSalary * X.SalaryRate / 100 / X.WorkDayRA * X.WorkDayWR ELSE 0 END, 0) AS PaymentAmt,
            CONVERT(nvarchar(500), NULL) AS Remarks, E.EmployeeID, E.EmployeeName
        FROM (SELECT S.EmpRowID, S.BasicSalary, S.SalaryRate,
                CASE WHEN S.DayStd > 0 THEN S.DayStd ELSE ISNULL((SELECT TOP 1 DayStd FROM HR_tblSetup WHERE IsActive = 1), 26) END AS WorkDayRA,
                ISNULL((SELECT SUM(D.WorkDay) FROM HT_tblTimeSheetDetail D INNER JOIN HT_tblTimeSheet T ON T.MRowID = D.MRowID
                    WHERE T.PeriodID = @PeriodID AND CONVERT(datetime, T.WorkDate) <= @AdvanceDate AND D.EmpRowID = S.EmpRowID), 0) AS WorkDayWR
            FROM HR_ftEmployeeSalary(@AdvanceDate) S INNER JOIN HR_ftEmployeeJob(@PeriodID) J ON J.EmpRowID = S.EmpRowID
            WHERE J.BranchID = @BranchID) X
            INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = X.EmpRowID
        WHERE E.QuitID <= 'Q02' AND X.WorkDayWR > 0
        ORDER BY E.EmployeeID
    ELSE
        SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, CONVERT(nvarchar(50), NULL) AS MRowID, M.EmpRowID, M.WorkDay AS WorkDayWR,
            M.DayStd AS WorkDayRA, M.IncomeNET - ISNULL((SELECT SUM(D.PaymentAmt) FROM HP_tblSalaryPaymentDetail D
                INNER JOIN HP_tblSalaryPayment P ON P.MRowID = D.MRowID WHERE P.PeriodID = @PeriodID AND P.IsAdvance = 1 AND D.EmpRowID = M.EmpRowID), 0)
            AS PaymentAmt, CONVERT(nvarchar(500), NULL) AS Remarks, E.EmployeeID, E.EmployeeName
        FROM HP_tblSalaryMaster M INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = M.EmpRowID
        WHERE M.PeriodID = @PeriodID AND M.BranchID = @BranchID
        ORDER BY E.EmployeeID
END
GO
------------------------------------------------------------------------------------------------------------------------
-- Payroll reports: each reads the payroll rows of the periods (HP_ftSalaryMaster) of the branches and departments saved
-- under @SessionID, fills #rpt and hands it to HR_spReportOut (z<OutputName><TempName>). The timekeeping of db/HT.sql
-- holds days and overtime hours only, so the night-shift and Sunday/holiday parts (@IsON, @IsOW) and the paid-leave
-- choice (@iShift) add nothing.
------------------------------------------------------------------------------------------------------------------------
CREATE FUNCTION HP_ftSalaryMaster (@SessionID nvarchar(50), @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @EmployeeID nvarchar(50))
RETURNS TABLE
AS
RETURN (
    SELECT M.*, E.EmployeeID, E.EmployeeName, E.QuitID, E.BankID, E.BankNo, E.IsPaidBank, D.DepartmentName, T.JobTitleName
    FROM HP_tblSalaryMaster M INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = M.EmpRowID
        LEFT JOIN AP_tblDepartmentList D ON D.DepartmentID = M.DepartmentID LEFT JOIN HC_tblJobTitleList T ON T.JobTitleID = M.JobTitleID
    WHERE M.PeriodID BETWEEN @PeriodID1 AND @PeriodID2 AND E.EmployeeID LIKE ISNULL(@EmployeeID, '%')
        AND M.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND M.DepartmentID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'DepartmentID')
)
GO
-- PY21: the salary sheet, one row an employee with every part of the pay.
CREATE PROCEDURE HP_rptItemSalary @PeriodID nvarchar(7), @EmployeeID nvarchar(50) = '%', @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT PeriodID, BranchID, DepartmentID, DepartmentName, EmployeeID, EmployeeName, JobTitleName, BasicSalary, SalaryRate, DayStd, WorkDay,
        OTHour, SalaryOH, SalaryOT, SalaryBonus, SalaryPrivate, AllowanceAmt, IncomeGross, InsurAmt, UnionAmt, PITAmt, ExceptionAmt, IncomeNET,
        AdvanceAmt, PaymentAmt
    INTO #rpt
    FROM HP_ftSalaryMaster(@SessionID, @PeriodID, @PeriodID, @EmployeeID)
    ORDER BY DepartmentID, EmployeeID
    EXEC HR_spReportOut @OutputName, '_HP_tmpItemSalary'
END
GO
-- PY22: time salary, by employee (@iOption 1) or by timesheet day (2).
CREATE PROCEDURE HP_rptItemTime @PeriodID nvarchar(7), @EmployeeID nvarchar(50) = '%', @iOption tinyint = 1, @SessionID nvarchar(50),
    @OutputName nvarchar(100)
AS
BEGIN
    IF @iOption = 2
        SELECT M.DepartmentID, M.DepartmentName, M.EmployeeID, M.EmployeeName, T.WorkDate, D.WorkDay, D.WorkHour, D.OTHour,
            ROUND(M.BasicSalary * M.SalaryRate / 100 / M.DayStd * D.WorkDay, 0) AS SalaryOH,
            ROUND(M.BasicSalary * M.SalaryRate / 100 / M.DayStd / M.WorkHour * D.OTHour * 1.5, 0) AS SalaryOT
        INTO #rpt2
        FROM HP_ftSalaryMaster(@SessionID, @PeriodID, @PeriodID, @EmployeeID) M INNER JOIN HT_tblTimeSheetDetail D ON D.EmpRowID = M.EmpRowID
            INNER JOIN HT_tblTimeSheet T ON T.MRowID = D.MRowID AND T.PeriodID = @PeriodID
        WHERE M.DayStd > 0 AND M.WorkHour > 0
        ORDER BY M.DepartmentID, M.EmployeeID, T.WorkDate
    ELSE
        SELECT DepartmentID, DepartmentName, EmployeeID, EmployeeName, BasicSalary, SalaryRate, DayStd, WorkDay, OTHour, SalaryOH, SalaryOT,
            SalaryBonus, SalaryOH + SalaryOT + SalaryBonus AS SalaryTime
        INTO #rpt
        FROM HP_ftSalaryMaster(@SessionID, @PeriodID, @PeriodID, @EmployeeID)
        ORDER BY DepartmentID, EmployeeID
    IF @iOption = 2 EXEC HR_spReportOut @OutputName, '_HP_tmpItemTime', '#rpt2'
    ELSE EXEC HR_spReportOut @OutputName, '_HP_tmpItemTime'
END
GO
-- PY23: piece-rate salary, by employee (@iOption 1) or by employee and item (2), at the approved prices of the branch.
CREATE PROCEDURE HP_rptItemPrivate @PeriodID nvarchar(7), @EmployeeID nvarchar(50) = '%', @iOption tinyint = 1, @SessionID nvarchar(50),
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT M.DepartmentID, M.DepartmentName, M.EmployeeID, M.EmployeeName, D.ItemID, I.ItemName, SUM(D.Quantity) AS Quantity,
        ISNULL((SELECT TOP 1 P.PriceOH FROM HT_tblItemPriceDetail P INNER JOIN HT_tblItemPrice H ON H.MRowID = P.MRowID
            WHERE P.ItemID = D.ItemID AND H.BranchID = M.BranchID AND H.iApp >= 2 AND H.PeriodID1 <= @PeriodID AND H.PeriodID2 >= @PeriodID
            ORDER BY H.PriceDate DESC), 0) AS Price
    INTO #Item
    FROM HP_ftSalaryMaster(@SessionID, @PeriodID, @PeriodID, @EmployeeID) M INNER JOIN HT_tblItemPrivateDetail D ON D.EmpRowID = M.EmpRowID
        INNER JOIN HT_tblItemPrivate T ON T.MRowID = D.MRowID AND T.PeriodID = @PeriodID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    GROUP BY M.DepartmentID, M.DepartmentName, M.EmployeeID, M.EmployeeName, M.BranchID, D.ItemID, I.ItemName
    IF @iOption = 2
        SELECT DepartmentID, DepartmentName, EmployeeID, EmployeeName, ItemID, ItemName, Quantity, Price, ROUND(Quantity * Price, 0) AS Amount
        INTO #rpt2 FROM #Item ORDER BY DepartmentID, EmployeeID, ItemID
    ELSE
        SELECT DepartmentID, DepartmentName, EmployeeID, EmployeeName, SUM(Quantity) AS Quantity, SUM(ROUND(Quantity * Price, 0)) AS Amount
        INTO #rpt FROM #Item GROUP BY DepartmentID, DepartmentName, EmployeeID, EmployeeName ORDER BY DepartmentID, EmployeeID
    IF @iOption = 2 EXEC HR_spReportOut @OutputName, '_HP_tmpItemPrivate', '#rpt2'
    ELSE EXEC HR_spReportOut @OutputName, '_HP_tmpItemPrivate'
END
GO
-- PY25: time and piece-rate salary, by department (@iOption 1) or by employee (2).
CREATE PROCEDURE HP_rptSalaryCalc @PeriodID nvarchar(7), @EmployeeID nvarchar(50) = '%', @iOption tinyint = 1, @SessionID nvarchar(50),
    @OutputName nvarchar(100)
AS
BEGIN
    IF @iOption = 2
        SELECT DepartmentID, DepartmentName, EmployeeID, EmployeeName, WorkDay, SalaryOH + SalaryOT + SalaryBonus AS SalaryTime, SalaryPrivate,
            AllowanceAmt, IncomeGross
        INTO #rpt2 FROM HP_ftSalaryMaster(@SessionID, @PeriodID, @PeriodID, @EmployeeID) ORDER BY DepartmentID, EmployeeID
    ELSE
        SELECT DepartmentID, DepartmentName, COUNT(*) AS iEmployee, SUM(WorkDay) AS WorkDay, SUM(SalaryOH + SalaryOT + SalaryBonus) AS SalaryTime,
            SUM(SalaryPrivate) AS SalaryPrivate, SUM(AllowanceAmt) AS AllowanceAmt, SUM(IncomeGross) AS IncomeGross
        INTO #rpt FROM HP_ftSalaryMaster(@SessionID, @PeriodID, @PeriodID, @EmployeeID)
        GROUP BY DepartmentID, DepartmentName ORDER BY DepartmentID
    IF @iOption = 2 EXEC HR_spReportOut @OutputName, '_HP_tmpSalaryCalc', '#rpt2'
    ELSE EXEC HR_spReportOut @OutputName, '_HP_tmpSalaryCalc'
END
GO
-- PY24: payslips: the pay (..._HP_tmpItemPayslip), the allowances (A), the deductions (X) and the payments (P).
CREATE PROCEDURE HP_rptItemPayslip @PeriodID nvarchar(7), @EmployeeID nvarchar(50) = '%', @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT PeriodID, EmpRowID, BranchID, DepartmentID, DepartmentName, EmployeeID, EmployeeName, JobTitleName, BasicSalary, InsurSalary,
        SalaryRate, DayStd, WorkDay, OTHour, SalaryOH, SalaryOT, SalaryBonus, SalaryPrivate, AllowanceAmt, IncomeGross, InsurAmt, UnionAmt,
        PITAmt, ExceptionAmt, IncomeNET, AdvanceAmt, PaymentAmt
    INTO #Slip
    FROM HP_ftSalaryMaster(@SessionID, @PeriodID, @PeriodID, @EmployeeID)
    SELECT * INTO #rpt FROM #Slip ORDER BY DepartmentID, EmployeeID
    EXEC HR_spReportOut @OutputName, '_HP_tmpItemPayslip'
    SELECT S.EmployeeID, A.AllowanceID, L.AllowanceName, L.PrintID, SUM(D.AllowanceAmt) AS AllowanceAmt
    INTO #rptA
    FROM #Slip S INNER JOIN HP_tblAllowanceDetail D ON D.EmpRowID = S.EmpRowID INNER JOIN HP_tblAllowance A ON A.MRowID = D.MRowID AND A.PeriodID = @PeriodID
        INNER JOIN HR_tblAllowanceList L ON L.AllowanceID = A.AllowanceID
    WHERE ISNULL(L.PrintID, '') <> 'BL'
    GROUP BY S.EmployeeID, A.AllowanceID, L.AllowanceName, L.PrintID ORDER BY S.EmployeeID, A.AllowanceID
    EXEC HR_spReportOut @OutputName, '_HP_tmpItemPayslipA', '#rptA'
    SELECT S.EmployeeID, A.AllowanceID, L.AllowanceName, SUM(D.AllowanceAmt) AS AllowanceAmt
    INTO #rptX
    FROM #Slip S INNER JOIN HP_tblAllowanceDetail D ON D.EmpRowID = S.EmpRowID INNER JOIN HP_tblAllowance A ON A.MRowID = D.MRowID AND A.PeriodID = @PeriodID
        INNER JOIN HR_tblAllowanceList L ON L.AllowanceID = A.AllowanceID
    WHERE L.PrintID = 'BL'
    GROUP BY S.EmployeeID, A.AllowanceID, L.AllowanceName ORDER BY S.EmployeeID, A.AllowanceID
    EXEC HR_spReportOut @OutputName, '_HP_tmpItemPayslipX', '#rptX'
    SELECT S.EmployeeID, P.PaymentID, P.PaymentDate, P.IsAdvance, D.PaymentAmt
    INTO #rptP
    FROM #Slip S INNER JOIN HP_tblSalaryPaymentDetail D ON D.EmpRowID = S.EmpRowID INNER JOIN HP_tblSalaryPayment P ON P.MRowID = D.MRowID AND P.PeriodID = @PeriodID
    ORDER BY S.EmployeeID, P.PaymentDate
    EXEC HR_spReportOut @OutputName, '_HP_tmpItemPayslipP', '#rptP'
END
GO
-- The payment lines of @PeriodID, advances (@IsAdvance 1) or the month's pay, of the session's branches and departments.
CREATE PROCEDURE HP_spPaymentLine_rpt @PeriodID nvarchar(7), @IsAdvance bit, @SessionID nvarchar(50), @EmployeeID nvarchar(50), @IsPaidBank tinyint,
    @BankID nvarchar(50), @OutputName nvarchar(100), @TempName nvarchar(100)
AS
BEGIN
    SELECT J.BranchID, J.DepartmentID, J.DepartmentName, J.EmployeeID, J.EmployeeName, J.BankID, J.BankNo, P.PaymentID, P.PaymentDate,
        P.Payer, D.WorkDayWR, D.WorkDayRA, D.PaymentAmt, D.Remarks
    INTO #rpt
    FROM HP_tblSalaryPayment P INNER JOIN HP_tblSalaryPaymentDetail D ON D.MRowID = P.MRowID
        INNER JOIN HR_ftSessionJob(@SessionID, @PeriodID) J ON J.EmpRowID = D.EmpRowID
    WHERE P.PeriodID = @PeriodID AND P.IsAdvance = @IsAdvance AND J.EmployeeID LIKE @EmployeeID
        AND (@IsPaidBank = 2 OR J.IsPaidBank = @IsPaidBank) AND ISNULL(J.BankID, '') LIKE @BankID
    ORDER BY J.DepartmentID, J.EmployeeID, P.PaymentDate
    EXEC HR_spReportOut @OutputName, @TempName
END
GO
-- PY05: paid through the bank @BankID; PY11: paid in cash; PY06: the advances.
CREATE PROCEDURE HP_rptBankPayment @PeriodID nvarchar(7), @BankID nvarchar(50) = '%', @IsAdvance bit = 0, @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
    EXEC HP_spPaymentLine_rpt @PeriodID, @IsAdvance, @SessionID, '%', 1, @BankID, @OutputName, '_HP_tmpBankPayment'
GO
CREATE PROCEDURE HP_rptCashPayment @PeriodID nvarchar(7), @IsAdvance bit = 0, @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
    EXEC HP_spPaymentLine_rpt @PeriodID, @IsAdvance, @SessionID, '%', 0, '%', @OutputName, '_HP_tmpCashPayment'
GO
CREATE PROCEDURE HP_rptAdvance @PeriodID nvarchar(7), @EmployeeID nvarchar(50) = '%', @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
    EXEC HP_spPaymentLine_rpt @PeriodID, 1, @SessionID, @EmployeeID, 2, '%', @OutputName, '_HP_tmpAdvance'
GO
-- PY07 (@PrintID PC), PY08 (BL) and the bonus list (TG, from @PeriodID1 to @PeriodID2): the allowance lines of
-- @AllowanceID, summed by employee and allowance (@iOption 1) or line by line (2), into ..._HP_rptAllowance<iOption>.
CREATE PROCEDURE HP_rptAllowance @SessionID nvarchar(50), @PeriodID nvarchar(7) = NULL, @PeriodID1 nvarchar(7) = NULL, @PeriodID2 nvarchar(7) = NULL,
    @EmployeeID nvarchar(50) = '%', @AllowanceID nvarchar(50) = '%', @PrintID nvarchar(50), @iOption tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SET @PeriodID1 = ISNULL(@PeriodID1, @PeriodID)
    SET @PeriodID2 = ISNULL(@PeriodID2, @PeriodID)
    SELECT A.PeriodID, J.DepartmentID, J.DepartmentName, J.EmployeeID, J.EmployeeName, A.AllowanceID, L.AllowanceName, D.AllowanceAmt,
        D.RefDate, D.Remarks
    INTO #Line
    FROM HP_tblAllowance A INNER JOIN HP_tblAllowanceDetail D ON D.MRowID = A.MRowID INNER JOIN HR_tblAllowanceList L ON L.AllowanceID = A.AllowanceID
        INNER JOIN HR_ftSessionJob(@SessionID, @PeriodID2) J ON J.EmpRowID = D.EmpRowID
    WHERE A.PeriodID BETWEEN @PeriodID1 AND @PeriodID2 AND L.PrintID = @PrintID AND A.AllowanceID LIKE ISNULL(@AllowanceID, '%')
        AND J.EmployeeID LIKE ISNULL(@EmployeeID, '%')
    IF @iOption = 2
        SELECT * INTO #rpt2 FROM #Line ORDER BY PeriodID, DepartmentID, EmployeeID, AllowanceID
    ELSE
        SELECT PeriodID, DepartmentID, DepartmentName, EmployeeID, EmployeeName, AllowanceID, AllowanceName, SUM(AllowanceAmt) AS AllowanceAmt
        INTO #rpt FROM #Line GROUP BY PeriodID, DepartmentID, DepartmentName, EmployeeID, EmployeeName, AllowanceID, AllowanceName
        ORDER BY PeriodID, DepartmentID, EmployeeID, AllowanceID
    DECLARE @TempName nvarchar(100)
    SET @TempName = '_HP_rptAllowance' + CONVERT(nvarchar(3), @iOption)
    IF @iOption = 2 EXEC HR_spReportOut @OutputName, @TempName, '#rpt2'
    ELSE EXEC HR_spReportOut @OutputName, @TempName
END
GO
-- PY10: what each employee is still owed for @PeriodID: the net pay less every payment of the period.
CREATE PROCEDURE HP_rptSalaryDebt @PeriodID nvarchar(7), @EmployeeID nvarchar(50) = '%', @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT M.DepartmentID, M.DepartmentName, M.EmployeeID, M.EmployeeName, M.IncomeNET, X.PaidAmt, M.IncomeNET - X.PaidAmt AS DebtAmt
    INTO #rpt
    FROM HP_ftSalaryMaster(@SessionID, @PeriodID, @PeriodID, @EmployeeID) M
        INNER JOIN (SELECT Y.EmpRowID, ISNULL((SELECT SUM(D.PaymentAmt) FROM HP_tblSalaryPaymentDetail D INNER JOIN HP_tblSalaryPayment P
            ON P.MRowID = D.MRowID WHERE P.PeriodID = @PeriodID AND D.EmpRowID = Y.EmpRowID), 0) AS PaidAmt
            FROM HP_tblSalaryMaster Y WHERE Y.PeriodID = @PeriodID) X ON X.EmpRowID = M.EmpRowID
    ORDER BY M.DepartmentID, M.EmployeeID
    EXEC HR_spReportOut @OutputName, '_HP_tmpSalaryDebt'
END
GO
-- PY97: the salary of the chosen parts (@IsOH shift hours, @IsOT overtime) against the insurance salary.
CREATE PROCEDURE HP_rptSalaryDiff @SessionID nvarchar(50), @PeriodID nvarchar(7), @EmployeeID nvarchar(50) = '%', @iShift tinyint = 1,
    @IsOH bit = 1, @IsOT bit = 0, @IsON bit = 0, @IsOW bit = 0, @OutputName nvarchar(100)
AS
BEGIN
    SELECT DepartmentID, DepartmentName, EmployeeID, EmployeeName, WorkDay, OTHour,
        CASE WHEN @IsOH = 1 THEN SalaryOH ELSE 0 END + CASE WHEN @IsOT = 1 THEN SalaryOT ELSE 0 END AS SalaryAmt, InsurSalary,
        CASE WHEN @IsOH = 1 THEN SalaryOH ELSE 0 END + CASE WHEN @IsOT = 1 THEN SalaryOT ELSE 0 END - InsurSalary AS DiffAmt,
        CONVERT(bit, CASE WHEN CASE WHEN @IsOH = 1 THEN SalaryOH ELSE 0 END + CASE WHEN @IsOT = 1 THEN SalaryOT ELSE 0 END < InsurSalary
            THEN 1 ELSE 0 END) AS IsLess
    INTO #rpt
    FROM HP_ftSalaryMaster(@SessionID, @PeriodID, @PeriodID, @EmployeeID)
    ORDER BY DepartmentID, EmployeeID
    EXEC HR_spReportOut @OutputName, '_HP_tmpSalaryDiff'
END
GO
-- PY98: the payroll of each period from @PeriodID1 to @PeriodID2 by department.
CREATE PROCEDURE HP_rptSalaryAnalysis @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @EmployeeID nvarchar(50) = '%', @SessionID nvarchar(50),
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT PeriodID, DepartmentID, DepartmentName, COUNT(*) AS iEmployee, SUM(IncomeGross) AS IncomeGross, SUM(InsurAmt + UnionAmt) AS InsurAmt,
        SUM(PITAmt) AS PITAmt, SUM(IncomeNET) AS IncomeNET, SUM(IncomeNET) / COUNT(*) AS IncomeNETAvg
    INTO #rpt
    FROM HP_ftSalaryMaster(@SessionID, @PeriodID1, @PeriodID2, @EmployeeID)
    GROUP BY PeriodID, DepartmentID, DepartmentName ORDER BY PeriodID, DepartmentID
    EXEC HR_spReportOut @OutputName, '_HP_tmpSalaryAnalysis'
END
GO
-- PY99 and the 13th-month salary: the chosen parts of each employee's pay over the periods (shift hours, overtime,
-- allowances add; deductions, insurance and the union fee deduct), in total, a month on average (over 12 months
-- with @IsRate12, else over the months paid) and that average times @Rate; @IsWorking keeps those still at work.
CREATE PROCEDURE HP_spSalarySum_rpt @SessionID nvarchar(50), @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @EmployeeID nvarchar(50),
    @IsOH bit, @IsOT bit, @IsPC bit, @IsBL bit, @IsBH bit, @IsCD bit, @IsRate12 bit, @Rate decimal(28, 4), @IsWorking bit,
    @OutputName nvarchar(100), @TempName nvarchar(100)
AS
BEGIN
    SELECT DepartmentID, DepartmentName, EmployeeID, EmployeeName, COUNT(*) AS iMonth,
        SUM(CASE WHEN @IsOH = 1 THEN SalaryOH ELSE 0 END + CASE WHEN @IsOT = 1 THEN SalaryOT ELSE 0 END
            + CASE WHEN @IsPC = 1 THEN AllowanceAmt ELSE 0 END - CASE WHEN @IsBL = 1 THEN ExceptionAmt ELSE 0 END
            - CASE WHEN @IsBH = 1 THEN InsurAmt ELSE 0 END - CASE WHEN @IsCD = 1 THEN UnionAmt ELSE 0 END) AS SalaryAmt
    INTO #Sum
    FROM HP_ftSalaryMaster(@SessionID, @PeriodID1, @PeriodID2, @EmployeeID)
    WHERE @IsWorking = 0 OR QuitID <= 'Q02'
    GROUP BY DepartmentID, DepartmentName, EmployeeID, EmployeeName
    SELECT DepartmentID, DepartmentName, EmployeeID, EmployeeName, iMonth, SalaryAmt,
        ROUND(SalaryAmt / CASE WHEN @IsRate12 = 1 THEN 12 ELSE iMonth END, 0) AS SalaryAVG,
        ROUND(SalaryAmt / CASE WHEN @IsRate12 = 1 THEN 12 ELSE iMonth END * @Rate, 0) AS SalaryRateAmt
    INTO #rpt FROM #Sum ORDER BY DepartmentID, EmployeeID
    EXEC HR_spReportOut @OutputName, @TempName
END
GO
CREATE PROCEDURE HP_rptSalaryAVG @SessionID nvarchar(50), @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @EmployeeID nvarchar(50) = '%',
    @IsOH bit = 1, @IsOT bit = 0, @IsON bit = 0, @IsOW bit = 0, @IsWorking bit = 0, @OutputName nvarchar(100)
AS
    EXEC HP_spSalarySum_rpt @SessionID, @PeriodID1, @PeriodID2, @EmployeeID, @IsOH, @IsOT, 0, 0, 0, 0, 0, 1, @IsWorking, @OutputName, '_HP_tmpSalaryAVG'
GO
CREATE PROCEDURE HP_rptSalaryT13 @SessionID nvarchar(50), @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @EmployeeID nvarchar(50) = '%',
    @Rate decimal(28, 4) = 1, @IsRate12 bit = 1, @IsOH bit = 1, @IsOT bit = 0, @IsON bit = 0, @IsOW bit = 0, @IsPC bit = 0, @IsBL bit = 0,
    @IsBH bit = 0, @IsCD bit = 0, @IsWorking bit = 0, @OutputName nvarchar(100)
AS
    EXEC HP_spSalarySum_rpt @SessionID, @PeriodID1, @PeriodID2, @EmployeeID, @IsOH, @IsOT, @IsPC, @IsBL, @IsBH, @IsCD, @IsRate12, @Rate, @IsWorking,
        @OutputName, '_HP_tmpSalaryT13'
GO
