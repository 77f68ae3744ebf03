-- AD: database maintenance (025 AP_frmDataMaint through Libs JS_DataMaint, and the 006 server's DMT step).

-- Rebuilds the indexes of every table (on the SQL Server stand-in DBCC does nothing: SQLite keeps its indexes itself).
CREATE PROCEDURE AD_spReIndex
AS
BEGIN
    DECLARE @Name nvarchar(300), @Last nvarchar(300)
    SET @Last = ''
    SET @Name = NULL
    SELECT TOP 1 @Name = name FROM sys.tables WHERE name > @Last ORDER BY name
    WHILE @Name IS NOT NULL
    BEGIN
        EXEC ('DBCC DBREINDEX (''' + @Name + ''')')
        SET @Last = @Name
        SET @Name = NULL
        SELECT TOP 1 @Name = name FROM sys.tables WHERE name > @Last ORDER BY name
    END
END
GO
-- The maintenance pass of the database @DataName: clear the scratch data, then rebuild the indexes.
CREATE PROCEDURE AD_spDataMaint @DataName nvarchar(128) = NULL
AS
BEGIN
    EXEC AP_spClear
    EXEC AD_spReIndex
END
GO
-- The due state the lists colour their rows by (the server's DUE step): iSODue and iPODue of the sales and purchase
-- orders (by the earliest delivery date of their lines), iPMDue of the production and processing orders (by the earliest
-- finish date of their products) and iDRDue of the receipt and payment requests (by RequestDate).
-- 9 closed, 8 done (iStatus 2), 5 overdue, 4 due today, 2 due within three days, 1 due later, 3 no date.
CREATE FUNCTION AD_fDueState (@IsClosed bit, @iStatus tinyint, @DueDate datetime)
RETURNS tinyint
AS
BEGIN
    RETURN CASE WHEN @IsClosed = 1 THEN 9 WHEN @iStatus >= 2 THEN 8 WHEN @DueDate IS NULL THEN 3
        WHEN DATEDIFF(DAY, GETDATE(), @DueDate) < 0 THEN 5 WHEN DATEDIFF(DAY, GETDATE(), @DueDate) = 0 THEN 4
        WHEN DATEDIFF(DAY, GETDATE(), @DueDate) <= 3 THEN 2 ELSE 1 END
END
GO
CREATE PROCEDURE AD_spUpdateDue
AS
BEGIN
    UPDATE SI_tblSellingOrder SET iSODue = dbo.AD_fDueState(IsClosed, iStatus,
        (SELECT MIN(D.Date2) FROM SI_tblSellingOrderDetail D WHERE D.MRowID = SI_tblSellingOrder.MRowID))
    UPDATE PI_tblPurchasingOrder SET iPODue = dbo.AD_fDueState(IsClosed, iStatus,
        (SELECT MIN(D.Date2) FROM PI_tblPurchasingOrderDetail D WHERE D.MRowID = PI_tblPurchasingOrder.MRowID))
    UPDATE PM_tblProductionOrder SET iPMDue = dbo.AD_fDueState(IsClosed, iStatus,
        (SELECT MIN(F.Date2) FROM PM_tblProductionOrderF F WHERE F.MRowID = PM_tblProductionOrder.MRowID))
    UPDATE CB_tblPRRequest SET iDRDue = dbo.AD_fDueState(IsClosed, iStatus, RequestDate)
END
GO
-- How far the latest @iTop open orders of each kind (@TransID, '' for all) were carried out (the server's STATUS step):
-- iStatus 0 nothing yet, 1 in part, 2 in full. Sales orders by the goods sold on them, purchase orders by the goods
-- bought on them, production and processing orders by the finished goods received on them.
CREATE PROCEDURE AD_spUpdateStatus @TransID nvarchar(50) = '', @iTop int = 300
AS
BEGIN
    UPDATE SI_tblSellingOrder SET iStatus = dbo.AD_fDoneState(
        (SELECT SUM(D.InvQty) FROM SI_tblSellingOrderDetail D WHERE D.MRowID = SI_tblSellingOrder.MRowID),
        (SELECT SUM(D.InvQty) FROM SI_tblSellingItemDetail D INNER JOIN SI_tblSellingItem G ON G.MRowID = D.MRowID
            WHERE D.SOMRowID = SI_tblSellingOrder.MRowID AND G.TransID <> 'ST'))
    WHERE (ISNULL(@TransID, '') IN ('', TransID))
        AND MRowID IN (SELECT TOP (@iTop) MRowID FROM SI_tblSellingOrder WHERE IsClosed = 0 ORDER BY DocumentDate DESC)
    UPDATE PI_tblPurchasingOrder SET iStatus = dbo.AD_fDoneState(
        (SELECT SUM(D.InvQty) FROM PI_tblPurchasingOrderDetail D WHERE D.MRowID = PI_tblPurchasingOrder.MRowID),
        (SELECT SUM(D.InvQty) FROM PI_tblPurchasingItemDetail D INNER JOIN PI_tblPurchasingItem G ON G.MRowID = D.MRowID
            WHERE D.POMRowID = PI_tblPurchasingOrder.MRowID AND G.TransID <> 'PT'))
    WHERE (ISNULL(@TransID, '') IN ('', TransID))
        AND MRowID IN (SELECT TOP (@iTop) MRowID FROM PI_tblPurchasingOrder WHERE IsClosed = 0 ORDER BY DocumentDate DESC)
    UPDATE PM_tblProductionOrder SET iStatus = dbo.AD_fDoneState(
        (SELECT SUM(F.InvQty) FROM PM_tblProductionOrderF F WHERE F.MRowID = PM_tblProductionOrder.MRowID),
        (SELECT SUM(F.InvQty) FROM PM_tblProductionFinishedF F WHERE F.PMMRowID = PM_tblProductionOrder.MRowID))
    WHERE (ISNULL(@TransID, '') IN ('', TransID))
        AND MRowID IN (SELECT TOP (@iTop) MRowID FROM PM_tblProductionOrder WHERE IsClosed = 0 ORDER BY DocumentDate DESC)
END
GO
-- 0 when nothing of @Qty was done, 2 when @DoneQty reaches it, else 1.
CREATE FUNCTION AD_fDoneState (@Qty decimal(28, 4), @DoneQty decimal(28, 4))
RETURNS tinyint
AS
BEGIN
    RETURN CASE WHEN ISNULL(@DoneQty, 0) <= 0 THEN 0 WHEN ISNULL(@DoneQty, 0) >= ISNULL(@Qty, 0) THEN 2 ELSE 1 END
END
GO
