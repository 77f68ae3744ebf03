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
