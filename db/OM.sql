-- OM: outsourced processing (024): the setup Libs JS_OMSetup reads. Its requests, orders, material issues and receipts,
-- transfers, finished goods, returns, invoices, comparisons and prices share the production tables of PM.sql.

-- IsDenyOEOverOM / IsDenyOFOverOM are the tolerances (percent) over the order that issues and receipts may reach.
CREATE TABLE OM_tblSetup (
    IsActive bit NOT NULL DEFAULT 1,
    IsOMNonePP bit NOT NULL DEFAULT 0,
    iDenyEarlyDay int NOT NULL DEFAULT 0,
    iDenyOverDay int NOT NULL DEFAULT 0,
    IsDenyOEOverOM decimal(28, 4) NOT NULL DEFAULT 0,
    IsDenyOFOverOM decimal(28, 4) NOT NULL DEFAULT 0,
    IsAllowOMChangeF bit NOT NULL DEFAULT 0,
    IsAllowOMChangeM bit NOT NULL DEFAULT 0,
    IsAllowOEChangeM bit NOT NULL DEFAULT 0,
    IsAllowOFQtyEditM bit NOT NULL DEFAULT 0,
    IsColorOM bit NOT NULL DEFAULT 0,
    IsOMPrice bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE OM_spSetup_Save @IsOMNonePP bit, @iDenyEarlyDay int, @iDenyOverDay int, @IsAllowOMChangeF bit, @IsAllowOMChangeM bit,
    @IsAllowOEChangeM bit, @IsAllowOFQtyEditM bit, @IsDenyOEOverOM decimal(28, 4), @IsDenyOFOverOM decimal(28, 4), @IsColorOM bit,
    @IsOMPrice bit, @CreatorID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM OM_tblSetup WHERE IsActive = 1) INSERT INTO OM_tblSetup (IsActive) VALUES (1)
    UPDATE OM_tblSetup SET IsOMNonePP = @IsOMNonePP, iDenyEarlyDay = @iDenyEarlyDay, iDenyOverDay = @iDenyOverDay,
        IsAllowOMChangeF = @IsAllowOMChangeF, IsAllowOMChangeM = @IsAllowOMChangeM, IsAllowOEChangeM = @IsAllowOEChangeM,
        IsAllowOFQtyEditM = @IsAllowOFQtyEditM, IsDenyOEOverOM = @IsDenyOEOverOM, IsDenyOFOverOM = @IsDenyOFOverOM, IsColorOM = @IsColorOM,
        IsOMPrice = @IsOMPrice, CreatorID = @CreatorID
    WHERE IsActive = 1
END
GO
