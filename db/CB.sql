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
-- IsDebt and IsCash are numbers: the screens test IsDebt > 0.
CREATE PROCEDURE CB_spPRVoucherDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, CASE WHEN A.IsDebt = 1 THEN 1 ELSE 0 END AS IsDebt, CASE WHEN A.IsCash = 1 THEN 1 ELSE 0 END AS IsCash, D.BaseAmt AS BaseAmtAftVAT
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
-- Request and voucher lines being saved, staged under the save's session (the screens' SaveDetail).
CREATE TABLE CB_tblPRRequestDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    SRowID nvarchar(50) NULL,
    DebtID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL,
    OrglRate decimal(28, 4) NULL,
    VATID nvarchar(50) NULL,
    OrglAmt1 decimal(28, 4) NULL,
    BaseAmt1 decimal(28, 4) NULL,
    OrglAmt2 decimal(28, 4) NULL,
    BaseAmt2 decimal(28, 4) NULL,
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
    IsImpInv bit NULL,
    Remarks nvarchar(500) NULL,
    iRow int NULL
)
GO
CREATE TABLE CB_tblPRVoucherDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    SRowID nvarchar(50) NULL,
    DPRMRowID nvarchar(50) NULL,
    DPRDRowID nvarchar(50) NULL,
    OffAcctID1 nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    DebtID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL,
    OrglRate decimal(28, 4) NULL,
    VATID nvarchar(50) NULL,
    OffAcctID2 nvarchar(50) NULL,
    OrglAmt1 decimal(28, 4) NULL,
    BaseAmt1 decimal(28, 4) NULL,
    OrglAmt2 decimal(28, 4) NULL,
    BaseAmt2 decimal(28, 4) NULL,
    OrglAmt decimal(28, 4) NULL,
    BaseAmt decimal(28, 4) NULL,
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
    InvNo nvarchar(250) NULL,
    InvDate datetime NULL,
    InvName nvarchar(250) NULL,
    InvAddress nvarchar(500) NULL,
    TaxCode nvarchar(250) NULL,
    InvRemarks nvarchar(500) NULL,
    InvMode nvarchar(250) NULL,
    IsImpInv bit NULL,
    Remarks nvarchar(500) NULL,
    iRow int NULL
)
GO
CREATE PROCEDURE CB_spPRRequestDetailTmp_Save @SRowID nvarchar(50), @DebtID nvarchar(50), @OrglID nvarchar(10), @OrglRate decimal(28, 4),
    @VATID nvarchar(50), @OrglAmt1 decimal(28, 4), @BaseAmt1 decimal(28, 4), @OrglAmt2 decimal(28, 4), @BaseAmt2 decimal(28, 4),
    @JobID nvarchar(50), @CostID nvarchar(50), @ACode1ID nvarchar(50), @ACode2ID nvarchar(50), @ACode3ID nvarchar(50), @ACode4ID nvarchar(50),
    @ACode5ID nvarchar(50), @InvSeri nvarchar(50), @InvNo nvarchar(50), @InvDate datetime, @InvName nvarchar(250), @InvAddress nvarchar(500),
    @TaxCode nvarchar(50), @InvRemarks nvarchar(500), @InvMode nvarchar(50), @IsImpInv bit, @Remarks nvarchar(500), @iRow int,
    @SessionID nvarchar(50)
AS
    INSERT INTO CB_tblPRRequestDetailTmp (SessionID, SRowID, DebtID, OrglID, OrglRate, VATID, OrglAmt1, BaseAmt1, OrglAmt2, BaseAmt2, JobID,
        CostID, ACode1ID, ACode2ID, ACode3ID, ACode4ID, ACode5ID, InvSeri, InvNo, InvDate, InvName, InvAddress, TaxCode, InvRemarks, InvMode,
        IsImpInv, Remarks, iRow)
    VALUES (@SessionID, @SRowID, @DebtID, @OrglID, @OrglRate, @VATID, @OrglAmt1, @BaseAmt1, @OrglAmt2, @BaseAmt2, @JobID, @CostID, @ACode1ID,
        @ACode2ID, @ACode3ID, @ACode4ID, @ACode5ID, @InvSeri, @InvNo, @InvDate, @InvName, @InvAddress, @TaxCode, @InvRemarks, @InvMode,
        @IsImpInv, @Remarks, @iRow)
