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
-- The stock document with the scanned number (goods in when @IsImport = 1, out when 0); IsInSpected once it was let through.
CREATE PROCEDURE SC_spImportExport_Get @GJID nvarchar(50), @IsImport bit
AS
    SELECT G.MRowID, G.BranchID, G.DocumentID, G.ObjectID, O.ObjectName, G.MemoVN, G.MemoEG, G.DocumentDate,
        CONVERT(BIT, CASE WHEN EXISTS (SELECT 1 FROM SC_tblInspectedLog L WHERE L.MRowID = G.MRowID AND L.IsInSpected = 1) THEN 1 ELSE 0 END) AS IsInSpected
    FROM IV_tblIEInventory G LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID
    WHERE (G.DocumentID = @GJID) AND (G.TransID = CASE WHEN @IsImport = 1 THEN 'II' ELSE 'IE' END)
GO
CREATE PROCEDURE SC_spImportExportDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.ItemID, I.ItemName, I.InvUMID, D.ColorID, D.ItemSize, D.StoreID, D.InvQty, D.VolQty, D.Remarks
    FROM IV_tblIEInventoryDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE PROCEDURE SC_spInspectedLog_Load @MRowID nvarchar(50)
AS
    SELECT RowID, MRowID, Remarks, IsInSpected, IsLocked, CreatorID, CreatedDate FROM SC_tblInspectedLog WHERE (MRowID = @MRowID) ORDER BY CreatedDate
GO
CREATE PROCEDURE SC_spInspectedLog_Save @MRowID nvarchar(50), @Remarks nvarchar(500), @IsInSpected bit, @CreatorID nvarchar(50)
AS
    INSERT INTO SC_tblInspectedLog (MRowID, Remarks, IsInSpected, CreatorID) VALUES (@MRowID, @Remarks, ISNULL(@IsInSpected, 0), @CreatorID)
GO
