-- CZ: the order prints (007 CZ screens, 011 UT_clsAutoMail's mailed orders): each fills scratch tables
-- [z<OutputName>_CZ_tmp...] from the saved orders, which the report layouts then read.

-- The sales orders listed under @SessionID (AP_DocumentList, CFID MRowID), one row per line with the order's header and
-- its customer. The mailed print (011 UT_clsAutoMail) also passes @ItemSize1, @ItemSize2 (its menu run's years) and
-- @iOption; they do not narrow the lines.
CREATE PROCEDURE CZ_rptSellingOrder @SessionID nvarchar(50), @OutputName nvarchar(100), @ItemSize1 int = 0, @ItemSize2 int = 0, @iOption int = 0
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_CZ_tmpSellingOrder'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, G.MemoVN, G.MemoEG, G.CusObjectID, O.ObjectName, O.Address, '
        + 'O.TAXCode, O.Tel, O.Email, G.SalesmanID, G.PaymentID, G.OrglID, G.OrglRate, G.DevName, G.DevAddress, G.DevReceiver, G.DevPONumber, '
        + 'D.iRow, D.ItemID, I.ItemName, I.InvUMID, D.ColorID, D.ItemSize, D.InvQty, D.InvUnit, D.OrglAmtBefDisc, D.BaseAmtBefDisc, D.DiscPercent, '
        + 'D.OrglAmtDisc, D.BaseAmtDisc, D.VATID, D.OrglAmtVAT, D.BaseAmtVAT, D.OrglAmtAftVAT, D.BaseAmtAftVAT, D.Date1, D.Date2, D.Remarks '
        + 'INTO [' + @T + '] FROM SI_tblSellingOrder G INNER JOIN SI_tblSellingOrderDetail D ON D.MRowID = G.MRowID '
        + 'LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.CusObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID '
        + 'WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''MRowID'') ORDER BY G.DocumentID, D.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
-- The purchase orders listed under @SessionID, one row per line with the order's header and its vendor, and their texts
-- (AP_tblDocumentText) in [..._CZ_tmpPurchasingOrderText].
CREATE PROCEDURE CZ_rptPurchasingOrder @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_CZ_tmpPurchasingOrder'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    EXEC ('DROP TABLE IF EXISTS [' + @T + 'Text]')
    SET @SQL = 'SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, G.MemoVN, G.MemoEG, G.VenObjectID, O.ObjectName, O.Address, '
        + 'O.TAXCode, O.Tel, O.Email, G.BuymanID, G.PaymentID, G.OrglID, G.OrglRate, G.DevName, G.DevAddress, G.DevReceiver, G.DevSONumber, '
        + 'D.iRow, D.ItemID, I.ItemName, I.InvUMID, D.ColorID, D.ItemSize, D.InvQty, D.InvCost, D.OrglAmtBefDisc, D.BaseAmtBefDisc, D.DiscPercent, '
        + 'D.OrglAmtDisc, D.BaseAmtDisc, D.VATID, D.OrglAmtVAT, D.BaseAmtVAT, D.OrglAmtAftVAT, D.BaseAmtAftVAT, D.Date1, D.Date2, D.Remarks '
        + 'INTO [' + @T + '] FROM PI_tblPurchasingOrder G INNER JOIN PI_tblPurchasingOrderDetail D ON D.MRowID = G.MRowID '
        + 'LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.VenObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID '
        + 'WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''MRowID'') ORDER BY G.DocumentID, D.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
    SET @SQL = 'SELECT G.MRowID, G.DocumentID, X.DocText INTO [' + @T + 'Text] FROM PI_tblPurchasingOrder G '
        + 'INNER JOIN AP_tblDocumentText X ON X.MRowID = G.MRowID '
        + 'WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''MRowID'') ORDER BY G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
-- A production or processing order @MRowID: its header and customer, its products (..._CZ_tmpProductionOrder1, line by
-- line when @IsFDetail, else summed by product, colour and size), its materials (...2, likewise by @IsMDetail) and its
-- text (...Text).
CREATE PROCEDURE CZ_rptProductionOrder @MRowID nvarchar(50), @IsFDetail bit = 0, @IsMDetail bit = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_CZ_tmpProductionOrder'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    EXEC ('DROP TABLE IF EXISTS [' + @T + '1]')
    EXEC ('DROP TABLE IF EXISTS [' + @T + '2]')
    EXEC ('DROP TABLE IF EXISTS [' + @T + 'Text]')
    SET @SQL = 'SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, G.MemoVN, G.MemoEG, G.ObjectID, O.ObjectName, O.Address, '
        + 'O.TAXCode, O.Tel, G.FactoryID, G.ExecutorID, G.DevAddress, G.DevReceiver, G.DevShipper, G.DevPayment '
        + 'INTO [' + @T + '] FROM PM_tblProductionOrder G LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID WHERE G.MRowID = @MRowID'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @MRowID
    IF @IsFDetail = 1
        SET @SQL = 'SELECT D.MRowID, D.iRow, D.FItemID, I.ItemName, I.InvUMID, D.FColorID, D.FItemSize, D.InvQty, D.VolQty, D.Date1, D.Date2, D.Remarks '
            + 'INTO [' + @T + '1] FROM PM_tblProductionOrderF D LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID WHERE D.MRowID = @MRowID ORDER BY D.iRow'
    ELSE
        SET @SQL = 'SELECT D.MRowID, D.FItemID, I.ItemName, I.InvUMID, D.FColorID, D.FItemSize, SUM(D.InvQty) AS InvQty, SUM(D.VolQty) AS VolQty, '
            + 'MIN(D.Date1) AS Date1, MAX(D.Date2) AS Date2 INTO [' + @T + '1] FROM PM_tblProductionOrderF D LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID '
            + 'WHERE D.MRowID = @MRowID GROUP BY D.MRowID, D.FItemID, I.ItemName, I.InvUMID, D.FColorID, D.FItemSize ORDER BY D.FItemID'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @MRowID
    IF @IsMDetail = 1
        SET @SQL = 'SELECT D.MRowID, D.iRow, D.FItemID, D.MItemID, I.ItemName, I.InvUMID, D.MColorID, D.MItemSize, D.InvQty, D.VolQty, D.Date1, D.Date2 '
            + 'INTO [' + @T + '2] FROM PM_tblProductionOrderM D LEFT JOIN CF_tblItemList I ON I.ItemID = D.MItemID WHERE D.MRowID = @MRowID ORDER BY D.iRow'
    ELSE
        SET @SQL = 'SELECT D.MRowID, D.MItemID, I.ItemName, I.InvUMID, D.MColorID, D.MItemSize, SUM(D.InvQty) AS InvQty, SUM(D.VolQty) AS VolQty, '
            + 'MIN(D.Date1) AS Date1 INTO [' + @T + '2] FROM PM_tblProductionOrderM D LEFT JOIN CF_tblItemList I ON I.ItemID = D.MItemID '
            + 'WHERE D.MRowID = @MRowID GROUP BY D.MRowID, D.MItemID, I.ItemName, I.InvUMID, D.MColorID, D.MItemSize ORDER BY D.MItemID'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @MRowID
    SET @SQL = 'SELECT MRowID, DocText INTO [' + @T + 'Text] FROM AP_tblDocumentText WHERE MRowID = @MRowID'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @MRowID
END
GO
-- A machine schedule @MRowID for its print (CZ_frmProductionMP): its header and object ([z<OutputName>_CZ_tmpProductionMP]),
-- its order lines (...1) and the materials of those lines in the share scheduled (...2).
CREATE PROCEDURE CZ_rptProductionMP @MRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_CZ_tmpProductionMP'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    EXEC ('DROP TABLE IF EXISTS [' + @T + '1]')
    EXEC ('DROP TABLE IF EXISTS [' + @T + '2]')
    SET @SQL = 'SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.BranchID, G.MemoVN, G.ObjectID, O.ObjectName, G.StageID, G.FactoryID, G.MachineID '
        + 'INTO [' + @T + '] FROM PM_tblProductionMachine G LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID WHERE G.MRowID = @MRowID'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @MRowID
    SET @SQL = 'SELECT D.MRowID, D.iRow, P.DocumentID AS PMID, D.FItemID, I.ItemName, I.InvUMID, D.FColorID, D.FItemSize, D.InvQty, D.Date1, D.Date2, '
        + 'D.WorkHour, D.Remarks INTO [' + @T + '1] FROM PM_tblProductionMachineDetail D LEFT JOIN PM_tblProductionOrder P ON P.MRowID = D.PMMRowID '
        + 'LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID WHERE D.MRowID = @MRowID ORDER BY D.iRow'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @MRowID
    SET @SQL = 'SELECT D.MRowID, M.MItemID, I.ItemName, I.InvUMID, M.MColorID, M.MItemSize, SUM(M.InvQty * D.InvQty / F.InvQty) AS InvQty '
        + 'INTO [' + @T + '2] FROM PM_tblProductionMachineDetail D INNER JOIN PM_tblProductionOrderF F ON F.RowID = D.PMFRowID AND F.InvQty <> 0 '
        + 'INNER JOIN PM_tblProductionOrderM M ON M.PMFRowID = F.RowID LEFT JOIN CF_tblItemList I ON I.ItemID = M.MItemID WHERE D.MRowID = @MRowID '
        + 'GROUP BY D.MRowID, M.MItemID, I.ItemName, I.InvUMID, M.MColorID, M.MItemSize'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @MRowID
END
GO