GO
-- Saves the request (insert or update) with its lines staged under @SessionID; a line's amount is its two parts, and the
-- empty line the screen keeps last (no debt, no amount) is left out.
CREATE PROCEDURE CB_spPRRequest_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @RequestDate datetime,
    @MemoVN nvarchar(500), @MemoEG nvarchar(500), @OrglID nvarchar(10), @OrglRate decimal(28, 4), @ObjectID nvarchar(50),
    @ProfileID nvarchar(50), @BranchID nvarchar(50), @TransID nvarchar(50), @PRTypeID nvarchar(50), @Payer nvarchar(250),
    @OrglAmt decimal(28, 4), @BaseAmt decimal(28, 4), @VoucherNumber nvarchar(50), @iApp tinyint = 0, @iStatus tinyint = 0,
    @AutomaticText nvarchar(50), @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    DECLARE @PeriodID nvarchar(7)
    SELECT @PeriodID = PeriodID FROM AP_tblPeriodList WHERE (@DocumentDate >= Date1) AND (@DocumentDate < DATEADD(DAY, 1, Date2))
    IF EXISTS (SELECT 1 FROM CB_tblPRRequest WHERE MRowID = @MRowID)
        UPDATE CB_tblPRRequest SET StampID = CONVERT(nvarchar(50), NEWID()), DocumentID = @DocumentID, DocumentDate = @DocumentDate,
            RequestDate = @RequestDate, PeriodID = @PeriodID, TransID = @TransID, MemoVN = @MemoVN, MemoEG = @MemoEG, Payer = @Payer,
            ProfileID = @ProfileID, BranchID = @BranchID, ObjectID = @ObjectID, PRTypeID = @PRTypeID, OrglID = @OrglID, OrglRate = @OrglRate,
            OrglAmt = @OrglAmt, BaseAmt = @BaseAmt, VoucherNumber = @VoucherNumber, iApp = ISNULL(@iApp, 0), iStatus = ISNULL(@iStatus, 0)
        WHERE MRowID = @MRowID
    ELSE
        INSERT INTO CB_tblPRRequest (MRowID, StampID, DocumentID, DocumentDate, RequestDate, PeriodID, TransID, MemoVN, MemoEG, Payer, ProfileID,
            BranchID, ObjectID, PRTypeID, OrglID, OrglRate, OrglAmt, BaseAmt, VoucherNumber, AutomaticText, iApp, iStatus, CreatorID)
        VALUES (@MRowID, CONVERT(nvarchar(50), NEWID()), @DocumentID, @DocumentDate, @RequestDate, @PeriodID, @TransID, @MemoVN, @MemoEG,
            @Payer, @ProfileID, @BranchID, @ObjectID, @PRTypeID, @OrglID, @OrglRate, @OrglAmt, @BaseAmt, @VoucherNumber, @AutomaticText,
            ISNULL(@iApp, 0), ISNULL(@iStatus, 0), @CreatorID)
    DELETE FROM CB_tblPRRequestDetail WHERE MRowID = @MRowID
    INSERT INTO CB_tblPRRequestDetail (RowID, MRowID, DebtID, RefID, OrglID, OrglRate, VATID, OrglAmt1, BaseAmt1, OrglAmt2, BaseAmt2, OrglAmt,
        BaseAmt, JobID, CostID, ACode1ID, ACode2ID, ACode3ID, ACode4ID, ACode5ID, InvSeri, InvNo, InvDate, InvName, InvAddress, TaxCode,
        InvRemarks, InvMode, IsImpInv, Remarks, iRow)
    SELECT CASE WHEN ISNULL(T.SRowID, '') = '' THEN CONVERT(nvarchar(50), NEWID()) ELSE T.SRowID END, @MRowID, T.DebtID, L.DocumentID,
        ISNULL(T.OrglID, @OrglID), ISNULL(T.OrglRate, @OrglRate), T.VATID, ISNULL(T.OrglAmt1, 0), ISNULL(T.BaseAmt1, 0), ISNULL(T.OrglAmt2, 0),
        ISNULL(T.BaseAmt2, 0), ISNULL(T.OrglAmt1, 0) + ISNULL(T.OrglAmt2, 0), ISNULL(T.BaseAmt1, 0) + ISNULL(T.BaseAmt2, 0), T.JobID, T.CostID,
        T.ACode1ID, T.ACode2ID, T.ACode3ID, T.ACode4ID, T.ACode5ID, T.InvSeri, T.InvNo, T.InvDate, T.InvName, T.InvAddress, T.TaxCode,
        T.InvRemarks, T.InvMode, ISNULL(T.IsImpInv, 0), T.Remarks, T.iRow
    FROM CB_tblPRRequestDetailTmp T LEFT JOIN DM_tblDebtList L ON L.DebtID = T.DebtID
    WHERE (T.SessionID = @SessionID) AND (ISNULL(T.DebtID, '') <> '' OR ISNULL(T.BaseAmt1, 0) + ISNULL(T.BaseAmt2, 0) <> 0)
    DELETE FROM CB_tblPRRequestDetailTmp WHERE SessionID = @SessionID
    EXEC GJ_spJournalEntry_Post @MRowID, @DocumentDate, @DocumentDate, 0
END
GO
CREATE PROCEDURE CB_spPRRequest_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM CB_tblPRRequestDetail WHERE MRowID = @MRowID
    DELETE FROM CB_tblPRRequest WHERE MRowID = @MRowID
    EXEC GJ_spJournalEntry_Post @MRowID, '2000-01-01', '2000-01-01', 0
END
GO
CREATE PROCEDURE CB_spPRVoucherDetailTmp_Save @SRowID nvarchar(50), @DPRMRowID nvarchar(50), @DPRDRowID nvarchar(50), @OffAcctID1 nvarchar(50),
    @ObjectID nvarchar(50), @DebtID nvarchar(50), @OrglID nvarchar(10), @OrglRate decimal(28, 4), @VATID nvarchar(50), @OffAcctID2 nvarchar(50),
    @OrglAmt1 decimal(28, 4), @BaseAmt1 decimal(28, 4), @OrglAmt2 decimal(28, 4), @BaseAmt2 decimal(28, 4), @OrglAmt decimal(28, 4),
    @BaseAmt decimal(28, 4), @JobID nvarchar(50), @CostID nvarchar(50), @ACode1ID nvarchar(50), @ACode2ID nvarchar(50), @ACode3ID nvarchar(50),
    @ACode4ID nvarchar(50), @ACode5ID nvarchar(50), @InvForm nvarchar(50), @InvCode nvarchar(50), @InvSeri nvarchar(50), @InvNo nvarchar(250),
    @InvDate datetime, @InvName nvarchar(250), @InvAddress nvarchar(500), @TaxCode nvarchar(250), @InvRemarks nvarchar(500),
    @InvMode nvarchar(250), @IsImpInv bit, @Remarks nvarchar(500), @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO CB_tblPRVoucherDetailTmp (SessionID, SRowID, DPRMRowID, DPRDRowID, OffAcctID1, ObjectID, DebtID, OrglID, OrglRate, VATID,
        OffAcctID2, OrglAmt1, BaseAmt1, OrglAmt2, BaseAmt2, OrglAmt, BaseAmt, JobID, CostID, ACode1ID, ACode2ID, ACode3ID, ACode4ID, ACode5ID,
        InvForm, InvCode, InvSeri, InvNo, InvDate, InvName, InvAddress, TaxCode, InvRemarks, InvMode, IsImpInv, Remarks, iRow)
    VALUES (@SessionID, @SRowID, @DPRMRowID, @DPRDRowID, @OffAcctID1, @ObjectID, @DebtID, @OrglID, @OrglRate, @VATID, @OffAcctID2, @OrglAmt1,
        @BaseAmt1, @OrglAmt2, @BaseAmt2, @OrglAmt, @BaseAmt, @JobID, @CostID, @ACode1ID, @ACode2ID, @ACode3ID, @ACode4ID, @ACode5ID, @InvForm,
        @InvCode, @InvSeri, @InvNo, @InvDate, @InvName, @InvAddress, @TaxCode, @InvRemarks, @InvMode, @IsImpInv, @Remarks, @iRow)
