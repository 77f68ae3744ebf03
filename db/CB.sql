-- CB: cash and bank (019): the setup Libs JS_CBSetup reads, the vouchers, requests and the cash book.

CREATE TABLE CB_tblSetup (
    IsActive bit NOT NULL DEFAULT 1,
    IsCBLessZero bit NOT NULL DEFAULT 1,
    IsDebtAPLessZero bit NOT NULL DEFAULT 0,
    IsDebtARLessZero bit NOT NULL DEFAULT 0,
    IsAllowOverDP bit NOT NULL DEFAULT 0,
    IsAllowOverDR bit NOT NULL DEFAULT 0,
    IsDPAutoClose bit NOT NULL DEFAULT 0,
    IsDRAutoClose bit NOT NULL DEFAULT 0,
    IsShift bit NOT NULL DEFAULT 0,
    DiscAcctID nvarchar(50) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE CB_spSetup_Save @IsCBLessZero bit, @IsDebtAPLessZero bit, @IsDebtARLessZero bit, @IsAllowOverDP bit, @IsAllowOverDR bit,
    @IsDPAutoClose bit, @IsDRAutoClose bit, @IsShift bit, @DiscAcctID nvarchar(50), @CreatorID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM CB_tblSetup WHERE IsActive = 1) INSERT INTO CB_tblSetup (IsActive) VALUES (1)
    UPDATE CB_tblSetup SET IsCBLessZero = @IsCBLessZero, IsDebtAPLessZero = @IsDebtAPLessZero, IsDebtARLessZero = @IsDebtARLessZero,
        IsAllowOverDP = @IsAllowOverDP, IsAllowOverDR = @IsAllowOverDR, IsDPAutoClose = @IsDPAutoClose, IsDRAutoClose = @IsDRAutoClose,
        IsShift = @IsShift, DiscAcctID = @DiscAcctID, CreatorID = @CreatorID
    WHERE IsActive = 1
