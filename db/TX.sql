-- TX: the tax reports (022): invoices and their payment, the invoices over an amount, the documents without an invoice and the
-- invoices of transfers between branches. Filled from the ledger (GJ_ftLedger), the debts and the documents.

-- TXY01: each bought invoice of the period (a payable debt with an invoice): its amount and what was paid in cash (PV), by bank
-- (BP) and otherwise, and what is still owed.
CREATE PROCEDURE TX_rptInvoicePayment @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @iData tinyint, @OutputName nvarchar(100)
AS
BEGIN
    SELECT D.DebtID, D.ObjectID, O.ObjectName, O.TAXCode, D.InvNo, ISNULL(D.InvDate, D.DocumentDate) AS InvDate, D.DocumentID, D.BaseAmt,
        ISNULL(SUM(CASE WHEN G.TransID = 'PV' THEN L.Debit - L.Credit ELSE 0 END), 0) AS CashAmt,
        ISNULL(SUM(CASE WHEN G.TransID = 'BP' THEN L.Debit - L.Credit ELSE 0 END), 0) AS BankAmt,
        ISNULL(SUM(CASE WHEN G.TransID NOT IN ('PV', 'BP') THEN L.Debit - L.Credit ELSE 0 END), 0) AS OtherAmt,
        D.BaseBal AS Bal
    INTO #R FROM DM_tblDebtList D LEFT JOIN GJ_tblJournalEntryDetail L ON L.DebtID = D.DebtID AND L.MRowID <> D.MRowID
        LEFT JOIN GJ_tblJournalEntry G ON G.MRowID = L.MRowID LEFT JOIN CF_tblObjectList O ON O.ObjectID = D.ObjectID
    WHERE D.DebtAcctID LIKE '3%' AND D.BaseAmt > 0 AND ISNULL(D.InvNo, '') <> ''
        AND EXISTS (SELECT 1 FROM dbo.GJ_ftLedger(@SessionID, @Date1, @Date2, @iData) H WHERE H.MRowID = D.MRowID)
    GROUP BY D.DebtID, D.ObjectID, O.ObjectName, O.TAXCode, D.InvNo, D.InvDate, D.DocumentDate, D.DocumentID, D.BaseAmt, D.BaseBal
    ORDER BY 6, 5
    EXEC GJ_spReportOut @OutputName, '_TX_tmpInvoicePayment'
END
GO
-- TXY02: the invoices of the period on the picked VAT accounts (CFID AccountID) with a tax code like @TAXCode whose VAT is at
-- least @InvoiceAmt: from the invoices entered in the journal, the vouchers and the purchase and sale documents.
CREATE PROCEDURE TX_rptInvoiceVerified @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @TAXCode nvarchar(50), @InvoiceAmt decimal(28, 4),
    @iData tinyint, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.MRowID, L.DocumentID, L.DocumentDate, L.TransID, L.AccountID, SUM(L.Debit - L.Credit) AS BaseAmtVAT
    INTO #V FROM dbo.GJ_ftLedger(@SessionID, @Date1, @Date2, @iData) L
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID')
        AND L.AccountID IN (SELECT AccountID FROM CF_tblAccountList WHERE IsVAT = 1)
    GROUP BY L.MRowID, L.DocumentID, L.DocumentDate, L.TransID, L.AccountID
    SELECT V.MRowID, V.DocumentID, V.DocumentDate, V.TransID, V.AccountID, I.InvSeri, I.InvNo, I.InvDate, I.TaxCode, I.InvName,
        ABS(V.BaseAmtVAT) AS BaseAmtVAT
    INTO #R FROM #V V LEFT JOIN (
        SELECT MRowID, MIN(InvSeri) AS InvSeri, MIN(InvNo) AS InvNo, MIN(InvDate) AS InvDate, MIN(TaxCode) AS TaxCode, MIN(InvName) AS InvName
        FROM GJ_tblJournalEntryVAT GROUP BY MRowID
        UNION ALL SELECT MRowID, MIN(InvSeri), MIN(InvNo), MIN(InvDate), MIN(TaxCode), MIN(InvName) FROM CB_tblPRVoucherDetail
            WHERE ISNULL(InvNo, '') <> '' GROUP BY MRowID
        UNION ALL SELECT MRowID, InvSeri, InvNo, InvDate, TaxCode, InvName FROM PI_tblPurchasingItem
        UNION ALL SELECT MRowID, InvSeri, InvNo, InvDate, TaxCode, InvName FROM SI_tblSellingItem) I ON I.MRowID = V.MRowID
    WHERE ISNULL(I.TaxCode, '') LIKE ISNULL(NULLIF(@TAXCode, ''), '%') AND ABS(V.BaseAmtVAT) >= ISNULL(@InvoiceAmt, 0)
    ORDER BY V.DocumentDate, V.DocumentID
    EXEC GJ_spReportOut @OutputName, '_TX_tmpInvoiceVerified'