GO
-- Posts the vouchers dated @Date1..@Date2 (MRowID LIKE @MRowID) to the ledger: a receipt (RV, BR) debits its cash account
-- and credits each line's account (OffAcctID1) and VAT account (OffAcctID2); a payment (PV, BP) the other way round.
CREATE PROCEDURE CB_spPRVoucher_Post @MRowID nvarchar(50) = '%', @Date1 datetime, @Date2 datetime, @iPost tinyint = 1
AS
BEGIN
    SELECT MRowID, StampID, DocumentID, DocumentDate, TransID, PeriodID, BranchID, CONVERT(nvarchar(10), 'CB') AS SystemID, ProfileID, ObjectID,
        OrglID, MemoVN, MemoEG, AutomaticText, CONVERT(datetime, NULL) AS DueDate, iData, iApp, iStatus, IsLocked, CreatorID
    INTO #H FROM CB_tblPRVoucher
    WHERE (MRowID LIKE ISNULL(@MRowID, '%')) AND (DocumentDate >= CONVERT(date, @Date1)) AND (DocumentDate < DATEADD(DAY, 1, CONVERT(date, @Date2)))
    SELECT D.MRowID, D.RowID + '.1' AS RowID, CASE WHEN V.TransID IN ('RV', 'BR') THEN V.CashAcctID ELSE D.OffAcctID1 END AS DrAcctID,
        CASE WHEN V.TransID IN ('RV', 'BR') THEN D.OffAcctID1 ELSE V.CashAcctID END AS CrAcctID, D.ObjectID, D.DebtID, D.BaseAmt1 AS BaseAmt,
        D.OrglAmt1 AS OrglAmt, D.OrglID, D.JobID, D.CostID, D.ACode1ID, D.ACode2ID, D.ACode3ID, D.ACode4ID, D.ACode5ID, D.Remarks, D.iRow * 2 - 1 AS iRow
    INTO #L FROM CB_tblPRVoucher V INNER JOIN CB_tblPRVoucherDetail D ON D.MRowID = V.MRowID
    WHERE V.MRowID IN (SELECT MRowID FROM #H)
    INSERT INTO #L SELECT D.MRowID, D.RowID + '.2', CASE WHEN V.TransID IN ('RV', 'BR') THEN V.CashAcctID ELSE D.OffAcctID2 END,
        CASE WHEN V.TransID IN ('RV', 'BR') THEN D.OffAcctID2 ELSE V.CashAcctID END, D.ObjectID, NULL, D.BaseAmt2, D.OrglAmt2, D.OrglID, D.JobID,
        D.CostID, D.ACode1ID, D.ACode2ID, D.ACode3ID, D.ACode4ID, D.ACode5ID, D.Remarks, D.iRow * 2
    FROM CB_tblPRVoucher V INNER JOIN CB_tblPRVoucherDetail D ON D.MRowID = V.MRowID
    WHERE V.MRowID IN (SELECT MRowID FROM #H)
    EXEC GJ_spJournalEntry_Write
    IF @iPost = 1 EXEC GJ_spJournalEntry_Post @MRowID, @Date1, @Date2, 0
END
GO
-- Saves the voucher (insert or update) with its lines staged under @SessionID, posts it, and closes the requests it pays
-- in full when the setup closes them (IsDRAutoClose for receipts, IsDPAutoClose for payments).
CREATE PROCEDURE CB_spPRVoucher_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @MemoVN nvarchar(500),
    @MemoEG nvarchar(500), @OrglID nvarchar(10), @OrglRate decimal(28, 4), @ObjectID nvarchar(50), @ProfileID nvarchar(50),
    @BranchID nvarchar(50), @TransID nvarchar(50), @CashAcctID nvarchar(50), @PRTypeID nvarchar(50), @Payer nvarchar(250),
    @OrglAmt decimal(28, 4), @BaseAmt decimal(28, 4), @VoucherCount nvarchar(50), @VoucherNumber nvarchar(50), @BankVoucher nvarchar(50),
    @ShiftID nvarchar(50), @iData tinyint, @iApp tinyint, @iStatus tinyint, @AutomaticText nvarchar(50), @CreatorID nvarchar(50),
    @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    DECLARE @PeriodID nvarchar(7), @IsClose bit
    SELECT @PeriodID = PeriodID FROM AP_tblPeriodList WHERE (@DocumentDate >= Date1) AND (@DocumentDate < DATEADD(DAY, 1, Date2))
    IF EXISTS (SELECT 1 FROM CB_tblPRVoucher WHERE MRowID = @MRowID)
        UPDATE CB_tblPRVoucher SET StampID = CONVERT(nvarchar(50), NEWID()), DocumentID = @DocumentID, DocumentDate = @DocumentDate,
            PeriodID = @PeriodID, TransID = @TransID, MemoVN = @MemoVN, MemoEG = @MemoEG, Payer = @Payer, ProfileID = @ProfileID,
            BranchID = @BranchID, ObjectID = @ObjectID, PRTypeID = @PRTypeID, CashAcctID = @CashAcctID, ShiftID = @ShiftID, OrglID = @OrglID,
            OrglRate = @OrglRate, OrglAmt = @OrglAmt, BaseAmt = @BaseAmt, VoucherCount = ISNULL(@VoucherCount, 0), VoucherNumber = @VoucherNumber,
            BankVoucher = @BankVoucher, iData = @iData, iApp = @iApp, iStatus = @iStatus
        WHERE MRowID = @MRowID
    ELSE
        INSERT INTO CB_tblPRVoucher (MRowID, StampID, DocumentID, DocumentDate, PeriodID, TransID, MemoVN, MemoEG, Payer, ProfileID, BranchID,
            ObjectID, PRTypeID, CashAcctID, ShiftID, OrglID, OrglRate, OrglAmt, BaseAmt, VoucherCount, VoucherNumber, BankVoucher,
            AutomaticText, iData, iApp, iStatus, CreatorID)
        VALUES (@MRowID, CONVERT(nvarchar(50), NEWID()), @DocumentID, @DocumentDate, @PeriodID, @TransID, @MemoVN, @MemoEG, @Payer,
            @ProfileID, @BranchID, @ObjectID, @PRTypeID, @CashAcctID, @ShiftID, @OrglID, @OrglRate, @OrglAmt, @BaseAmt, ISNULL(@VoucherCount, 0),
            @VoucherNumber, @BankVoucher, @AutomaticText, @iData, @iApp, @iStatus, @CreatorID)
    DELETE FROM CB_tblPRVoucherDetail WHERE MRowID = @MRowID
    INSERT INTO CB_tblPRVoucherDetail (RowID, MRowID, DPRMRowID, DPRDRowID, OffAcctID1, ObjectID, DebtID, RefID, OrglID, OrglRate, VATID,
        OffAcctID2, OrglAmt1, BaseAmt1, OrglAmt2, BaseAmt2, OrglAmt, BaseAmt, JobID, CostID, ACode1ID, ACode2ID, ACode3ID, ACode4ID, ACode5ID,
        InvForm, InvCode, InvSeri, InvNo, InvDate, InvName, InvAddress, TaxCode, InvRemarks, InvMode, IsImpInv, Remarks, iRow)
    SELECT CASE WHEN ISNULL(T.SRowID, '') = '' THEN CONVERT(nvarchar(50), NEWID()) ELSE T.SRowID END, @MRowID, T.DPRMRowID, T.DPRDRowID,
        T.OffAcctID1, T.ObjectID, T.DebtID, L.DocumentID, ISNULL(T.OrglID, @OrglID), ISNULL(T.OrglRate, @OrglRate), T.VATID, T.OffAcctID2,
        ISNULL(T.OrglAmt1, 0), ISNULL(T.BaseAmt1, 0), ISNULL(T.OrglAmt2, 0), ISNULL(T.BaseAmt2, 0), ISNULL(T.OrglAmt, 0), ISNULL(T.BaseAmt, 0),
        T.JobID, T.CostID, T.ACode1ID, T.ACode2ID, T.ACode3ID, T.ACode4ID, T.ACode5ID, T.InvForm, T.InvCode, T.InvSeri, T.InvNo, T.InvDate,
        T.InvName, T.InvAddress, T.TaxCode, T.InvRemarks, T.InvMode, ISNULL(T.IsImpInv, 0), T.Remarks, T.iRow
    FROM CB_tblPRVoucherDetailTmp T LEFT JOIN DM_tblDebtList L ON L.DebtID = T.DebtID
    WHERE (T.SessionID = @SessionID) AND (ISNULL(T.OffAcctID1, '') <> '' OR ISNULL(T.BaseAmt, 0) <> 0)
    DELETE FROM CB_tblPRVoucherDetailTmp WHERE SessionID = @SessionID
    EXEC CB_spPRVoucher_Post @MRowID, @DocumentDate, @DocumentDate
    SELECT @IsClose = CASE WHEN @TransID IN ('RV', 'BR') THEN IsDRAutoClose ELSE IsDPAutoClose END FROM CB_tblSetup WHERE IsActive = 1
    IF @IsClose = 1
        UPDATE CB_tblPRRequest SET IsClosed = 1
        WHERE MRowID IN (SELECT DPRMRowID FROM CB_tblPRVoucherDetail WHERE MRowID = @MRowID)
            AND NOT EXISTS (SELECT 1 FROM CB_tblPRRequestDetail R WHERE R.MRowID = CB_tblPRRequest.MRowID
                AND R.OrglAmt > ISNULL((SELECT SUM(V.OrglAmt) FROM CB_tblPRVoucherDetail V WHERE V.DPRDRowID = R.RowID), 0))
END
GO
CREATE PROCEDURE CB_spPRVoucher_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM CB_tblPRVoucherDetail WHERE MRowID = @MRowID
    DELETE FROM CB_tblPRVoucher WHERE MRowID = @MRowID
    DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID = @MRowID
    DELETE FROM GJ_tblJournalEntry WHERE MRowID = @MRowID
    DELETE FROM DM_tblDebtList WHERE MRowID = @MRowID
    EXEC GJ_spJournalEntry_Post @MRowID, '2000-01-01', '2000-01-01', 0
END
GO
-- A receipt or payment line for each debt picked under @SessionID (AL_frmDebtBalList), for its balance now, with every
-- column of a voucher line (the screen merges it into its lines).
CREATE PROCEDURE CB_spPRVoucherDetail_DEBT @TransID nvarchar(50), @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, '' AS DPRMRowID, '' AS DPRDRowID, L.DebtAcctID AS OffAcctID1, L.ObjectID, L.DebtID,
        L.DocumentID AS RefID, ISNULL(L.OrglID, S.BaseID) AS OrglID, CONVERT(decimal(28, 4), CASE WHEN L.OrglBal = 0 THEN 1 ELSE L.BaseBal / L.OrglBal END) AS OrglRate,
        ABS(L.OrglBal) AS OrglAmt1, ABS(L.BaseBal) AS BaseAmt1, CONVERT(decimal(28, 4), 0) AS OrglAmt2, CONVERT(decimal(28, 4), 0) AS BaseAmt2,
        ABS(L.OrglBal) AS OrglAmt, ABS(L.BaseBal) AS BaseAmt, CONVERT(nvarchar(500), T.Memo) AS Remarks, 1 AS IsDebt, 0 AS IsCash,
        ABS(L.BaseBal) AS BaseAmtAftVAT, V.VATID, V.OffAcctID2, V.JobID, V.CostID, V.ACode1ID, V.ACode2ID, V.ACode3ID, V.ACode4ID, V.ACode5ID,
        V.InvForm, V.InvCode, V.InvSeri, V.InvNo, V.InvDate, V.InvName, V.InvAddress, V.TaxCode, V.InvRemarks, V.InvMode, V.IsImpInv, V.iRow
    FROM DM_tblDebtBalListTmp T INNER JOIN DM_tblDebtList L ON L.DebtID = T.DebtID LEFT JOIN AP_tblSetup S ON S.IsActive = 1
        LEFT JOIN CB_tblPRVoucherDetail V ON 1 = 0
    WHERE T.SessionID = @SessionID
GO
-- A request line, with every column of one, for each debt picked under @SessionID, for its balance now.
CREATE PROCEDURE CB_spPRRequestDetail_DEBT @TransID nvarchar(50), @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, L.DebtID, L.DocumentID AS RefID, ISNULL(L.OrglID, S.BaseID) AS OrglID,
        CONVERT(decimal(28, 4), CASE WHEN L.OrglBal = 0 THEN 1 ELSE L.BaseBal / L.OrglBal END) AS OrglRate, ABS(L.OrglBal) AS OrglAmt1, ABS(L.BaseBal) AS BaseAmt1,
        CONVERT(decimal(28, 4), 0) AS OrglAmt2, CONVERT(decimal(28, 4), 0) AS BaseAmt2, ABS(L.OrglBal) AS OrglAmt, ABS(L.BaseBal) AS BaseAmt,
        CONVERT(nvarchar(500), T.Memo) AS Remarks, CONVERT(decimal(28, 4), 0) AS OrglAmtCB, R.VATID, R.JobID, R.CostID, R.ACode1ID, R.ACode2ID,
        R.ACode3ID, R.ACode4ID, R.ACode5ID, R.InvSeri, R.InvNo, R.InvDate, R.InvName, R.InvAddress, R.TaxCode, R.InvRemarks, R.InvMode, R.IsImpInv,
        R.iRow
    FROM DM_tblDebtBalListTmp T INNER JOIN DM_tblDebtList L ON L.DebtID = T.DebtID LEFT JOIN AP_tblSetup S ON S.IsActive = 1
        LEFT JOIN CB_tblPRRequestDetail R ON 1 = 0
    WHERE T.SessionID = @SessionID
GO
-- The open requests (TransID DR or DP) of an object in one currency, with what vouchers have not yet paid (OrglBal).
CREATE PROCEDURE CB_spPRRequestList_Load @TransID nvarchar(50), @ObjectID nvarchar(50), @OrglID nvarchar(10)
AS
    SELECT R.MRowID, R.DocumentID, R.DocumentDate, R.RequestDate, R.ObjectID, R.PRTypeID, R.Payer, R.VoucherNumber, R.OrglID, R.OrglAmt,
        R.OrglAmt - ISNULL((SELECT SUM(V.OrglAmt) FROM CB_tblPRVoucherDetail V WHERE V.DPRMRowID = R.MRowID), 0) AS OrglBal, R.MemoVN
    FROM CB_tblPRRequest R
    WHERE (R.TransID = @TransID) AND (R.ObjectID = @ObjectID) AND (R.OrglID = @OrglID) AND (R.IsClosed = 0)
        AND R.OrglAmt > ISNULL((SELECT SUM(V.OrglAmt) FROM CB_tblPRVoucherDetail V WHERE V.DPRMRowID = R.MRowID), 0)
    ORDER BY R.RequestDate, R.DocumentID
GO
CREATE PROCEDURE CB_spPRRequestList_Save @SessionID nvarchar(50), @MRowID nvarchar(50)
AS
    INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID) VALUES (@SessionID, 'DPRMRowID', @MRowID)
GO
-- A voucher line, with every column of one, for each unpaid request line of the requests picked under @SessionID
-- (CB_spPRRequestList_Save).
CREATE PROCEDURE CB_spPRVoucherDetail_PRQ @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, R.MRowID AS DPRMRowID, D.RowID AS DPRDRowID, L.DebtAcctID AS OffAcctID1, R.ObjectID,
        D.DebtID, D.RefID, D.OrglID, D.OrglRate, D.VATID, D.OrglAmt - ISNULL(P.OrglAmt, 0) AS OrglAmt1,
        D.BaseAmt - ISNULL(P.BaseAmt, 0) AS BaseAmt1, CONVERT(decimal(28, 4), 0) AS OrglAmt2, CONVERT(decimal(28, 4), 0) AS BaseAmt2,
        D.OrglAmt - ISNULL(P.OrglAmt, 0) AS OrglAmt, D.BaseAmt - ISNULL(P.BaseAmt, 0) AS BaseAmt, D.JobID, D.CostID, D.ACode1ID, D.ACode2ID,
        D.ACode3ID, D.ACode4ID, D.ACode5ID, D.InvSeri, D.InvNo, D.InvDate, D.InvName, D.InvAddress, D.TaxCode, D.Remarks,
        CASE WHEN ISNULL(D.DebtID, '') = '' THEN 0 ELSE 1 END AS IsDebt, 0 AS IsCash, D.BaseAmt - ISNULL(P.BaseAmt, 0) AS BaseAmtAftVAT,
        V.OffAcctID2, V.InvForm, V.InvCode, D.InvRemarks, D.InvMode, D.IsImpInv, D.iRow
    FROM AP_tblSessionList S INNER JOIN CB_tblPRRequest R ON R.MRowID = S.CodeID
        INNER JOIN CB_tblPRRequestDetail D ON D.MRowID = R.MRowID
        LEFT JOIN DM_tblDebtList L ON L.DebtID = D.DebtID
        LEFT JOIN (SELECT DPRDRowID, SUM(OrglAmt) AS OrglAmt, SUM(BaseAmt) AS BaseAmt FROM CB_tblPRVoucherDetail GROUP BY DPRDRowID) P
            ON P.DPRDRowID = D.RowID
        LEFT JOIN CB_tblPRVoucherDetail V ON 1 = 0
    WHERE (S.SessionID = @SessionID) AND (S.CFID = 'DPRMRowID') AND (D.OrglAmt > ISNULL(P.OrglAmt, 0))
    ORDER BY R.DocumentID, D.iRow
GO
-- The unpaid lines of the request numbered @DPRID (its barcode), as CB_spPRVoucherDetail_PRQ.
CREATE PROCEDURE CB_spPRVoucherDetail_BC @DPRID nvarchar(50)
AS
BEGIN
    DECLARE @SessionID nvarchar(50)
    SET @SessionID = CONVERT(nvarchar(50), NEWID())
    INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID)
    SELECT @SessionID, 'DPRMRowID', MRowID FROM CB_tblPRRequest WHERE DocumentID = @DPRID AND IsClosed = 0
    EXEC CB_spPRVoucherDetail_PRQ @SessionID
    DELETE FROM AP_tblSessionList WHERE SessionID = @SessionID
