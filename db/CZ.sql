-- CZ: what the document prints and the shared checks of 021 ALL read.

-- What the accounts of a document's lines (AP_RequireSubAcct: AP_tblSessionList, CFID MRowID) are and call for: cash, debt
-- and stock accounts; the account list names no required job, cost or analysis code, so none is asked for.
CREATE PROCEDURE CZ_spRequireSubAcct @SessionID nvarchar(50)
AS
    SELECT MAX(CONVERT(int, A.IsCash)) AS IsCash, MAX(CONVERT(int, A.IsDebt)) AS IsDebt, 0 AS IsOpen, MAX(CONVERT(int, A.IsInv)) AS IsInv,
        0 AS IsJob, 0 AS IsCost, 0 AS IsACode1, 0 AS IsACode2, 0 AS IsACode3, 0 AS IsACode4, 0 AS IsACode5
    FROM AP_tblSessionList S INNER JOIN CF_tblAccountList A ON A.AccountID = S.CodeID
    WHERE S.SessionID = @SessionID AND S.CFID = 'MRowID'
GO
-- The journal entries listed under @SessionID (AP_DocumentList, CFID MRowID) for their print (GJ.1): one row a line, with
-- the entry's header, branch and the names of the line's account and object.
CREATE PROCEDURE CZ_rptGeneralEntry @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, B.BranchName, G.ObjectID, O.ObjectName, G.MemoVN, G.MemoEG,
        D.iRow, D.AccountID, A.AccountName, D.OffsetID, D.ObjectID AS DObjectID, P.ObjectName AS DObjectName, D.Debit, D.Credit, D.Remarks
    INTO #R
    FROM GJ_tblJournalEntry G INNER JOIN GJ_tblJournalEntryDetail D ON D.MRowID = G.MRowID
        LEFT JOIN CF_tblAccountList A ON A.AccountID = D.AccountID LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID
        LEFT JOIN CF_tblObjectList P ON P.ObjectID = D.ObjectID LEFT JOIN AP_tblBranchList B ON B.BranchID = G.BranchID
    WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY G.DocumentID, D.iRow
    EXEC GJ_spReportOut @OutputName, '_CZ_tmpGeneralEntry'
END
GO
-- The receipt and payment vouchers listed under @SessionID for their print (RV.1, BR.1, PV.1, BP.1): one row a line, with
-- the voucher's header, its object and cash account.
CREATE PROCEDURE CZ_rptCashVoucher @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT V.MRowID, V.DocumentID, V.DocumentDate, V.TransID, V.BranchID, B.BranchName, V.ObjectID, O.ObjectName, O.Address, V.Payer,
        V.MemoVN, V.CashAcctID, V.OrglID, V.OrglRate, V.OrglAmt AS DocOrglAmt, V.BaseAmt AS DocBaseAmt, V.VoucherCount, D.iRow, D.OffAcctID1,
        D.RefID, D.OrglAmt, D.BaseAmt, D.Remarks
    INTO #R
    FROM CB_tblPRVoucher V INNER JOIN CB_tblPRVoucherDetail D ON D.MRowID = V.MRowID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = V.ObjectID LEFT JOIN AP_tblBranchList B ON B.BranchID = V.BranchID
    WHERE V.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY V.DocumentID, D.iRow
    EXEC GJ_spReportOut @OutputName, '_CZ_tmpCashVoucher'
END
GO