END
GO
-- TXY03, TXY04, TXY05: the purchases (@TransID PI), sales (SI) or processed goods received (OF) of the period without an
-- invoice (IsNoneVAT), of objects like @ObjectID, made by @CreatorID and handled by @ExecutorID (the buyer, the salesman; '%'
-- or '': all), with their amounts.
CREATE PROCEDURE TX_rptIsNoneVAT @SessionID nvarchar(50), @TransID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50),
    @CreatorID nvarchar(50), @ExecutorID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT V.MRowID, V.DocumentID, V.DocumentDate, V.TransID, V.ObjectID, V.BranchID, V.CreatorID, V.ExecutorID, V.MemoVN, V.BaseAmt
    INTO #D FROM (
        SELECT H.MRowID, H.DocumentID, H.DocumentDate, H.TransID, H.ObjectID, H.BranchID, H.CreatorID, H.BuymanID AS ExecutorID, H.MemoVN,
            H.IsNoneVAT, (SELECT SUM(D.BaseAmtBefVAT) FROM PI_tblPurchasingItemDetail D WHERE D.MRowID = H.MRowID) AS BaseAmt
        FROM PI_tblPurchasingItem H WHERE @TransID = 'PI' AND H.TransID = 'PI'
        UNION ALL SELECT H.MRowID, H.DocumentID, H.DocumentDate, H.TransID, H.ObjectID, H.BranchID, H.CreatorID, H.SalesmanID, H.MemoVN,
            H.IsNoneVAT, (SELECT SUM(D.BaseAmtBefVAT) FROM SI_tblSellingItemDetail D WHERE D.MRowID = H.MRowID)
        FROM SI_tblSellingItem H WHERE @TransID = 'SI' AND H.TransID = 'SI'
        UNION ALL SELECT H.MRowID, H.DocumentID, H.DocumentDate, H.TransID, H.ObjectID, H.BranchID, H.CreatorID, NULL, H.MemoVN,
            H.IsNoneVAT, (SELECT SUM(D.BaseAmtBefVAT) FROM PM_tblProductionFinishedF D WHERE D.MRowID = H.MRowID)
        FROM PM_tblProductionFinished H WHERE @TransID = 'OF' AND H.TransID = 'OF') V
    WHERE V.IsNoneVAT = 1 AND V.DocumentDate >= CONVERT(date, @Date1) AND V.DocumentDate < DATEADD(DAY, 1, CONVERT(date, @Date2))
        AND V.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND ISNULL(V.ObjectID, '') LIKE ISNULL(NULLIF(@ObjectID, ''), '%') AND ISNULL(V.CreatorID, '') LIKE ISNULL(NULLIF(@CreatorID, ''), '%')
        AND ISNULL(V.ExecutorID, '') LIKE ISNULL(NULLIF(@ExecutorID, ''), '%')
    SELECT D.MRowID, D.DocumentID, D.DocumentDate, D.TransID, D.ObjectID, O.ObjectName, D.CreatorID, D.ExecutorID, D.MemoVN, ISNULL(D.BaseAmt, 0) AS BaseAmt
    INTO #R FROM #D D LEFT JOIN CF_tblObjectList O ON O.ObjectID = D.ObjectID
    ORDER BY D.DocumentDate, D.DocumentID
    EXEC GJ_spReportOut @OutputName, '_TX_tmpIsNoneVAT'
END
GO
-- TXY06: the transfers of the period between branches that carry an invoice, of objects like @ObjectID, with their cost.
CREATE PROCEDURE TX_rptTransferInv @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @iData tinyint,
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT H.MRowID, H.DocumentID, H.DocumentDate, H.TransID, H.BranchID, H.ITBranchID, H.ObjectID, H.InvSeri, H.InvNo, H.InvValue, H.MemoVN,
        ISNULL((SELECT SUM(D.CostAmt) FROM IV_tblTransferItemDetail D WHERE D.MRowID = H.MRowID), 0) AS CostAmt
    INTO #R FROM IV_tblTransferItem H
    WHERE ISNULL(H.InvNo, '') <> '' AND H.DocumentDate >= CONVERT(date, @Date1) AND H.DocumentDate < DATEADD(DAY, 1, CONVERT(date, @Date2))
        AND H.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND ISNULL(H.ObjectID, '') LIKE ISNULL(NULLIF(@ObjectID, ''), '%') AND (@iData = 1 OR H.iData = 2 OR H.iData = @iData / 2)
    ORDER BY H.DocumentDate, H.DocumentID
    EXEC GJ_spReportOut @OutputName, '_TX_tmpTransferInv'
END
GO