END
GO
-- The balance of a cash account in one currency in the vouchers' data book (@iData 2: both books), leaving out voucher
-- @MRowID (CashBal.RateGet).
CREATE PROCEDURE CB_spCashBal_Rate @MRowID nvarchar(50), @AccountID nvarchar(50), @OrglID nvarchar(10), @iData tinyint
AS
    SELECT ISNULL(SUM(D.OrglDebit - D.OrglCredit), 0) AS OrglBal, ISNULL(SUM(D.Debit - D.Credit), 0) AS BaseBal
    FROM GJ_tblJournalEntryDetail D INNER JOIN GJ_tblJournalEntry G ON G.MRowID = D.MRowID
    WHERE (D.AccountID = @AccountID) AND (D.OrglID = @OrglID) AND (D.MRowID <> ISNULL(@MRowID, ''))
        AND (@iData = 2 OR G.iData = 2 OR G.iData = @iData)
GO
-- Revaluation of the cash accounts holding currency @OrglID at rate @OrglRate on @DateBal (CB_frmCashBalAdj): BaseDiff is
-- the book value less the value at the rate; a positive one is paid out (PV, BP), a negative one received (RV, BR).
CREATE PROCEDURE CB_spCashBalAdj_Load @DateBal datetime, @BranchID nvarchar(50), @OrglID nvarchar(10), @OrglRate decimal(28, 4), @iData tinyint
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS MRowID, D.AccountID, MAX(A.AccountName) AS AccountName, SUM(D.OrglDebit - D.OrglCredit) AS OrglBal,
        SUM(D.Debit - D.Credit) AS BaseBal, SUM(D.OrglDebit - D.OrglCredit) * @OrglRate AS BaseNew,
        SUM(D.Debit - D.Credit) - SUM(D.OrglDebit - D.OrglCredit) * @OrglRate AS BaseDiff, CONVERT(nvarchar(50), '') AS TransID,
        CONVERT(nvarchar(50), '') AS PRTypeID, CONVERT(nvarchar(50), '') AS DocumentID, CONVERT(nvarchar(50), '') AS AutomaticText,
        CONVERT(nvarchar(500), '') AS Remarks
    FROM GJ_tblJournalEntryDetail D INNER JOIN GJ_tblJournalEntry G ON G.MRowID = D.MRowID
        INNER JOIN CF_tblAccountList A ON A.AccountID = D.AccountID AND A.IsCash = 1
    WHERE (D.OrglID = @OrglID) AND (G.BranchID = @BranchID) AND (G.DocumentDate < DATEADD(DAY, 1, CONVERT(date, @DateBal)))
        AND (@iData = 2 OR G.iData = 2 OR G.iData = @iData)
    GROUP BY D.AccountID
    HAVING SUM(D.Debit - D.Credit) - SUM(D.OrglDebit - D.OrglCredit) * @OrglRate <> 0
    ORDER BY D.AccountID
