-- CZ: the prints of documents (007), filling the z<OutputName>_... table the print layout reads.

-- The sales documents that 032 prints itself: a master plan's lines (SI_frmMasterPlan), a packing list
-- (SI_frmPackingList) and a sales plan (SI_frmSellingPlan), each header repeated on its lines.
CREATE PROCEDURE CZ_rptMasterPlan @SOMRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT S.DocumentID AS SOID, S.DocumentDate AS SODate, S.CusObjectID, O.ObjectName, P.DocumentDate, P.MemoVN, P.Remarks, D.ItemID,
        I.ItemName, I.InvUMID, D.ColorID, D.ItemSize, D.InvQtyRQ, D.InvQtyBA, D.InvQtyPR, D.InvQtyMR, D.InvQtyOR, D.iRow
    INTO #rpt
    FROM SI_tblMasterPlanDetail D INNER JOIN SI_tblMasterPlan P ON P.SOMRowID = D.SOMRowID LEFT JOIN SI_tblSellingOrder S ON S.MRowID = P.SOMRowID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = S.CusObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE P.SOMRowID = @SOMRowID
    ORDER BY D.iRow
    EXEC SI_spReportOut @OutputName, '_CZ_tmpMasterPlan'
END
GO
CREATE PROCEDURE CZ_rptPackingList @MRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT P.PackingNo, P.PackingDate, P.InvoiceNo, P.InvoiceDate, P.ShipmentDate, P.ObjectID, O.ObjectName, O.Address, P.Consignee, P.OrderNo,
        P.Payment, P.LCNo, P.BLNo, P.ContNo, P.SealNo, P.Vessel, P.Port1, P.Port2, P.MemoVN, D.ItemID, D.ItemNo, D.ItemName, D.ColorID, D.ItemSize,
        D.InvQty, D.InvUnit, D.OrglAmt, D.PcsInBox, D.NumberBox, D.PcsWeight, D.NetWeight, D.GrossWeight, D.Remarks
    INTO #rpt
    FROM SI_tblPackingListDetail D INNER JOIN SI_tblPackingList P ON P.MRowID = D.MRowID LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.ObjectID
    WHERE P.MRowID = @MRowID
    ORDER BY D.ItemID
    EXEC SI_spReportOut @OutputName, '_SI_tmpPackingList'
END
GO
CREATE PROCEDURE CZ_rptSellingPlan @MRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT P.PeriodID, P.ObjectID, O.ObjectName, P.SalesmanID, P.MemoVN, D.ItemID, I.ItemName, I.InvUMID, D.InvQty, D.InvUnit, D.BaseAmt, D.Remarks
    INTO #rpt
    FROM SI_tblSellingPlanDetail D INNER JOIN SI_tblSellingPlan P ON P.MRowID = D.MRowID LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.ObjectID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE P.MRowID = @MRowID
    ORDER BY D.iRow, D.ItemID
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingPlan'
END
GO
