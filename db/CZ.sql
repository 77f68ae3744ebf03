-- CZ: the print screens of documents (007): each fills the scratch table z<OutputName>_CZ_tmp<Document> its screen
-- reads, from the documents listed under @SessionID (AP_DocumentList, CFID MRowID).

-- Purchase requests, quotations, orders, purchases and returns: one row a line, with the document's header.
CREATE PROCEDURE CZ_rptPurchasingRequest @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT P.DocumentID, P.DocumentDate, P.BranchID, B.BranchName, P.BuymanID, E.ObjectName AS BuymanName, P.MemoVN, D.iRow, D.ItemID,
        I.ItemName, I.InvUMID, D.ColorID, D.ItemSize, D.StoreID, D.InvQty, D.Date1, D.Date2, D.Remarks
    INTO #rpt
    FROM PI_tblPurchasingRequestDetail D INNER JOIN PI_tblPurchasingRequest P ON P.MRowID = D.MRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblObjectList E ON E.ObjectID = P.BuymanID
        LEFT JOIN AP_tblBranchList B ON B.BranchID = P.BranchID
    WHERE P.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY P.DocumentID, D.iRow
    EXEC PI_spReportOut @OutputName, '_CZ_tmpPurchasingRequest'
END
GO
CREATE PROCEDURE CZ_rptPurchasingQuotation @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT P.DocumentID, P.DocumentDate, P.ObjectID, O.ObjectName, O.Address, P.OrglID, P.OrglRate, P.MemoVN, D.iRow, D.ItemID, I.ItemName,
        I.InvUMID, D.ColorID, D.ItemSize, D.InvQty, D.InvCost, D.OrglAmtBefDisc, D.BaseAmtBefDisc, D.VATID, D.BaseAmtVAT, D.Remarks
    INTO #rpt
    FROM PI_tblPurchasingQuotationDetail D INNER JOIN PI_tblPurchasingQuotation P ON P.MRowID = D.MRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.ObjectID
    WHERE P.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY P.DocumentID, D.iRow
    EXEC PI_spReportOut @OutputName, '_CZ_tmpPurchasingQuotation'
END
GO
CREATE PROCEDURE CZ_rptPurchasingOrder @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT P.DocumentID, P.DocumentDate, P.VenObjectID AS ObjectID, O.ObjectName, O.Address, O.TAXCode, P.PaymentID, P.OrglID, P.OrglRate,
        P.DevName, P.DevAddress, P.MemoVN, D.iRow, D.ItemID, I.ItemName, I.InvUMID, D.ColorID, D.ItemSize, D.StoreID, D.InvQty, D.InvCost,
        D.OrglAmtBefDisc, D.OrglAmtDisc, D.OrglAmtBefVAT, D.VATID, D.OrglAmtVAT, D.OrglAmtAftVAT, D.BaseAmtAftVAT, D.Date1, D.Date2, D.Remarks
    INTO #rpt
    FROM PI_tblPurchasingOrderDetail D INNER JOIN PI_tblPurchasingOrder P ON P.MRowID = D.MRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.VenObjectID
    WHERE P.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY P.DocumentID, D.iRow
    EXEC PI_spReportOut @OutputName, '_CZ_tmpPurchasingOrder'
END
GO
CREATE PROCEDURE CZ_rptPurchasingItem @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT P.DocumentID, P.DocumentDate, P.TransID, P.ObjectID, O.ObjectName, O.Address, P.InvSeri, P.InvNo, P.InvDate, P.OrglID, P.OrglRate,
        P.DevShipper, P.DevReceiver, P.MemoVN, P.DebtAcctID, D.iRow, D.POID, D.ItemID, I.ItemName, I.InvUMID, D.ColorID, D.ItemSize, D.StoreID,
        D.InvAcctID, D.InvQty, D.InvCost, D.OrglAmtBefDisc, D.OrglAmtDisc, D.OrglAmtBefVAT, D.VATID, D.OrglAmtVAT, D.OrglAmtAftVAT,
        D.BaseAmtBefVAT, D.BaseAmtVAT, D.BaseAmtAftVAT, D.Remarks
    INTO #rpt
    FROM PI_tblPurchasingItemDetail D INNER JOIN PI_tblPurchasingItem P ON P.MRowID = D.MRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.ObjectID
    WHERE P.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY P.DocumentID, D.iRow
    EXEC PI_spReportOut @OutputName, '_CZ_tmpPurchasingItem'
END
GO