GO
CREATE TABLE CB_tblCashBalAdjTmp (
    SessionID nvarchar(50) NOT NULL,
    MRowID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    OrglID nvarchar(10) NULL,
    OrglRate decimal(28, 4) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    TransID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    iData tinyint NULL,
    CashAcctID nvarchar(50) NULL,
    OffAcctID nvarchar(50) NULL,
    BaseDiff decimal(28, 4) NULL,
    PRTypeID nvarchar(50) NULL,
    JobID nvarchar(50) NULL,
    CostID nvarchar(50) NULL,
    ACode1ID nvarchar(50) NULL,
    ACode2ID nvarchar(50) NULL,
    ACode3ID nvarchar(50) NULL,
    ACode4ID nvarchar(50) NULL,
    ACode5ID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    AutomaticText nvarchar(50) NULL
)
GO
CREATE PROCEDURE CB_spCashBalAdjTmp_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @OrglID nvarchar(10),
    @OrglRate decimal(28, 4), @MemoVN nvarchar(500), @MemoEG nvarchar(500), @TransID nvarchar(50), @BranchID nvarchar(50), @iData tinyint,
    @CashAcctID nvarchar(50), @OffAcctID nvarchar(50), @BaseDiff decimal(28, 4), @PRTypeID nvarchar(50), @JobID nvarchar(50),
    @CostID nvarchar(50), @ACode1ID nvarchar(50), @ACode2ID nvarchar(50), @ACode3ID nvarchar(50), @ACode4ID nvarchar(50),
    @ACode5ID nvarchar(50), @Remarks nvarchar(500), @AutomaticText nvarchar(50), @SessionID nvarchar(50)
