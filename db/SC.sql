-- SC: gate control (010): the checks of the stock documents whose goods pass the gate (imports II in, exports IE out).

CREATE TABLE SC_tblInspectedLog (
    RowID int IDENTITY(1, 1) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NOT NULL,
    Remarks nvarchar(500) NULL,
    IsInSpected bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- The documents whose goods pass the gate: in, the stock receipts (II); out, the stock issues (IE) and the materials issued
-- to production and to processors (ME, OE), all as GateID 'II' or 'IE'.
CREATE VIEW SC_vwGateDocument
AS
    SELECT MRowID, TransID AS GateID, BranchID, DocumentID, DocumentDate, ObjectID, MemoVN, MemoEG FROM IV_tblIEInventory WHERE TransID IN ('II', 'IE')
    UNION ALL
    SELECT MRowID, 'IE', BranchID, DocumentID, DocumentDate, ObjectID, MemoVN, CONVERT(nvarchar(500), NULL) FROM PM_tblProductionMExport
GO
-- The gate document with the scanned number (goods in when @IsImport = 1, out when 0); IsInSpected once it was let through.
CREATE PROCEDURE SC_spImportExport_Get @GJID nvarchar(50), @IsImport bit
AS
    SELECT G.MRowID, G.BranchID, G.DocumentID, G.ObjectID, O.ObjectName, G.MemoVN, G.MemoEG, G.DocumentDate,
        CONVERT(BIT, CASE WHEN EXISTS (SELECT 1 FROM SC_tblInspectedLog L WHERE L.MRowID = G.MRowID AND L.IsInSpected = 1) THEN 1 ELSE 0 END) AS IsInSpected
    FROM SC_vwGateDocument G LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID
    WHERE (G.DocumentID = @GJID) AND (G.GateID = CASE WHEN @IsImport = 1 THEN 'II' ELSE 'IE' END)
GO
CREATE PROCEDURE SC_spImportExportDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.ItemID, I.ItemName, I.InvUMID, D.ColorID, D.ItemSize, D.StoreID, D.InvQty, D.VolQty, D.Remarks FROM (
        SELECT MRowID, ItemID, ColorID, ItemSize, StoreID, InvQty, VolQty, Remarks, iRow FROM IV_tblIEInventoryDetail
        UNION ALL
        SELECT MRowID, ItemID, ColorID, ItemSize, StoreID, InvQty, VolQty, Remarks, iRow FROM PM_tblProductionMExportDetail) D
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE PROCEDURE SC_spInspectedLog_Load @MRowID nvarchar(50)
AS
    SELECT RowID, MRowID, Remarks, IsInSpected, IsLocked, CreatorID, CreatedDate FROM SC_tblInspectedLog WHERE (MRowID = @MRowID) ORDER BY CreatedDate
GO
CREATE PROCEDURE SC_spInspectedLog_Save @MRowID nvarchar(50), @Remarks nvarchar(500), @IsInSpected bit, @CreatorID nvarchar(50)
AS
    INSERT INTO SC_tblInspectedLog (MRowID, Remarks, IsInSpected, CreatorID) VALUES (@MRowID, @Remarks, ISNULL(@IsInSpected, 0), @CreatorID)
GO
-- The gate checks logged from @Date1 to @Date2 of the gate documents of the session's branches: goods out (IE, ME and OE,
-- SC_rptInspectedLogE) or in (imports II, SC_rptInspectedLogI), into [z<OutputName>_SC_tmpInspectedLogE] / ..I.
CREATE PROCEDURE SC_spInspectedLog_Rpt @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @OutputName nvarchar(100), @TransID nvarchar(50)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_SC_tmpInspectedLog' + CASE WHEN @TransID = 'II' THEN 'I' ELSE 'E' END
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.BranchID, G.DocumentID, G.DocumentDate, G.ObjectID, O.ObjectName, G.MemoVN, L.Remarks, L.IsInSpected, L.CreatorID, '
        + 'L.CreatedDate, G.MRowID INTO [' + @T + '] FROM SC_tblInspectedLog L INNER JOIN SC_vwGateDocument G ON G.MRowID = L.MRowID '
        + 'LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID WHERE (G.GateID = @TransID) '
        + 'AND (CONVERT(date, L.CreatedDate) BETWEEN CONVERT(date, @Date1) AND CONVERT(date, @Date2)) '
        + 'AND (G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')) '
        + 'ORDER BY L.CreatedDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @TransID nvarchar(50)',
        @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @TransID = @TransID
END
GO
CREATE PROCEDURE SC_rptInspectedLogE @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @OutputName nvarchar(100)
AS
    EXEC SC_spInspectedLog_Rpt @SessionID, @Date1, @Date2, @OutputName, 'IE'
GO
CREATE PROCEDURE SC_rptInspectedLogI @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @OutputName nvarchar(100)
AS
    EXEC SC_spInspectedLog_Rpt @SessionID, @Date1, @Date2, @OutputName, 'II'
GO
