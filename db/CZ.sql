-- CZ: the voucher prints' helpers the shared screens call.

-- Which sub-codes the accounts a screen saved under @SessionID (021 AP_RequireSubAcct, AP_tblSessionList 'MRowID') ask a
-- line for: the accounts' cash, debt and inventory switches; the list keeps no job, cost or analysis-code switch, so none
-- of those is asked.
CREATE PROCEDURE CZ_spRequireSubAcct @SessionID nvarchar(50)
AS
    SELECT MAX(CONVERT(int, A.IsCash)) AS IsCash, MAX(CONVERT(int, A.IsDebt)) AS IsDebt, 0 AS IsOpen, MAX(CONVERT(int, A.IsInv)) AS IsInv,
        0 AS IsJob, 0 AS IsCost, 0 AS IsACode1, 0 AS IsACode2, 0 AS IsACode3, 0 AS IsACode4, 0 AS IsACode5
    FROM CF_tblAccountList A
    WHERE A.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
GO