AS
    INSERT INTO CB_tblCashBalAdjTmp (SessionID, MRowID, DocumentID, DocumentDate, OrglID, OrglRate, MemoVN, MemoEG, TransID, BranchID, iData,
        CashAcctID, OffAcctID, BaseDiff, PRTypeID, JobID, CostID, ACode1ID, ACode2ID, ACode3ID, ACode4ID, ACode5ID, Remarks, AutomaticText)
    VALUES (@SessionID, @MRowID, @DocumentID, @DocumentDate, @OrglID, @OrglRate, @MemoVN, @MemoEG, @TransID, @BranchID, @iData, @CashAcctID,
        @OffAcctID, @BaseDiff, @PRTypeID, @JobID, @CostID, @ACode1ID, @ACode2ID, @ACode3ID, @ACode4ID, @ACode5ID, @Remarks, @AutomaticText)
GO
-- One voucher a revalued account staged under @SessionID: it moves the base amount only (no currency), between the cash
-- account and the gain or loss account OffAcctID.
CREATE PROCEDURE CB_spCashBalAdj_Save @SessionID nvarchar(50), @DocumentDate datetime, @CreatorID nvarchar(50)
AS
BEGIN
    DECLARE @PeriodID nvarchar(7)
    SELECT @PeriodID = PeriodID FROM AP_tblPeriodList WHERE (@DocumentDate >= Date1) AND (@DocumentDate < DATEADD(DAY, 1, Date2))
    INSERT INTO CB_tblPRVoucher (MRowID, StampID, DocumentID, DocumentDate, PeriodID, TransID, MemoVN, MemoEG, BranchID, PRTypeID, CashAcctID,
        OrglID, OrglRate, OrglAmt, BaseAmt, AutomaticText, iData, iApp, CreatorID)
    SELECT MRowID, CONVERT(nvarchar(50), NEWID()), DocumentID, @DocumentDate, @PeriodID, TransID, MemoVN, MemoEG, BranchID, PRTypeID,
        CashAcctID, OrglID, OrglRate, 0, ABS(BaseDiff), AutomaticText, ISNULL(iData, 1), 2, @CreatorID
    FROM CB_tblCashBalAdjTmp WHERE SessionID = @SessionID AND ISNULL(BaseDiff, 0) <> 0
    INSERT INTO CB_tblPRVoucherDetail (RowID, MRowID, OffAcctID1, OrglID, OrglRate, OrglAmt1, BaseAmt1, OrglAmt, BaseAmt, JobID, CostID,
        ACode1ID, ACode2ID, ACode3ID, ACode4ID, ACode5ID, Remarks, iRow)
    SELECT CONVERT(nvarchar(50), NEWID()), MRowID, OffAcctID, OrglID, OrglRate, 0, ABS(BaseDiff), 0, ABS(BaseDiff), JobID, CostID, ACode1ID,
        ACode2ID, ACode3ID, ACode4ID, ACode5ID, ISNULL(Remarks, MemoVN), 1
    FROM CB_tblCashBalAdjTmp WHERE SessionID = @SessionID AND ISNULL(BaseDiff, 0) <> 0
    DELETE FROM CB_tblCashBalAdjTmp WHERE SessionID = @SessionID
    EXEC CB_spPRVoucher_Post '%', @DocumentDate, @DocumentDate