END
GO
-- Receipt (DR) and payment (DP) requests: what is to be collected or paid, and on which debts.
CREATE TABLE CB_tblPRRequest (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    DocumentID nvarchar(50) NOT NULL,
    DocumentDate datetime NOT NULL,
    RequestDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NOT NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    Payer nvarchar(250) NULL,
    ProfileID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    PRTypeID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL,
    OrglRate decimal(28, 4) NOT NULL DEFAULT 1,
    OrglAmt decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmt decimal(28, 4) NOT NULL DEFAULT 0,
    VoucherNumber nvarchar(50) NULL,
    AutomaticText nvarchar(50) NULL,
    iApp tinyint NOT NULL DEFAULT 0,
    iStatus tinyint NOT NULL DEFAULT 0,
    iDRDue tinyint NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE CB_tblPRRequestDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NOT NULL,
    DebtID nvarchar(50) NULL,
    RefID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL,
    OrglRate decimal(28, 4) NOT NULL DEFAULT 1,
    VATID nvarchar(50) NULL,
    OrglAmt1 decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmt1 decimal(28, 4) NOT NULL DEFAULT 0,
    OrglAmt2 decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmt2 decimal(28, 4) NOT NULL DEFAULT 0,
    OrglAmt decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmt decimal(28, 4) NOT NULL DEFAULT 0,
    JobID nvarchar(50) NULL,
    CostID nvarchar(50) NULL,
    ACode1ID nvarchar(50) NULL,
    ACode2ID nvarchar(50) NULL,
    ACode3ID nvarchar(50) NULL,
    ACode4ID nvarchar(50) NULL,
    ACode5ID nvarchar(50) NULL,
    InvSeri nvarchar(50) NULL,
    InvNo nvarchar(50) NULL,
    InvDate datetime NULL,
    InvName nvarchar(250) NULL,
    InvAddress nvarchar(500) NULL,
    TaxCode nvarchar(50) NULL,
    InvRemarks nvarchar(500) NULL,
    InvMode nvarchar(50) NULL,
    IsImpInv bit NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
-- Receipt (RV cash, BR bank) and payment (PV cash, BP bank) vouchers; lines may pay requests (DPRMRowID, DPRDRowID).
CREATE TABLE CB_tblPRVoucher (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    DocumentID nvarchar(50) NOT NULL,
    DocumentDate datetime NOT NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NOT NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    Payer nvarchar(250) NULL,
    ProfileID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    PRTypeID nvarchar(50) NULL,
    CashAcctID nvarchar(50) NULL,
    ShiftID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL,
    OrglRate decimal(28, 4) NOT NULL DEFAULT 1,
    OrglAmt decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmt decimal(28, 4) NOT NULL DEFAULT 0,
    VoucherCount int NOT NULL DEFAULT 0,
    VoucherNumber nvarchar(50) NULL,
    BankVoucher nvarchar(50) NULL,
    AutomaticText nvarchar(50) NULL,
    iData tinyint NOT NULL DEFAULT 1,
    iApp tinyint NOT NULL DEFAULT 0,
    iStatus tinyint NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE CB_tblPRVoucherDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NOT NULL,
    DPRMRowID nvarchar(50) NULL,
    DPRDRowID nvarchar(50) NULL,
    OffAcctID1 nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    DebtID nvarchar(50) NULL,
    RefID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL,
    OrglRate decimal(28, 4) NOT NULL DEFAULT 1,
    VATID nvarchar(50) NULL,
    OffAcctID2 nvarchar(50) NULL,
    OrglAmt1 decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmt1 decimal(28, 4) NOT NULL DEFAULT 0,
    OrglAmt2 decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmt2 decimal(28, 4) NOT NULL DEFAULT 0,
    OrglAmt decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmt decimal(28, 4) NOT NULL DEFAULT 0,
    JobID nvarchar(50) NULL,
    CostID nvarchar(50) NULL,
    ACode1ID nvarchar(50) NULL,
    ACode2ID nvarchar(50) NULL,
    ACode3ID nvarchar(50) NULL,
    ACode4ID nvarchar(50) NULL,
    ACode5ID nvarchar(50) NULL,
    InvForm nvarchar(50) NULL,
    InvCode nvarchar(50) NULL,
    InvSeri nvarchar(50) NULL,
    InvNo nvarchar(50) NULL,
    InvDate datetime NULL,
    InvName nvarchar(250) NULL,
    InvAddress nvarchar(500) NULL,
    TaxCode nvarchar(50) NULL,
    InvRemarks nvarchar(500) NULL,
    InvMode nvarchar(50) NULL,
    IsImpInv bit NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
-- The requests and vouchers of the session's branches (JS_Session.Save12, CFID BranchID) matching the caller's clauses
-- (aliases G on the document).
CREATE PROCEDURE CB_spPRRequest_Find @SessionID nvarchar(50), @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT G.* FROM CB_tblPRRequest G' + dbo.AP_fWhere(@Where1, @Where2,
        'G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY G.DocumentDate, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
-- OrglAmtCB: what vouchers have paid of the line (a paid line is locked).
CREATE PROCEDURE CB_spPRRequestDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, ISNULL((SELECT SUM(V.OrglAmt) FROM CB_tblPRVoucherDetail V WHERE V.DPRDRowID = D.RowID), 0) AS OrglAmtCB
    FROM CB_tblPRRequestDetail D WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE PROCEDURE CB_spPRVoucher_Find @SessionID nvarchar(50), @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT G.* FROM CB_tblPRVoucher G' + dbo.AP_fWhere(@Where1, @Where2,
        'G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY G.DocumentDate, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE CB_spPRVoucherDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, CONVERT(BIT, CASE WHEN A.IsDebt = 1 THEN 1 ELSE 0 END) AS IsDebt, CONVERT(BIT, CASE WHEN A.IsCash = 1 THEN 1 ELSE 0 END) AS IsCash
    FROM CB_tblPRVoucherDetail D LEFT JOIN CF_tblAccountList A ON A.AccountID = D.OffAcctID1
    WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- The cash and bank accounts' balances by currency (CB_frmCashBal), from the vouchers.
CREATE PROCEDURE CB_spCashBal_Load
AS
    SELECT V.CashAcctID AS AccountID, A.AccountName, V.OrglID,
        SUM(CASE WHEN V.TransID IN ('RV', 'BR') THEN V.OrglAmt ELSE -V.OrglAmt END) AS OrglBal,
        SUM(CASE WHEN V.TransID IN ('RV', 'BR') THEN V.BaseAmt ELSE -V.BaseAmt END) AS BaseBal
    FROM CB_tblPRVoucher V LEFT JOIN CF_tblAccountList A ON A.AccountID = V.CashAcctID
    GROUP BY V.CashAcctID, A.AccountName, V.OrglID
    ORDER BY V.CashAcctID, V.OrglID
GO
-- The balance of each cash and bank account by currency as the server's CBB step last computed it from the vouchers
-- (receipts RV, BR in; payments PV, BP out).
CREATE TABLE CB_tblCashBal (
    AccountID nvarchar(50) NOT NULL,
    OrglID nvarchar(10) NOT NULL DEFAULT '',
    OrglBal decimal(28, 4) NOT NULL DEFAULT 0,
    BaseBal decimal(28, 4) NOT NULL DEFAULT 0,
    CalcDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE CB_spCashBal_Calc
AS
BEGIN
    DELETE FROM CB_tblCashBal
    INSERT INTO CB_tblCashBal (AccountID, OrglID, OrglBal, BaseBal, CalcDate)
    SELECT CashAcctID, ISNULL(OrglID, ''), SUM(CASE WHEN TransID IN ('RV', 'BR') THEN OrglAmt ELSE -OrglAmt END),
        SUM(CASE WHEN TransID IN ('RV', 'BR') THEN BaseAmt ELSE -BaseAmt END), GETDATE()
    FROM CB_tblPRVoucher
    WHERE (ISNULL(CashAcctID, '') <> '') AND (TransID IN ('RV', 'BR', 'PV', 'BP'))
    GROUP BY CashAcctID, ISNULL(OrglID, '')
END
GO
