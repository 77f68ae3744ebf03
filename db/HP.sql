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