END
GO
-- CBY01, CBY02, CBY03 (and the drill-down CBR, CBP): the lines of the picked cash accounts (CFID CashAcctID, IsCash) from
-- @Date1 to @Date2 with objects like @ObjectID: money received (Debit) or paid (Credit), by the account it came from or went
-- to (AccountID) and the cash account (CashAcctID). @iKind 1 receipts, 2 payments, 0 both.
CREATE PROCEDURE CB_rptJournalPR @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @iData tinyint,
    @OutputName nvarchar(100), @iKind tinyint = 0, @Name nvarchar(100) = '_CB_tmpJournalPR'
AS
BEGIN
    SELECT L.DocumentDate, L.DocumentID, L.TransID, L.MRowID, L.MemoVN, L.ObjectID, O.ObjectName, L.AccountID AS CashAcctID,
        L.OffsetID AS AccountID, B.AccountName, L.Debit, L.Credit, L.Remarks
    INTO #R FROM dbo.GJ_ftLedger(@SessionID, @Date1, @Date2, @iData) L INNER JOIN CF_tblAccountList A ON A.AccountID = L.AccountID AND A.IsCash = 1
        LEFT JOIN CF_tblAccountList B ON B.AccountID = L.OffsetID LEFT JOIN CF_tblObjectList O ON O.ObjectID = L.ObjectID
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'CashAcctID')
        AND ISNULL(L.ObjectID, '') LIKE ISNULL(NULLIF(@ObjectID, ''), '%')
        AND ((@iKind <> 2 AND L.Debit <> 0) OR (@iKind <> 1 AND L.Credit <> 0))
    ORDER BY L.DocumentDate, L.DocumentID, L.iRow
    EXEC GJ_spReportOut @OutputName, @Name
END
GO
CREATE PROCEDURE CB_rptJournalReceipt @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @iData tinyint,
    @OutputName nvarchar(100)
AS
    EXEC CB_rptJournalPR @SessionID, @Date1, @Date2, @ObjectID, @iData, @OutputName, 1, '_CB_tmpJournalReceipt'
GO
CREATE PROCEDURE CB_rptJournalPayment @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @iData tinyint,
    @OutputName nvarchar(100)
AS
    EXEC CB_rptJournalPR @SessionID, @Date1, @Date2, @ObjectID, @iData, @OutputName, 2, '_CB_tmpJournalPayment'
GO
-- CBY06: the vouchers of the picked cash accounts from @Date1 to @Date2 by their reason of receipt or payment (PRTypeID like
-- @PRTypeID): what was received and what was paid.
CREATE PROCEDURE CB_rptCashPRType @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @PRTypeID nvarchar(50), @iData tinyint,
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT ISNULL(V.PRTypeID, '') AS PRTypeID, P.PRTypeName, L.DocumentDate, L.DocumentID, L.TransID, L.MemoVN, V.ObjectID, L.AccountID AS CashAcctID,
        SUM(L.Debit) AS Receipt, SUM(L.Credit) AS Payment
    INTO #R FROM dbo.GJ_ftLedger(@SessionID, @Date1, @Date2, @iData) L INNER JOIN CB_tblPRVoucher V ON V.MRowID = L.MRowID AND V.CashAcctID = L.AccountID
        LEFT JOIN CF_tblPRTypeList P ON P.PRTypeID = V.PRTypeID
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'CashAcctID')
        AND ISNULL(V.PRTypeID, '') LIKE ISNULL(NULLIF(@PRTypeID, ''), '%')
    GROUP BY ISNULL(V.PRTypeID, ''), P.PRTypeName, L.DocumentDate, L.DocumentID, L.TransID, L.MemoVN, V.ObjectID, L.AccountID
    ORDER BY 1, 3, 4
    EXEC GJ_spReportOut @OutputName, '_CB_tmpCashPRType'
