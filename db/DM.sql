-- DM: debts (009): every receivable and payable a document leaves (DebtID), what is still open, and the debt limits of
-- customers; the reports are filled by procedures.
CREATE TABLE DM_tblDebtList (
    DebtID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    TransID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    DueDate datetime NULL,
    BranchID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    DebtAcctID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL,
    OrglRate decimal(28, 4) NOT NULL DEFAULT 1,
    OrglAmt decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmt decimal(28, 4) NOT NULL DEFAULT 0,
    OrglBal decimal(28, 4) NOT NULL DEFAULT 0,
    BaseBal decimal(28, 4) NOT NULL DEFAULT 0,
    MemoVN nvarchar(500) NULL,
    InvNo nvarchar(50) NULL,
    InvDate datetime NULL,
    IsHadDRP bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE DM_tblDebtLimit (
    ObjectID nvarchar(50) NOT NULL PRIMARY KEY,
    DebtLimit decimal(28, 4) NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- The debts picked in AL_frmDebtBalList for the caller's load procedure, under the list's session, with the memo.
CREATE TABLE DM_tblDebtBalListTmp (
    SessionID nvarchar(50) NOT NULL,
    DebtID nvarchar(50) NOT NULL,
    Memo nvarchar(500) NULL
)
GO
-- The open debts of @ObjectID on @CBDate (AL_frmDebtBalList): for a receipt (RV, BR, DR) those owed to us (a debit
-- balance), for a payment (PV, BP, DP) those we owe (a credit balance), for other documents both; balances as amounts.
CREATE PROCEDURE DM_spDebtBalList_Load @TransID nvarchar(50), @BranchID nvarchar(50), @ObjectID nvarchar(50), @DebtAcctID nvarchar(50),
    @CBDate datetime, @iData tinyint
AS
    SELECT L.DebtID, L.DocumentID, L.DocumentDate, L.DueDate, L.DebtAcctID, L.OrglID, L.OrglRate, ABS(L.OrglAmt) AS OrglAmt, ABS(L.BaseAmt) AS BaseAmt,
        ABS(B.OrglBal) AS OrglBal, ABS(B.BaseBal) AS BaseBal, L.MemoVN
    FROM DM_tblDebtList L INNER JOIN (
        SELECT D.DebtID, SUM(D.OrglDebit - D.OrglCredit) AS OrglBal, SUM(D.Debit - D.Credit) AS BaseBal
        FROM GJ_tblJournalEntryDetail D INNER JOIN GJ_tblJournalEntry G ON G.MRowID = D.MRowID
        WHERE (G.DocumentDate < DATEADD(DAY, 1, CONVERT(date, @CBDate))) AND (@iData = 2 OR G.iData = 2 OR G.iData = @iData)
        GROUP BY D.DebtID) B ON B.DebtID = L.DebtID
    WHERE (L.ObjectID = @ObjectID) AND (ISNULL(@BranchID, '') = '' OR L.BranchID = @BranchID) AND (L.DebtAcctID LIKE ISNULL(@DebtAcctID, '%'))
        AND (B.BaseBal <> 0 OR B.OrglBal <> 0)
        AND ((@TransID IN ('RV', 'BR', 'DR') AND B.BaseBal > 0) OR (@TransID IN ('PV', 'BP', 'DP') AND B.BaseBal < 0)
            OR @TransID NOT IN ('RV', 'BR', 'DR', 'PV', 'BP', 'DP'))
    ORDER BY L.DueDate, L.DocumentDate, L.DocumentID
GO
CREATE PROCEDURE DM_spDebtBalList_Save @SessionID nvarchar(50), @DebtID nvarchar(50), @Memo nvarchar(500)
AS
    INSERT INTO DM_tblDebtBalListTmp (SessionID, DebtID, Memo) VALUES (@SessionID, @DebtID, @Memo)
GO
-- The debts picked under @SessionID with their balances now: the line that settles each (GJ_frmJournalEntry's Công nợ).
CREATE PROCEDURE GJ_spJournalEntryDetail_DEBT @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, L.DebtAcctID AS AccountID, L.ObjectID, L.DebtID,
        CASE WHEN L.DebtAcctID LIKE '3%' AND L.BaseBal > 0 OR L.DebtAcctID NOT LIKE '3%' AND L.BaseBal < 0 THEN ABS(L.BaseBal) ELSE 0 END AS Debit,
        CASE WHEN L.DebtAcctID LIKE '3%' AND L.BaseBal < 0 OR L.DebtAcctID NOT LIKE '3%' AND L.BaseBal > 0 THEN ABS(L.BaseBal) ELSE 0 END AS Credit,
        CONVERT(nvarchar(500), T.Memo) AS Remarks
    FROM DM_tblDebtBalListTmp T INNER JOIN DM_tblDebtList L ON L.DebtID = T.DebtID
    WHERE T.SessionID = @SessionID
GO
-- The debts of the session's picked debt accounts (CFID AccountID) and branches, of objects like @ObjectID ('' or '%': all),
-- from the ledger to @Date2: the balance before @Date1 (OpenBal), the debits and credits from @Date1 and the balance at
-- @Date2 (CloseBal), each debit less credit, and the debt's amount as owed (BaseAmt). Every debt report reads them through it.
CREATE FUNCTION DM_ftDebt (@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @iData tinyint, @ObjectID nvarchar(50))
RETURNS TABLE
AS
RETURN (
    SELECT D.DebtID, D.MRowID, D.TransID, D.DocumentID, D.DocumentDate, D.DueDate, D.InvNo, ISNULL(D.InvDate, D.DocumentDate) AS InvDate,
        D.BranchID, D.ObjectID, D.DebtAcctID, D.OrglID, D.OrglAmt, D.BaseAmt, D.MemoVN,
        SUM(CASE WHEN L.DocumentDate < CONVERT(date, @Date1) THEN L.Debit - L.Credit ELSE 0 END) AS OpenBal,
        SUM(CASE WHEN L.DocumentDate >= CONVERT(date, @Date1) THEN L.Debit ELSE 0 END) AS Debit,
        SUM(CASE WHEN L.DocumentDate >= CONVERT(date, @Date1) THEN L.Credit ELSE 0 END) AS Credit,
        SUM(L.Debit - L.Credit) AS CloseBal, SUM(L.OrglDebit - L.OrglCredit) AS OrglBal
    FROM DM_tblDebtList D INNER JOIN dbo.GJ_ftLedger(@SessionID, '1900-01-01', @Date2, @iData) L ON L.DebtID = D.DebtID
    WHERE D.DebtAcctID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID')
        AND ISNULL(D.ObjectID, '') LIKE ISNULL(NULLIF(@ObjectID, ''), '%')
    GROUP BY D.DebtID, D.MRowID, D.TransID, D.DocumentID, D.DocumentDate, D.DueDate, D.InvNo, D.InvDate, D.BranchID, D.ObjectID, D.DebtAcctID,
        D.OrglID, D.OrglAmt, D.BaseAmt, D.MemoVN
)
GO
-- DY11, DY41 (and the drill-down DUE1, DUE2): the debts still open at @Date2 (Bal; for payables, @Sign -1, credit less debit)
-- with the days since the date they are counted from (@iOption 1 the document's date, 2 the invoice's, 3 the due date):
-- iStatus 0 not due, 1 falling due within @iDue days, 2 overdue; iGroup the overdue period of @iDay days it falls in.
CREATE PROCEDURE DM_rptARDebtDue @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @iDue int, @iDay int,
    @iData tinyint, @iOption tinyint, @OutputName nvarchar(100), @Sign int = 1, @Name nvarchar(100) = '_DM_tmpARDebtDue'
AS
BEGIN
    SELECT D.DebtID, D.DocumentID, D.DocumentDate, D.InvNo, D.InvDate, D.DueDate, D.ObjectID, O.ObjectName, D.DebtAcctID, D.MemoVN,
        D.BaseAmt, @Sign * D.CloseBal AS Bal,
        DATEDIFF(DAY, CASE @iOption WHEN 2 THEN D.InvDate WHEN 3 THEN D.DueDate ELSE D.DocumentDate END, @Date2) AS iDays
    INTO #D FROM dbo.DM_ftDebt(@SessionID, '1900-01-01', @Date2, @iData, @ObjectID) D LEFT JOIN CF_tblObjectList O ON O.ObjectID = D.ObjectID
    WHERE @Sign * D.CloseBal > 0
    SELECT *, CASE WHEN iDays > 0 THEN 2 WHEN iDays >= -@iDue THEN 1 ELSE 0 END AS iStatus,
        CASE WHEN iDays > 0 THEN (iDays - 1) / CASE WHEN @iDay > 0 THEN @iDay ELSE 1 END + 1 ELSE 0 END AS iGroup
    INTO #R FROM #D ORDER BY ObjectID, DueDate, DocumentID
    EXEC GJ_spReportOut @OutputName, @Name
END
GO
CREATE PROCEDURE DM_rptAPDebtDue @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @iDue int, @iDay int,
    @iData tinyint, @iOption tinyint, @OutputName nvarchar(100)
AS
    EXEC DM_rptARDebtDue @SessionID, @Date1, @Date2, @ObjectID, @iDue, @iDay, @iData, @iOption, @OutputName, -1, '_DM_tmpAPDebtDue'
GO
-- DY25, DY55: each object's open debts at @Date2 by age (days since the date of @iOption, as DM_rptARDebtDue): not yet due
-- (Age0) and periods of @iDay days (Age1 .. Age3, Age4 older).
CREATE PROCEDURE DM_rptARDebtAged @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @iDay int,
    @iData tinyint, @iOption tinyint, @OutputName nvarchar(100), @Sign int = 1, @Name nvarchar(100) = '_DM_tmpARDebtAged'
AS
BEGIN
    DECLARE @d int
    SET @d = CASE WHEN @iDay > 0 THEN @iDay ELSE 30 END
    SELECT D.ObjectID, @Sign * D.CloseBal AS Bal, DATEDIFF(DAY, CASE @iOption WHEN 2 THEN D.InvDate WHEN 3 THEN D.DueDate ELSE D.DocumentDate END, @Date2) AS iDays
    INTO #D FROM dbo.DM_ftDebt(@SessionID, '1900-01-01', @Date2, @iData, @ObjectID) D
    WHERE D.CloseBal <> 0
    SELECT D.ObjectID, MAX(O.ObjectName) AS ObjectName, SUM(D.Bal) AS Bal,
        SUM(CASE WHEN D.iDays <= 0 THEN D.Bal ELSE 0 END) AS Age0, SUM(CASE WHEN D.iDays > 0 AND D.iDays <= @d THEN D.Bal ELSE 0 END) AS Age1,
        SUM(CASE WHEN D.iDays > @d AND D.iDays <= 2 * @d THEN D.Bal ELSE 0 END) AS Age2,
        SUM(CASE WHEN D.iDays > 2 * @d AND D.iDays <= 3 * @d THEN D.Bal ELSE 0 END) AS Age3, SUM(CASE WHEN D.iDays > 3 * @d THEN D.Bal ELSE 0 END) AS Age4
    INTO #R FROM #D D LEFT JOIN CF_tblObjectList O ON O.ObjectID = D.ObjectID
    GROUP BY D.ObjectID
    ORDER BY D.ObjectID
    EXEC GJ_spReportOut @OutputName, @Name
END
GO
CREATE PROCEDURE DM_rptAPDebtAged @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @iDay int,
    @iData tinyint, @iOption tinyint, @OutputName nvarchar(100)
AS
    EXEC DM_rptARDebtAged @SessionID, @Date1, @Date2, @ObjectID, @iDay, @iData, @iOption, @OutputName, -1, '_DM_tmpAPDebtAged'
GO
-- DY12, DY42: each debt of the period: its balance before @Date1, debits, credits and balance at @Date2. @iOption 1 the debt
-- numbered like @DocumentID, 2 the debts of the invoice numbered like it, whatever their dates; 0 the debts open or moving
-- in the period.
CREATE PROCEDURE DM_rptARDebtTrial @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @DocumentID nvarchar(50),
    @iOption tinyint, @iData tinyint, @OutputName nvarchar(100), @Sign int = 1, @Name nvarchar(100) = '_DM_tmpARDebtTrial'
AS
BEGIN
    IF @iOption > 0 SELECT @Date1 = '1900-01-01', @Date2 = '2999-12-31'
    SELECT D.DebtID, D.DocumentID, D.DocumentDate, D.InvNo, D.InvDate, D.DueDate, D.ObjectID, O.ObjectName, D.DebtAcctID, D.MemoVN,
        D.BaseAmt, @Sign * D.OpenBal AS OpenBal, D.Debit, D.Credit, @Sign * D.CloseBal AS CloseBal
    INTO #R FROM dbo.DM_ftDebt(@SessionID, @Date1, @Date2, @iData, @ObjectID) D LEFT JOIN CF_tblObjectList O ON O.ObjectID = D.ObjectID
    WHERE (D.OpenBal <> 0 OR D.Debit <> 0 OR D.Credit <> 0)
        AND (@iOption = 0 OR (@iOption = 1 AND D.DocumentID LIKE REPLACE(@DocumentID, '*', '%')) OR (@iOption = 2 AND ISNULL(D.InvNo, '') LIKE REPLACE(@DocumentID, '*', '%')))
    ORDER BY D.ObjectID, D.DocumentDate, D.DocumentID
    EXEC GJ_spReportOut @OutputName, @Name
END
GO
CREATE PROCEDURE DM_rptAPDebtTrial @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @DocumentID nvarchar(50),
    @iOption tinyint, @iData tinyint, @OutputName nvarchar(100)
AS
    EXEC DM_rptARDebtTrial @SessionID, @Date1, @Date2, @ObjectID, @DocumentID, @iOption, @iData, @OutputName, -1, '_DM_tmpAPDebtTrial'
GO
-- DY13, DY43: each object's balance before @Date1, debits, credits and balance at @Date2, with the part of that balance overdue
-- by more than @iDay days (counted from the date of @iOption, as DM_rptARDebtDue).
CREATE PROCEDURE DM_rptARObjectTrialWithDue @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @iDay int,
    @iData tinyint, @iOption tinyint, @OutputName nvarchar(100), @Sign int = 1, @Name nvarchar(100) = '_DM_tmpARObjectTrialWithDue'
AS
BEGIN
    SELECT D.ObjectID, MAX(O.ObjectName) AS ObjectName, @Sign * SUM(D.OpenBal) AS OpenBal, SUM(D.Debit) AS Debit, SUM(D.Credit) AS Credit,
        @Sign * SUM(D.CloseBal) AS CloseBal,
        @Sign * SUM(CASE WHEN DATEDIFF(DAY, CASE @iOption WHEN 2 THEN D.InvDate WHEN 3 THEN D.DueDate ELSE D.DocumentDate END, @Date2) > @iDay
            THEN D.CloseBal ELSE 0 END) AS DueBal
    INTO #R FROM dbo.DM_ftDebt(@SessionID, @Date1, @Date2, @iData, @ObjectID) D LEFT JOIN CF_tblObjectList O ON O.ObjectID = D.ObjectID
    GROUP BY D.ObjectID
    HAVING SUM(D.OpenBal) <> 0 OR SUM(D.Debit) <> 0 OR SUM(D.Credit) <> 0
    ORDER BY D.ObjectID
    EXEC GJ_spReportOut @OutputName, @Name
END
GO
CREATE PROCEDURE DM_rptAPObjectTrialWithDue @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @iDay int,
    @iData tinyint, @iOption tinyint, @OutputName nvarchar(100)
AS
    EXEC DM_rptARObjectTrialWithDue @SessionID, @Date1, @Date2, @ObjectID, @iDay, @iData, @iOption, @OutputName, -1, '_DM_tmpAPObjectTrialWithDue'
GO
-- DY14: the receivables open at @Date2 of the sales of salesmen like @SalesmanID (only the user's own documents when @UserID is
-- not '%'), with their overdue days as DM_rptARDebtDue.
CREATE PROCEDURE DM_rptARSalesmanDue @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @SalesmanID nvarchar(50),
    @UserID nvarchar(50), @iDay int, @iData tinyint, @iOption tinyint, @OutputName nvarchar(100)
AS
BEGIN
    SELECT ISNULL(S.SalesmanID, '') AS SalesmanID, D.DebtID, D.DocumentID, D.DocumentDate, D.InvNo, D.DueDate, D.ObjectID, O.ObjectName,
        D.BaseAmt, D.CloseBal AS Bal, DATEDIFF(DAY, CASE @iOption WHEN 2 THEN D.InvDate WHEN 3 THEN D.DueDate ELSE D.DocumentDate END, @Date2) AS iDays
    INTO #D FROM dbo.DM_ftDebt(@SessionID, '1900-01-01', @Date2, @iData, @ObjectID) D LEFT JOIN CF_tblObjectList O ON O.ObjectID = D.ObjectID
        LEFT JOIN (SELECT MRowID, SalesmanID, CreatorID FROM SI_tblSellingItem) S ON S.MRowID = D.MRowID
        LEFT JOIN GJ_tblJournalEntry G ON G.MRowID = D.MRowID
    WHERE D.CloseBal > 0 AND ISNULL(S.SalesmanID, '') LIKE ISNULL(NULLIF(@SalesmanID, ''), '%') AND ISNULL(G.CreatorID, '') LIKE ISNULL(@UserID, '%')
    SELECT *, CASE WHEN iDays > @iDay THEN Bal ELSE 0 END AS DueBal INTO #R FROM #D ORDER BY SalesmanID, ObjectID, DocumentDate
    EXEC GJ_spReportOut @OutputName, '_DM_tmpARSalesmanDue'
END
GO
-- DY16, DY46: the invoices of debts open at @DateEnd, numbered like @InvNo, by age from the invoice's date: up to @iDay days
-- (Age1), to twice (Age2), to three times (Age3) and older (Age4).
CREATE PROCEDURE DM_rptARInvoiceAged @SessionID nvarchar(50), @DateEnd datetime, @ObjectID nvarchar(50), @InvNo nvarchar(50), @iDay int,
    @iData tinyint, @OutputName nvarchar(100), @Sign int = 1, @Name nvarchar(100) = '_DM_tmpARInvoiceAged'
AS
BEGIN
    DECLARE @d int
    SET @d = CASE WHEN @iDay > 0 THEN @iDay ELSE 30 END
    SELECT D.ObjectID, O.ObjectName, ISNULL(D.InvNo, D.DocumentID) AS InvNo, D.InvDate, D.DocumentID, D.BaseAmt,
        @Sign * D.CloseBal AS Bal, DATEDIFF(DAY, D.InvDate, @DateEnd) AS iDays
    INTO #D FROM dbo.DM_ftDebt(@SessionID, '1900-01-01', @DateEnd, @iData, @ObjectID) D LEFT JOIN CF_tblObjectList O ON O.ObjectID = D.ObjectID
    WHERE D.CloseBal <> 0 AND ISNULL(D.InvNo, D.DocumentID) LIKE ISNULL(NULLIF(REPLACE(@InvNo, '*', '%'), ''), '%')
    SELECT *, CASE WHEN iDays <= @d THEN Bal ELSE 0 END AS Age1, CASE WHEN iDays > @d AND iDays <= 2 * @d THEN Bal ELSE 0 END AS Age2,
        CASE WHEN iDays > 2 * @d AND iDays <= 3 * @d THEN Bal ELSE 0 END AS Age3, CASE WHEN iDays > 3 * @d THEN Bal ELSE 0 END AS Age4
    INTO #R FROM #D ORDER BY ObjectID, InvDate, InvNo
    EXEC GJ_spReportOut @OutputName, @Name
END
GO
CREATE PROCEDURE DM_rptAPInvoiceAged @SessionID nvarchar(50), @DateEnd datetime, @ObjectID nvarchar(50), @InvNo nvarchar(50), @iDay int,
    @iData tinyint, @OutputName nvarchar(100)
AS
    EXEC DM_rptARInvoiceAged @SessionID, @DateEnd, @ObjectID, @InvNo, @iDay, @iData, @OutputName, -1, '_DM_tmpAPInvoiceAged'
GO
-- DY17, DY47: the balance before @Date1, debits, credits and balance at @Date2 of each invoice numbered like @InvNo (@iOption 1),
-- or of each debt document (2).
CREATE PROCEDURE DM_rptARInvoiceTrial @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @InvNo nvarchar(50),
    @iData tinyint, @iOption tinyint, @OutputName nvarchar(100), @Sign int = 1, @Name nvarchar(100) = '_DM_tmpARInvoiceTrial'
AS
BEGIN
    SELECT D.ObjectID, MAX(O.ObjectName) AS ObjectName, CASE WHEN @iOption = 2 THEN D.DocumentID ELSE ISNULL(D.InvNo, D.DocumentID) END AS InvNo,
        MIN(CASE WHEN @iOption = 2 THEN D.DocumentDate ELSE D.InvDate END) AS InvDate, @Sign * SUM(D.OpenBal) AS OpenBal, SUM(D.Debit) AS Debit,
        SUM(D.Credit) AS Credit, @Sign * SUM(D.CloseBal) AS CloseBal
    INTO #R FROM dbo.DM_ftDebt(@SessionID, @Date1, @Date2, @iData, @ObjectID) D LEFT JOIN CF_tblObjectList O ON O.ObjectID = D.ObjectID
    WHERE ISNULL(D.InvNo, D.DocumentID) LIKE ISNULL(NULLIF(REPLACE(@InvNo, '*', '%'), ''), '%')
    GROUP BY D.ObjectID, CASE WHEN @iOption = 2 THEN D.DocumentID ELSE ISNULL(D.InvNo, D.DocumentID) END
    HAVING SUM(D.OpenBal) <> 0 OR SUM(D.Debit) <> 0 OR SUM(D.Credit) <> 0
    ORDER BY 1, 4, 3
    EXEC GJ_spReportOut @OutputName, @Name
END
GO
CREATE PROCEDURE DM_rptAPInvoiceTrial @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @InvNo nvarchar(50),
    @iData tinyint, @iOption tinyint, @OutputName nvarchar(100)
AS
    EXEC DM_rptARInvoiceTrial @SessionID, @Date1, @Date2, @ObjectID, @InvNo, @iData, @iOption, @OutputName, -1, '_DM_tmpAPInvoiceTrial'
GO
-- DY27/57/83 (1, 3): the ledger lines of each object on the picked debt accounts from @Date1 to @Date2 with its balance
-- before (OpenBal) and after each line (Balance); with @IsInv the invoice of the debt each line names (InvNo). @Prefix AR or
-- AP names the scratch tables of the receivables' and payables' screens, '' those of all debts.
CREATE PROCEDURE DM_rptObjectComparedDebt @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @IsInv bit,
    @iData tinyint, @OutputName nvarchar(100), @Prefix nvarchar(2) = ''
AS
BEGIN
    DECLARE @Name nvarchar(100)
    SET @Name = N'_DM_tmp' + @Prefix + N'ObjectComparedDebt'
    SELECT ISNULL(L.ObjectID, '') AS ObjectID, SUM(L.Debit - L.Credit) AS OpenBal INTO #O
    FROM dbo.GJ_ftLedger(@SessionID, '1900-01-01', DATEADD(DAY, -1, @Date1), @iData) L
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID')
        AND ISNULL(L.ObjectID, '') LIKE ISNULL(NULLIF(@ObjectID, ''), '%')
    GROUP BY ISNULL(L.ObjectID, '')
    SELECT ISNULL(L.ObjectID, '') AS ObjectID, L.MRowID, L.RowID, L.DocumentDate, L.DocumentID, L.TransID, L.MemoVN, L.AccountID, L.OffsetID,
        CASE WHEN @IsInv = 1 THEN T.InvNo ELSE NULL END AS InvNo, L.Debit, L.Credit
    INTO #D FROM dbo.GJ_ftLedger(@SessionID, @Date1, @Date2, @iData) L LEFT JOIN DM_tblDebtList T ON T.DebtID = L.DebtID
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID')
        AND ISNULL(L.ObjectID, '') LIKE ISNULL(NULLIF(@ObjectID, ''), '%')
    INSERT INTO #O SELECT DISTINCT ObjectID, 0 FROM #D WHERE ObjectID NOT IN (SELECT ObjectID FROM #O)
    SELECT O.ObjectID, C.ObjectName, O.OpenBal, D.DocumentDate, D.DocumentID, D.TransID, D.MemoVN, D.AccountID, D.OffsetID, D.InvNo,
        ISNULL(D.Debit, 0) AS Debit, ISNULL(D.Credit, 0) AS Credit,
        O.OpenBal + ISNULL(SUM(D.Debit - D.Credit) OVER (PARTITION BY O.ObjectID ORDER BY D.DocumentDate, D.DocumentID, D.RowID), 0) AS Balance
    INTO #R FROM #O O LEFT JOIN #D D ON D.ObjectID = O.ObjectID LEFT JOIN CF_tblObjectList C ON C.ObjectID = O.ObjectID
    WHERE O.OpenBal <> 0 OR D.MRowID IS NOT NULL
    ORDER BY O.ObjectID, D.DocumentDate, D.DocumentID, D.RowID
    EXEC GJ_spReportOut @OutputName, @Name
END
GO
-- DY27/57/83 (4): each object's balance on each picked debt account before @Date1, its debits, credits and balance at @Date2.
CREATE PROCEDURE DM_rptObjectComparedBal @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @IsInv bit,
    @iData tinyint, @OutputName nvarchar(100), @Prefix nvarchar(2) = ''
AS
BEGIN
    DECLARE @Name nvarchar(100)
    SET @Name = N'_DM_tmp' + @Prefix + N'ObjectComparedBal'
    SELECT ISNULL(L.ObjectID, '') AS ObjectID, MAX(C.ObjectName) AS ObjectName, MAX(C.Address) AS Address, L.AccountID,
        SUM(CASE WHEN L.DocumentDate < CONVERT(date, @Date1) THEN L.Debit - L.Credit ELSE 0 END) AS OpenBal,
        SUM(CASE WHEN L.DocumentDate >= CONVERT(date, @Date1) THEN L.Debit ELSE 0 END) AS Debit,
        SUM(CASE WHEN L.DocumentDate >= CONVERT(date, @Date1) THEN L.Credit ELSE 0 END) AS Credit, SUM(L.Debit - L.Credit) AS CloseBal
    INTO #R FROM dbo.GJ_ftLedger(@SessionID, '1900-01-01', @Date2, @iData) L LEFT JOIN CF_tblObjectList C ON C.ObjectID = L.ObjectID
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID')
        AND ISNULL(L.ObjectID, '') LIKE ISNULL(NULLIF(@ObjectID, ''), '%')
    GROUP BY ISNULL(L.ObjectID, ''), L.AccountID
    ORDER BY 1, 4
    EXEC GJ_spReportOut @OutputName, @Name
END
GO
-- DY27/57/83 (2): the goods sold to (AR, all) and bought from (AP, all) each object from @Date1 to @Date2, returns negative
-- (ObjectComparedItem), with the balances of DM_rptObjectComparedBal.
CREATE PROCEDURE DM_rptObjectComparedItem @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @IsInv bit,
    @iData tinyint, @OutputName nvarchar(100), @Prefix nvarchar(2) = ''
AS
BEGIN
    DECLARE @Name nvarchar(100)
    SET @Name = N'_DM_tmp' + @Prefix + N'ObjectComparedItem'
    SELECT V.ObjectID, V.DocumentDate, V.DocumentID, V.TransID, V.InvNo, D.ItemID, I.ItemName, D.InvQty * CASE WHEN V.TransID = 'ST' THEN -1 ELSE 1 END AS InvQty,
        D.BaseAmtBefVAT * CASE WHEN V.TransID = 'ST' THEN -1 ELSE 1 END AS BaseAmtBefVAT, D.BaseAmtVAT * CASE WHEN V.TransID = 'ST' THEN -1 ELSE 1 END AS BaseAmtVAT,
        D.BaseAmtAftVAT * CASE WHEN V.TransID = 'ST' THEN -1 ELSE 1 END AS BaseAmtAftVAT
    INTO #R FROM SI_tblSellingItem V INNER JOIN SI_tblSellingItemDetail D ON D.MRowID = V.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE @Prefix IN ('', 'AR') AND V.DocumentDate >= CONVERT(date, @Date1) AND V.DocumentDate < DATEADD(DAY, 1, CONVERT(date, @Date2))
        AND ISNULL(V.ObjectID, '') LIKE ISNULL(NULLIF(@ObjectID, ''), '%') AND (@iData = 1 OR V.iData = 2 OR V.iData = @iData / 2)
        AND V.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
    INSERT INTO #R SELECT V.ObjectID, V.DocumentDate, V.DocumentID, V.TransID, V.InvNo, D.ItemID, I.ItemName, D.InvQty * CASE WHEN V.TransID = 'PT' THEN -1 ELSE 1 END,
        D.BaseAmtBefVAT * CASE WHEN V.TransID = 'PT' THEN -1 ELSE 1 END, D.BaseAmtVAT * CASE WHEN V.TransID = 'PT' THEN -1 ELSE 1 END,
        D.BaseAmtAftVAT * CASE WHEN V.TransID = 'PT' THEN -1 ELSE 1 END
    FROM PI_tblPurchasingItem V INNER JOIN PI_tblPurchasingItemDetail D ON D.MRowID = V.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE @Prefix IN ('', 'AP') AND V.DocumentDate >= CONVERT(date, @Date1) AND V.DocumentDate < DATEADD(DAY, 1, CONVERT(date, @Date2))
        AND ISNULL(V.ObjectID, '') LIKE ISNULL(NULLIF(@ObjectID, ''), '%') AND (@iData = 1 OR V.iData = 2 OR V.iData = @iData / 2)
        AND V.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
    EXEC GJ_spReportOut @OutputName, @Name
    DROP TABLE #R
    EXEC DM_rptObjectComparedBal @SessionID, @Date1, @Date2, @ObjectID, @IsInv, @iData, @OutputName, @Prefix
END
GO
CREATE PROCEDURE DM_rptARObjectComparedDebt @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @IsInv bit,
    @iData tinyint, @OutputName nvarchar(100)
AS
    EXEC DM_rptObjectComparedDebt @SessionID, @Date1, @Date2, @ObjectID, @IsInv, @iData, @OutputName, 'AR'
GO
CREATE PROCEDURE DM_rptAPObjectComparedDebt @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @IsInv bit,
    @iData tinyint, @OutputName nvarchar(100)
AS
    EXEC DM_rptObjectComparedDebt @SessionID, @Date1, @Date2, @ObjectID, @IsInv, @iData, @OutputName, 'AP'
GO
CREATE PROCEDURE DM_rptARObjectComparedBal @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @IsInv bit,
    @iData tinyint, @OutputName nvarchar(100)
AS
    EXEC DM_rptObjectComparedBal @SessionID, @Date1, @Date2, @ObjectID, @IsInv, @iData, @OutputName, 'AR'
GO
CREATE PROCEDURE DM_rptAPObjectComparedBal @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @IsInv bit,
    @iData tinyint, @OutputName nvarchar(100)
AS
    EXEC DM_rptObjectComparedBal @SessionID, @Date1, @Date2, @ObjectID, @IsInv, @iData, @OutputName, 'AP'
GO
CREATE PROCEDURE DM_rptARObjectComparedItem @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @IsInv bit,
    @iData tinyint, @OutputName nvarchar(100)
AS
    EXEC DM_rptObjectComparedItem @SessionID, @Date1, @Date2, @ObjectID, @IsInv, @iData, @OutputName, 'AR'
GO
CREATE PROCEDURE DM_rptAPObjectComparedItem @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @IsInv bit,
    @iData tinyint, @OutputName nvarchar(100)
AS
    EXEC DM_rptObjectComparedItem @SessionID, @Date1, @Date2, @ObjectID, @IsInv, @iData, @OutputName, 'AP'
GO
-- DY26, DY56, DY82: the ledger of each object on the picked debt accounts: its balance before @Date1, one row a document (A)
-- or a line with its offset account (O, @iOption 2) and the running balance; ObjectLedgerA1 / O1 each object's totals.
CREATE PROCEDURE DM_rptObjectLedgerA @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @iData tinyint,
    @OutputName nvarchar(100), @iOption tinyint = 1
AS
BEGIN
    DECLARE @Name nvarchar(100)
    SET @Name = N'_DM_tmpObjectLedger' + CASE WHEN @iOption = 2 THEN N'O' ELSE N'A' END
    SELECT ISNULL(L.ObjectID, '') AS ObjectID, SUM(L.Debit - L.Credit) AS OpenBal INTO #O
    FROM dbo.GJ_ftLedger(@SessionID, '1900-01-01', DATEADD(DAY, -1, @Date1), @iData) L
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID')
        AND ISNULL(L.ObjectID, '') LIKE ISNULL(NULLIF(@ObjectID, ''), '%')
    GROUP BY ISNULL(L.ObjectID, '')
    SELECT ISNULL(L.ObjectID, '') AS ObjectID, L.MRowID, CASE WHEN @iOption = 2 THEN L.RowID ELSE L.MRowID END AS RowKey, L.DocumentDate,
        L.DocumentID, L.TransID, L.MemoVN, CASE WHEN @iOption = 2 THEN L.AccountID ELSE NULL END AS AccountID,
        CASE WHEN @iOption = 2 THEN L.OffsetID ELSE NULL END AS OffsetID, SUM(L.Debit) AS Debit, SUM(L.Credit) AS Credit
    INTO #D FROM dbo.GJ_ftLedger(@SessionID, @Date1, @Date2, @iData) L
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID')
        AND ISNULL(L.ObjectID, '') LIKE ISNULL(NULLIF(@ObjectID, ''), '%')
    GROUP BY ISNULL(L.ObjectID, ''), L.MRowID, CASE WHEN @iOption = 2 THEN L.RowID ELSE L.MRowID END, L.DocumentDate, L.DocumentID, L.TransID,
        L.MemoVN, CASE WHEN @iOption = 2 THEN L.AccountID ELSE NULL END, CASE WHEN @iOption = 2 THEN L.OffsetID ELSE NULL END
    INSERT INTO #O SELECT DISTINCT ObjectID, 0 FROM #D WHERE ObjectID NOT IN (SELECT ObjectID FROM #O)
    SELECT O.ObjectID, C.ObjectName, O.OpenBal, D.MRowID, D.DocumentDate, D.DocumentID, D.TransID, D.MemoVN, D.AccountID, D.OffsetID,
        ISNULL(D.Debit, 0) AS Debit, ISNULL(D.Credit, 0) AS Credit,
        O.OpenBal + ISNULL(SUM(D.Debit - D.Credit) OVER (PARTITION BY O.ObjectID ORDER BY D.DocumentDate, D.DocumentID, D.RowKey), 0) AS Balance
    INTO #R FROM #O O LEFT JOIN #D D ON D.ObjectID = O.ObjectID LEFT JOIN CF_tblObjectList C ON C.ObjectID = O.ObjectID
    WHERE O.OpenBal <> 0 OR D.MRowID IS NOT NULL
    ORDER BY O.ObjectID, D.DocumentDate, D.DocumentID, D.RowKey
    EXEC GJ_spReportOut @OutputName, @Name
    SELECT O.ObjectID, C.ObjectName, O.OpenBal, ISNULL(SUM(D.Debit), 0) AS Debit, ISNULL(SUM(D.Credit), 0) AS Credit,
        O.OpenBal + ISNULL(SUM(D.Debit - D.Credit), 0) AS CloseBal
    INTO #R1 FROM #O O LEFT JOIN #D D ON D.ObjectID = O.ObjectID LEFT JOIN CF_tblObjectList C ON C.ObjectID = O.ObjectID
    GROUP BY O.ObjectID, C.ObjectName, O.OpenBal
    ORDER BY O.ObjectID
    SET @Name = @Name + N'1'
    EXEC GJ_spReportOut @OutputName, @Name, '#R1'
END
GO
CREATE PROCEDURE DM_rptObjectLedgerO @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @iData tinyint,
    @OutputName nvarchar(100)
AS
    EXEC DM_rptObjectLedgerA @SessionID, @Date1, @Date2, @ObjectID, @iData, @OutputName, 2
GO
-- DY81: each object's balance on each picked debt account before @Date1, debits, credits and balance at @Date2, each balance on
-- its side.
CREATE PROCEDURE DM_rptObjectTrial @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @iData tinyint,
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT ISNULL(L.ObjectID, '') AS ObjectID, L.AccountID, SUM(CASE WHEN L.DocumentDate < CONVERT(date, @Date1) THEN L.Debit - L.Credit ELSE 0 END) AS OpenBal,
        SUM(CASE WHEN L.DocumentDate >= CONVERT(date, @Date1) THEN L.Debit ELSE 0 END) AS Debit,
        SUM(CASE WHEN L.DocumentDate >= CONVERT(date, @Date1) THEN L.Credit ELSE 0 END) AS Credit, SUM(L.Debit - L.Credit) AS CloseBal
    INTO #T FROM dbo.GJ_ftLedger(@SessionID, '1900-01-01', @Date2, @iData) L
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID')
        AND ISNULL(L.ObjectID, '') LIKE ISNULL(NULLIF(@ObjectID, ''), '%')
    GROUP BY ISNULL(L.ObjectID, ''), L.AccountID
    SELECT T.ObjectID, C.ObjectName, T.AccountID, CASE WHEN T.OpenBal > 0 THEN T.OpenBal ELSE 0 END AS OpenDebit,
        CASE WHEN T.OpenBal < 0 THEN -T.OpenBal ELSE 0 END AS OpenCredit, T.Debit, T.Credit,
        CASE WHEN T.CloseBal > 0 THEN T.CloseBal ELSE 0 END AS CloseDebit, CASE WHEN T.CloseBal < 0 THEN -T.CloseBal ELSE 0 END AS CloseCredit
    INTO #R FROM #T T LEFT JOIN CF_tblObjectList C ON C.ObjectID = T.ObjectID
    WHERE T.OpenBal <> 0 OR T.Debit <> 0 OR T.Credit <> 0
    ORDER BY T.ObjectID, T.AccountID
    EXEC GJ_spReportOut @OutputName, '_DM_tmpObjectTrial'
END
GO
-- DY87: the lines of the picked debt accounts from @Date1 to @Date2, object by object.
CREATE PROCEDURE DM_rptObjectDetail @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @iData tinyint,
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT ISNULL(L.ObjectID, '') AS ObjectID, C.ObjectName, L.DocumentDate, L.DocumentID, L.TransID, L.MemoVN, L.AccountID, L.OffsetID,
        T.DocumentID AS DebtDocumentID, L.Debit, L.Credit
    INTO #R FROM dbo.GJ_ftLedger(@SessionID, @Date1, @Date2, @iData) L LEFT JOIN CF_tblObjectList C ON C.ObjectID = L.ObjectID
        LEFT JOIN DM_tblDebtList T ON T.DebtID = L.DebtID
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID')
        AND ISNULL(L.ObjectID, '') LIKE ISNULL(NULLIF(@ObjectID, ''), '%')
    ORDER BY 1, L.DocumentDate, L.DocumentID, L.iRow
    EXEC GJ_spReportOut @OutputName, '_DM_tmpObjectDetail'
END
GO
-- DY84: as DM_rptObjectTrial in each currency, in the currency (Orgl...) and in the base currency.
CREATE PROCEDURE DM_rptObjectOriginal @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @iData tinyint,
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT ISNULL(L.ObjectID, '') AS ObjectID, MAX(C.ObjectName) AS ObjectName, L.AccountID, ISNULL(L.OrglID, '') AS OrglID,
        SUM(CASE WHEN L.DocumentDate < CONVERT(date, @Date1) THEN L.OrglDebit - L.OrglCredit ELSE 0 END) AS OrglOpenBal,
        SUM(CASE WHEN L.DocumentDate >= CONVERT(date, @Date1) THEN L.OrglDebit ELSE 0 END) AS OrglDebit,
        SUM(CASE WHEN L.DocumentDate >= CONVERT(date, @Date1) THEN L.OrglCredit ELSE 0 END) AS OrglCredit, SUM(L.OrglDebit - L.OrglCredit) AS OrglCloseBal,
        SUM(CASE WHEN L.DocumentDate < CONVERT(date, @Date1) THEN L.Debit - L.Credit ELSE 0 END) AS OpenBal,
        SUM(CASE WHEN L.DocumentDate >= CONVERT(date, @Date1) THEN L.Debit ELSE 0 END) AS Debit,
        SUM(CASE WHEN L.DocumentDate >= CONVERT(date, @Date1) THEN L.Credit ELSE 0 END) AS Credit, SUM(L.Debit - L.Credit) AS CloseBal
    INTO #R FROM dbo.GJ_ftLedger(@SessionID, '1900-01-01', @Date2, @iData) L LEFT JOIN CF_tblObjectList C ON C.ObjectID = L.ObjectID
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID')
        AND ISNULL(L.ObjectID, '') LIKE ISNULL(NULLIF(@ObjectID, ''), '%')
    GROUP BY ISNULL(L.ObjectID, ''), L.AccountID, ISNULL(L.OrglID, '')
    ORDER BY 1, 3, 4
    EXEC GJ_spReportOut @OutputName, '_DM_tmpObjectOriginal'
END
GO
-- DY85: the letter confirming each object's balance on each picked debt account at @DateBal.
CREATE PROCEDURE DM_rptDebtConfirm @SessionID nvarchar(50), @DateBal datetime, @ObjectID nvarchar(50), @iData tinyint, @OutputName nvarchar(100)
AS
BEGIN
    SELECT ISNULL(L.ObjectID, '') AS ObjectID, MAX(C.ObjectName) AS ObjectName, MAX(C.Address) AS Address, MAX(C.TAXCode) AS TAXCode, L.AccountID,
        MAX(A.AccountName) AS AccountName, @DateBal AS DateBal, SUM(L.Debit - L.Credit) AS Bal,
        CASE WHEN SUM(L.Debit - L.Credit) > 0 THEN SUM(L.Debit - L.Credit) ELSE 0 END AS BalDebit,
        CASE WHEN SUM(L.Debit - L.Credit) < 0 THEN -SUM(L.Debit - L.Credit) ELSE 0 END AS BalCredit
    INTO #R FROM dbo.GJ_ftLedger(@SessionID, '1900-01-01', @DateBal, @iData) L LEFT JOIN CF_tblObjectList C ON C.ObjectID = L.ObjectID
        LEFT JOIN CF_tblAccountList A ON A.AccountID = L.AccountID
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID')
        AND ISNULL(L.ObjectID, '') LIKE ISNULL(NULLIF(@ObjectID, ''), '%')
    GROUP BY ISNULL(L.ObjectID, ''), L.AccountID
    HAVING SUM(L.Debit - L.Credit) <> 0
    ORDER BY 1, 5
    EXEC GJ_spReportOut @OutputName, '_DM_tmpDebtConfirm'
END
GO
-- DY86: the debts open at @Date2 by the date they fall due (@iOption 1 the document's date, 2 the invoice's, 3 the due date),
-- each with its days to go (negative: overdue); receivables debit balances, payables credit balances (Bal, debit less credit).
CREATE PROCEDURE DM_rptDebtSchedule @SessionID nvarchar(50), @Date2 datetime, @ObjectID nvarchar(50), @iData tinyint, @iOption tinyint,
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT D.ObjectID, O.ObjectName, D.DebtAcctID, D.DocumentID, D.DocumentDate, D.InvNo, D.InvDate, D.DueDate,
        CASE @iOption WHEN 2 THEN D.InvDate WHEN 3 THEN D.DueDate ELSE D.DocumentDate END AS ScheduleDate,
        DATEDIFF(DAY, @Date2, CASE @iOption WHEN 2 THEN D.InvDate WHEN 3 THEN D.DueDate ELSE D.DocumentDate END) AS iDays,
        D.BaseAmt, D.CloseBal AS Bal
    INTO #R FROM dbo.DM_ftDebt(@SessionID, '1900-01-01', @Date2, @iData, @ObjectID) D LEFT JOIN CF_tblObjectList O ON O.ObjectID = D.ObjectID
    WHERE D.CloseBal <> 0
    ORDER BY ScheduleDate, D.ObjectID, D.DocumentID
    EXEC GJ_spReportOut @OutputName, '_DM_tmpDebtSchedule'
END
GO
CREATE PROCEDURE DM_spDebtLimit_Save @ObjectID nvarchar(50), @DebtLimit decimal(28, 4), @CreatorID nvarchar(50)
AS
BEGIN
    IF EXISTS (SELECT 1 FROM DM_tblDebtLimit WHERE ObjectID = @ObjectID)
        UPDATE DM_tblDebtLimit SET DebtLimit = @DebtLimit, CreatorID = @CreatorID WHERE ObjectID = @ObjectID
    ELSE
        INSERT INTO DM_tblDebtLimit (ObjectID, DebtLimit, CreatorID) VALUES (@ObjectID, @DebtLimit, @CreatorID)
END
GO
-- DZA: the debts of the documents dated in the periods @PeriodID1..@PeriodID2 taken again from the ledger (the posting of
-- those entries, GJ_spJournalEntry_Post), with every debt's balance.
CREATE PROCEDURE DM_spDebtBalAdj_Calc @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @CreatorID nvarchar(50)
AS
BEGIN
    DECLARE @Date1 datetime, @Date2 datetime
    SELECT @Date1 = Date1 FROM AP_tblPeriodList WHERE PeriodID = @PeriodID1
    SELECT @Date2 = Date2 FROM AP_tblPeriodList WHERE PeriodID = @PeriodID2
    EXEC GJ_spJournalEntry_Post '%', @Date1, @Date2, 0
END
GO
-- DZC: clears the debts of the objects whose debts on an account are settled at the end of @PeriodID2 (their balances add up
-- to nothing): each debt of theirs dated to then is closed, its balance settled by the others.
CREATE PROCEDURE DM_spDebtClear_Calc @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @CreatorID nvarchar(50)
AS
BEGIN
    DECLARE @Date2 datetime
    SELECT @Date2 = Date2 FROM AP_tblPeriodList WHERE PeriodID = @PeriodID2
    UPDATE DM_tblDebtList SET IsClosed = 1
    WHERE DocumentDate < DATEADD(DAY, 1, @Date2) AND EXISTS (SELECT 1 FROM DM_tblDebtList S WHERE S.ObjectID = DM_tblDebtList.ObjectID
            AND S.DebtAcctID = DM_tblDebtList.DebtAcctID AND S.DocumentDate < DATEADD(DAY, 1, @Date2)
        GROUP BY S.ObjectID, S.DebtAcctID HAVING SUM(S.BaseBal) = 0)
END
GO