END
GO
-- CBY11 (and the drill-down CBL): the cash book of each picked cash account and currency: its balance before @Date1 (BaseBal,
-- OrglBal), one row a document (CashLedger1) or a line with its offset account (CashLedger2) and the running balances.
CREATE PROCEDURE CB_rptCashLedger1 @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @iData tinyint, @OutputName nvarchar(100),
    @iOption tinyint = 1
AS
BEGIN
    SELECT L.AccountID, ISNULL(L.OrglID, '') AS OrglID, SUM(L.Debit - L.Credit) AS BaseBal, SUM(L.OrglDebit - L.OrglCredit) AS OrglBal INTO #O
    FROM dbo.GJ_ftLedger(@SessionID, '1900-01-01', DATEADD(DAY, -1, @Date1), @iData) L INNER JOIN CF_tblAccountList A ON A.AccountID = L.AccountID AND A.IsCash = 1
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'CashAcctID')
    GROUP BY L.AccountID, ISNULL(L.OrglID, '')
    SELECT L.AccountID, ISNULL(L.OrglID, '') AS OrglID, L.MRowID, CASE WHEN @iOption = 2 THEN L.RowID ELSE L.MRowID END AS RowKey, L.DocumentDate,
        L.DocumentID, L.TransID, L.MemoVN, L.MObjectID AS ObjectID, CASE WHEN @iOption = 2 THEN L.OffsetID ELSE NULL END AS OffsetID,
        SUM(L.Debit) AS Debit, SUM(L.Credit) AS Credit, SUM(L.OrglDebit) AS OrglDeb, SUM(L.OrglCredit) AS OrglCrd
    INTO #D FROM dbo.GJ_ftLedger(@SessionID, @Date1, @Date2, @iData) L INNER JOIN CF_tblAccountList A ON A.AccountID = L.AccountID AND A.IsCash = 1
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'CashAcctID')
    GROUP BY L.AccountID, ISNULL(L.OrglID, ''), L.MRowID, CASE WHEN @iOption = 2 THEN L.RowID ELSE L.MRowID END, L.DocumentDate, L.DocumentID,
        L.TransID, L.MemoVN, L.MObjectID, CASE WHEN @iOption = 2 THEN L.OffsetID ELSE NULL END
    INSERT INTO #O SELECT DISTINCT AccountID, OrglID, 0, 0 FROM #D D
    WHERE NOT EXISTS (SELECT 1 FROM #O O WHERE O.AccountID = D.AccountID AND O.OrglID = D.OrglID)
    SELECT O.AccountID, A.AccountName, O.OrglID, O.BaseBal, O.OrglBal, D.MRowID, D.DocumentDate, D.DocumentID, D.TransID, D.MemoVN, D.ObjectID,
        D.OffsetID, ISNULL(D.Debit, 0) AS Debit, ISNULL(D.Credit, 0) AS Credit, ISNULL(D.OrglDeb, 0) AS OrglDeb, ISNULL(D.OrglCrd, 0) AS OrglCrd,
        O.BaseBal + ISNULL(SUM(D.Debit - D.Credit) OVER (PARTITION BY O.AccountID, O.OrglID ORDER BY D.DocumentDate, D.DocumentID, D.RowKey), 0) AS BaseEnd,
        O.OrglBal + ISNULL(SUM(D.OrglDeb - D.OrglCrd) OVER (PARTITION BY O.AccountID, O.OrglID ORDER BY D.DocumentDate, D.DocumentID, D.RowKey), 0) AS OrglEnd
    INTO #R FROM #O O LEFT JOIN #D D ON D.AccountID = O.AccountID AND D.OrglID = O.OrglID LEFT JOIN CF_tblAccountList A ON A.AccountID = O.AccountID
    ORDER BY O.AccountID, O.OrglID, D.DocumentDate, D.DocumentID, D.RowKey
    EXEC GJ_spReportOut @OutputName, '_CB_tmpCashLedger'
END
GO
CREATE PROCEDURE CB_rptCashLedger2 @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @iData tinyint, @OutputName nvarchar(100)
AS
    EXEC CB_rptCashLedger1 @SessionID, @Date1, @Date2, @iData, @OutputName, 2
GO
-- CBY12: each picked cash account and currency: balance before @Date1, receipts, payments and balance at @Date2, in the base
-- currency and in the account's currency.
CREATE PROCEDURE CB_rptCashTrial @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @iData tinyint, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.AccountID, MAX(A.AccountName) AS AccountName, ISNULL(L.OrglID, '') AS OrglID,
        SUM(CASE WHEN L.DocumentDate < CONVERT(date, @Date1) THEN L.Debit - L.Credit ELSE 0 END) AS BaseBal,
        SUM(CASE WHEN L.DocumentDate >= CONVERT(date, @Date1) THEN L.Debit ELSE 0 END) AS Debit,
        SUM(CASE WHEN L.DocumentDate >= CONVERT(date, @Date1) THEN L.Credit ELSE 0 END) AS Credit, SUM(L.Debit - L.Credit) AS BaseEnd,
        SUM(CASE WHEN L.DocumentDate < CONVERT(date, @Date1) THEN L.OrglDebit - L.OrglCredit ELSE 0 END) AS OrglBal,
        SUM(CASE WHEN L.DocumentDate >= CONVERT(date, @Date1) THEN L.OrglDebit ELSE 0 END) AS OrglDeb,
        SUM(CASE WHEN L.DocumentDate >= CONVERT(date, @Date1) THEN L.OrglCredit ELSE 0 END) AS OrglCrd, SUM(L.OrglDebit - L.OrglCredit) AS OrglEnd
    INTO #R FROM dbo.GJ_ftLedger(@SessionID, '1900-01-01', @Date2, @iData) L INNER JOIN CF_tblAccountList A ON A.AccountID = L.AccountID AND A.IsCash = 1
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'CashAcctID')
    GROUP BY L.AccountID, ISNULL(L.OrglID, '')
    ORDER BY 1, 3
    EXEC GJ_spReportOut @OutputName, '_CB_tmpCashTrial'
END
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
