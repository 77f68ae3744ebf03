-- CF: the master lists (catalogues) that the start-up caches (objects, items) and the ComboCF loaders read.
-- The first two columns of each list are its code and its name: the combo boxes show them.

CREATE TABLE CF_tblObjectList (
    ObjectID nvarchar(50) NOT NULL PRIMARY KEY,
    ObjectName nvarchar(250) NOT NULL,
    CodeID nvarchar(50) NULL,
    Address nvarchar(500) NULL,
    TAXCode nvarchar(50) NULL,
    Tel nvarchar(50) NULL,
    Fax nvarchar(50) NULL,
    Email nvarchar(250) NULL,
    Contact nvarchar(100) NULL,
    Title nvarchar(100) NULL,
    Mobile nvarchar(50) NULL,
    BankNo nvarchar(50) NULL,
    BankName nvarchar(250) NULL,
    BankAddress nvarchar(500) NULL,
    SwiftCode nvarchar(50) NULL,
    DebtRecAcctID nvarchar(50) NULL,
    DebtPayAcctID nvarchar(50) NULL,
    PaymentID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    UserID nvarchar(50) NULL,
    DistrictID nvarchar(50) NULL,
    ProvinceID nvarchar(50) NULL,
    ZoneID nvarchar(50) NULL,
    NationID nvarchar(50) NULL,
    ACode1ID nvarchar(50) NULL,
    ACode2ID nvarchar(50) NULL,
    ACode3ID nvarchar(50) NULL,
    ACode4ID nvarchar(50) NULL,
    ACode5ID nvarchar(50) NULL,
    InvForm nvarchar(50) NULL,
    InvCode nvarchar(50) NULL,
    InvSeri nvarchar(50) NULL,
    Buyer nvarchar(100) NULL,
    BuyMobile nvarchar(50) NULL,
    BuyEmail nvarchar(250) NULL,
    Remarks nvarchar(500) NULL,
    IsCustomer bit NOT NULL DEFAULT 0,
    IsVendor bit NOT NULL DEFAULT 0,
    IsEmployee bit NOT NULL DEFAULT 0,
    IsDenySelling bit NOT NULL DEFAULT 0,
    IsDenyPayment bit NOT NULL DEFAULT 0,
    IsOversea bit NOT NULL DEFAULT 0,
    IsNoneVAT bit NOT NULL DEFAULT 0,
    IsBorrow bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- iItem: 0 service, 1 goods, 2 part; iFGood: 1 finished good ... 3 scrap (Libs JS_Item). The codes and switches an
-- item takes from its group when it is added (001 CF_frmItemList, CF_frmItemGrpList).
CREATE TABLE CF_tblItemList (
    ItemID nvarchar(50) NOT NULL PRIMARY KEY,
    ItemName nvarchar(250) NOT NULL,
    ItemName2 nvarchar(250) NULL,
    ItemGrpID nvarchar(50) NULL,
    Barcode nvarchar(50) NULL,
    Dimension nvarchar(100) NULL,
    Capacity nvarchar(100) NULL,
    Weight nvarchar(100) NULL,
    Descriptions nvarchar(max) NULL,
    InvUMID nvarchar(50) NULL,
    VolUMID nvarchar(50) NULL,
    PkgUMID nvarchar(50) NULL,
    StoreID nvarchar(50) NULL,
    InvAcctID nvarchar(50) NULL,
    InVATID nvarchar(50) NULL,
    OutVATID nvarchar(50) NULL,
    JobID nvarchar(50) NULL,
    StageID nvarchar(50) NULL,
    ACode1ID nvarchar(50) NULL,
    ACode2ID nvarchar(50) NULL,
    ACode3ID nvarchar(50) NULL,
    ACode4ID nvarchar(50) NULL,
    ACode5ID nvarchar(50) NULL,
    CateID nvarchar(50) NULL,
    BrandID nvarchar(50) NULL,
    SeriesID nvarchar(50) NULL,
    ManuID nvarchar(50) NULL,
    MadeInID nvarchar(50) NULL,
    InvMetd nvarchar(10) NULL,
    Factor1 decimal(28, 6) NOT NULL DEFAULT 1,
    Factor2 decimal(28, 6) NOT NULL DEFAULT 1,
    iItem tinyint NOT NULL DEFAULT 1,
    iFGood tinyint NOT NULL DEFAULT 0,
    ImpPer decimal(28, 4) NOT NULL DEFAULT 0,
    ExcPer decimal(28, 4) NOT NULL DEFAULT 0,
    zRatio1 decimal(28, 4) NOT NULL DEFAULT 0,
    iFLevel int NOT NULL DEFAULT 0,
    IsFixedFactor bit NOT NULL DEFAULT 0,
    IsBuy bit NOT NULL DEFAULT 1,
    IsSell bit NOT NULL DEFAULT 1,
    IsFGood bit NOT NULL DEFAULT 0,
    IsERP bit NOT NULL DEFAULT 1,
    IsHRM bit NOT NULL DEFAULT 0,
    IsSeri bit NOT NULL DEFAULT 0,
    IsColor bit NOT NULL DEFAULT 0,
    IsLot bit NOT NULL DEFAULT 0,
    IsSize bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE CF_tblItemGrpList (
    ItemGrpID nvarchar(50) NOT NULL PRIMARY KEY,
    ItemGrpName nvarchar(250) NOT NULL,
    ParentID nvarchar(50) NULL,
    InvUMID nvarchar(50) NULL,
    VolUMID nvarchar(50) NULL,
    PkgUMID nvarchar(50) NULL,
    InvAcctID nvarchar(50) NULL,
    StoreID nvarchar(50) NULL,
    InVATID nvarchar(50) NULL,
    OutVATID nvarchar(50) NULL,
    JobID nvarchar(50) NULL,
    StageID nvarchar(50) NULL,
    CateID nvarchar(50) NULL,
    BrandID nvarchar(50) NULL,
    SeriesID nvarchar(50) NULL,
    ManuID nvarchar(50) NULL,
    MadeInID nvarchar(50) NULL,
    InvMetd nvarchar(10) NULL,
    DashText nvarchar(1) NULL,
    iItem tinyint NOT NULL DEFAULT 1,
    iFGood tinyint NOT NULL DEFAULT 0,
    ImpPer decimal(28, 4) NOT NULL DEFAULT 0,
    ExcPer decimal(28, 4) NOT NULL DEFAULT 0,
    zRatio decimal(28, 4) NOT NULL DEFAULT 0,
    iFLevel int NOT NULL DEFAULT 0,
    iLength tinyint NOT NULL DEFAULT 10,
    IsBuy bit NOT NULL DEFAULT 1,
    IsSell bit NOT NULL DEFAULT 1,
    IsFGood bit NOT NULL DEFAULT 0,
    IsHRM bit NOT NULL DEFAULT 0,
    IsERP bit NOT NULL DEFAULT 1,
    IsSeri bit NOT NULL DEFAULT 0,
    IsColor bit NOT NULL DEFAULT 0,
    IsLot bit NOT NULL DEFAULT 0,
    IsSize bit NOT NULL DEFAULT 0,
    IsUseGrpID bit NOT NULL DEFAULT 0,
    IsUseGrpName bit NOT NULL DEFAULT 0,
    IsAutoByGrpID bit NOT NULL DEFAULT 0,
    IsParent bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- Whether the item groups picked under @SessionID narrow a report: none picked, or every group (the selector's "all"),
-- narrows nothing, so that the items of no group are taken as well.
CREATE FUNCTION CF_fIsItemGrpPicked (@SessionID nvarchar(50))
RETURNS bit
AS
BEGIN
    RETURN CASE WHEN (SELECT COUNT(*) FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ItemGrpID')
        IN (0, (SELECT COUNT(*) FROM CF_tblItemGrpList)) THEN 0 ELSE 1 END
END
GO
-- IsCash and IsDebt are numbers: the cash screens copy them from the picked account into the line and test IsDebt > 0.
CREATE TABLE CF_tblAccountList (AccountID nvarchar(50) NOT NULL PRIMARY KEY, AccountName nvarchar(250) NOT NULL, ParentID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL, IsParent bit NOT NULL DEFAULT 0, IsCash tinyint NOT NULL DEFAULT 0, IsDebt tinyint NOT NULL DEFAULT 0,
    IsInv bit NOT NULL DEFAULT 0, IsVAT bit NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblJobList (JobID nvarchar(50) NOT NULL PRIMARY KEY, JobName nvarchar(250) NOT NULL, ParentID nvarchar(50) NULL,
    IsParent bit NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblCostList (CostID nvarchar(50) NOT NULL PRIMARY KEY, CostName nvarchar(250) NOT NULL, ParentID nvarchar(50) NULL,
    IsParent bit NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblACode1List (ACode1ID nvarchar(50) NOT NULL PRIMARY KEY, ACode1Name nvarchar(250) NOT NULL, ParentID nvarchar(50) NULL,
    IsParent bit NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblACode2List (ACode2ID nvarchar(50) NOT NULL PRIMARY KEY, ACode2Name nvarchar(250) NOT NULL, ParentID nvarchar(50) NULL,
    IsParent bit NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblACode3List (ACode3ID nvarchar(50) NOT NULL PRIMARY KEY, ACode3Name nvarchar(250) NOT NULL, ParentID nvarchar(50) NULL,
    IsParent bit NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblACode4List (ACode4ID nvarchar(50) NOT NULL PRIMARY KEY, ACode4Name nvarchar(250) NOT NULL, ParentID nvarchar(50) NULL,
    IsParent bit NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblACode5List (ACode5ID nvarchar(50) NOT NULL PRIMARY KEY, ACode5Name nvarchar(250) NOT NULL, ParentID nvarchar(50) NULL,
    IsParent bit NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
-- iStore: the kind of store (Libs ComboCF).
CREATE TABLE CF_tblStoreList (StoreID nvarchar(50) NOT NULL PRIMARY KEY, StoreName nvarchar(250) NOT NULL, BranchID nvarchar(50) NULL,
    iStore tinyint NOT NULL DEFAULT 0, IsLocation bit NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblLocationList (LocationID nvarchar(50) NOT NULL PRIMARY KEY, LocationName nvarchar(250) NOT NULL, StoreID nvarchar(50) NULL,
    IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblVATList (VATID nvarchar(50) NOT NULL PRIMARY KEY, VATName nvarchar(250) NOT NULL, VATPer decimal(28, 4) NOT NULL DEFAULT 0,
    IsOutput bit NOT NULL DEFAULT 0, IsAftVAT bit NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblItemColorList (ColorID nvarchar(50) NOT NULL PRIMARY KEY, ColorName nvarchar(250) NOT NULL, IsDimension bit NOT NULL DEFAULT 0,
    Acreage decimal(28, 4) NOT NULL DEFAULT 0, Length decimal(28, 4) NOT NULL DEFAULT 0, Width decimal(28, 4) NOT NULL DEFAULT 0,
    Perimeter decimal(28, 4) NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblForgList (ForgID nvarchar(10) NOT NULL PRIMARY KEY, ForgName nvarchar(100) NOT NULL, ToDayRate decimal(28, 4) NOT NULL DEFAULT 1,
    IsMultiply bit NOT NULL DEFAULT 1)
GO
CREATE TABLE CF_tblNationList (NationID nvarchar(50) NOT NULL PRIMARY KEY, NationName nvarchar(250) NOT NULL, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblPaymentList (PaymentID nvarchar(50) NOT NULL PRIMARY KEY, PaymentName nvarchar(250) NOT NULL, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblPRTypeList (PRTypeID nvarchar(50) NOT NULL PRIMARY KEY, PRTypeName nvarchar(250) NOT NULL, iPRType tinyint NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblTransporterList (TransporterID nvarchar(50) NOT NULL PRIMARY KEY, TransporterName nvarchar(250) NOT NULL, RegisterNo nvarchar(50) NULL,
    Driver nvarchar(100) NULL, LicenseNo nvarchar(50) NULL, ObjectID nvarchar(50) NULL, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblBankList (BankID nvarchar(50) NOT NULL PRIMARY KEY, BankName nvarchar(250) NOT NULL, IsOwner bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblStageList (StageID nvarchar(50) NOT NULL PRIMARY KEY, StageName nvarchar(250) NOT NULL, ParentID nvarchar(50) NULL,
    IsParent bit NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblFactoryList (FactoryID nvarchar(50) NOT NULL PRIMARY KEY, FactoryName nvarchar(250) NOT NULL, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblMachineList (MachineID nvarchar(50) NOT NULL PRIMARY KEY, MachineName nvarchar(250) NOT NULL, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblUMList (UMID nvarchar(50) NOT NULL PRIMARY KEY, UMName nvarchar(250) NOT NULL, DecQty tinyint NOT NULL DEFAULT 2,
    IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblProvinceList (ProvinceID nvarchar(50) NOT NULL PRIMARY KEY, ProvinceName nvarchar(250) NOT NULL, ZoneID nvarchar(50) NULL,
    IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblPackList (PackID nvarchar(50) NOT NULL PRIMARY KEY, PackName1 nvarchar(250) NOT NULL, PackName2 nvarchar(250) NULL,
    iPack int NOT NULL DEFAULT 0, PackText1 nvarchar(250) NULL, PackText2 nvarchar(250) NULL, PackText3 nvarchar(250) NULL,
    IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblComboList (ComboID nvarchar(50) NOT NULL PRIMARY KEY, ComboName1 nvarchar(250) NOT NULL, ComboName2 nvarchar(250) NULL,
    IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblItemAbcList (AbcID nvarchar(50) NOT NULL PRIMARY KEY, AbcName nvarchar(250) NOT NULL)
GO

-- Stores with the user's rights, as AP_ftBranchList: administrators, stores of the user's branch, AP_tblUserAllow 'StoreID'.
CREATE FUNCTION CF_ftStoreList (@UserID nvarchar(50))
RETURNS TABLE
AS
RETURN (
    SELECT S.StoreID, S.StoreName, S.BranchID, S.iStore, S.IsLocation, S.IsLocked,
        CONVERT(BIT, CASE WHEN U.IsAdmin = 1 OR U.BranchID = S.BranchID
            OR EXISTS (SELECT 1 FROM AP_tblUserAllow A WHERE A.CFID = 'StoreID' AND A.CodeID = S.StoreID AND A.IsRead = 1
                AND (A.UserID = @UserID OR A.UserID IN (SELECT GroupID FROM AP_tblUserMap WHERE UserID = @UserID))) THEN 1 ELSE 0 END) AS IsRead,
        CONVERT(BIT, CASE WHEN U.IsAdmin = 1 OR U.BranchID = S.BranchID
            OR EXISTS (SELECT 1 FROM AP_tblUserAllow A WHERE A.CFID = 'StoreID' AND A.CodeID = S.StoreID AND A.IsWrite = 1
                AND (A.UserID = @UserID OR A.UserID IN (SELECT GroupID FROM AP_tblUserMap WHERE UserID = @UserID))) THEN 1 ELSE 0 END) AS IsWrite
    FROM CF_tblStoreList S LEFT JOIN AP_tblUserList U ON U.UserID = @UserID
)
GO
-- The objects (customers, vendors, employees) for the user's cache (Libs JS_Object): administrators read and write every
-- object; a user's or group's rights on an object (AP_tblUserAllow 'CFO', CF_frmUserAllow1/2) decide for it; without them
-- every object may be read, and one assigned to a user (UserID) is written only by that user. @Where is the caller's " WHERE ...".
CREATE PROCEDURE CF_spObjectList_Get @UserID nvarchar(50), @Where nvarchar(max) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT * FROM (SELECT O.ObjectID, O.ObjectName, O.Address, O.TAXCode, O.Tel, O.Contact, O.CodeID, O.DepartmentID, O.UserID, '
        + 'O.PaymentID, O.DebtRecAcctID, O.DebtPayAcctID, O.Email, O.NationID, O.ACode1ID, O.ACode2ID, O.ACode3ID, O.ACode4ID, O.ACode5ID, '
        + 'O.InvForm, O.InvCode, O.InvSeri, O.Buyer, O.IsNoneVAT, O.IsOversea, O.IsBorrow, O.IsDenySelling, O.IsCustomer, O.IsVendor, O.IsEmployee, O.IsLocked, '
        + 'CONVERT(BIT, CASE WHEN ISNULL(U.IsAdmin, 0) = 1 THEN 1 ELSE ISNULL(A.R, 1) END) AS IsRead, '
        + 'CONVERT(BIT, CASE WHEN ISNULL(U.IsAdmin, 0) = 1 THEN 1 WHEN A.W IS NOT NULL THEN A.W '
        + 'WHEN ISNULL(O.UserID, '''') IN ('''', @UserID) THEN 1 ELSE 0 END) AS IsWrite '
        + 'FROM CF_tblObjectList O LEFT JOIN AP_tblUserList U ON U.UserID = @UserID '
        + 'LEFT JOIN (SELECT CodeID, MAX(CONVERT(int, IsRead)) AS R, MAX(CONVERT(int, IsWrite)) AS W FROM AP_tblUserAllow '
        + 'WHERE CFID = ''CFO'' AND (UserID = @UserID OR UserID IN (SELECT GroupID FROM AP_tblUserMap WHERE UserID = @UserID)) '
        + 'GROUP BY CodeID) A ON A.CodeID = O.ObjectID) AS O ' + ISNULL(@Where, '') + ' ORDER BY ObjectID'
    EXEC sp_executesql @SQL, N'@UserID nvarchar(50)', @UserID = @UserID
END
GO
-- The items for the cache (Libs JS_Item); @Where is the caller's " WHERE (IsERP=1)" or " WHERE (IsHRM=1)".
CREATE PROCEDURE CF_spItemList_Get @Where nvarchar(max) = ''
AS
    EXEC ('SELECT ItemID, ItemName, ItemGrpID, InvUMID, Barcode, iItem, iFGood, IsBuy, IsSell, IsFGood, IsERP, IsHRM, IsLocked, '
        + 'VolUMID, PkgUMID, StoreID, InvAcctID, InVATID, OutVATID, Factor1 AS Factor, IsColor, IsSize, IsFixedFactor, IsLot, IsSeri '
        + 'FROM CF_tblItemList ' + ISNULL(@Where, '') + ' ORDER BY ItemID')
GO

-- Districts, zones and the item catalogues' own lists (001 screens; Libs ComboCF pickers).
CREATE TABLE CF_tblDistrictList (
    DistrictID nvarchar(50) NOT NULL PRIMARY KEY,
    DistrictName nvarchar(250) NOT NULL DEFAULT '',
    ProvinceID nvarchar(50) NULL,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE CF_spDistrictList_Save @DistrictID nvarchar(50), @DistrictName nvarchar(250), @ProvinceID nvarchar(50), @IsLocked bit,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblDistrictList WHERE DistrictID = @DistrictID)
        UPDATE CF_tblDistrictList SET DistrictName = @DistrictName, ProvinceID = @ProvinceID,
            IsLocked = @IsLocked WHERE DistrictID = @DistrictID
    ELSE
        INSERT INTO CF_tblDistrictList (DistrictID, DistrictName, ProvinceID, IsLocked, CreatorID)
        VALUES (@DistrictID, @DistrictName, @ProvinceID, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE CF_spDistrictList_Del @DistrictID nvarchar(50)
AS
    DELETE FROM CF_tblDistrictList WHERE DistrictID = @DistrictID
GO
CREATE TABLE CF_tblZoneList (
    ZoneID nvarchar(50) NOT NULL PRIMARY KEY,
    ZoneName nvarchar(250) NOT NULL DEFAULT '',
    NationID nvarchar(50) NULL,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE CF_spZoneList_Save @ZoneID nvarchar(50), @ZoneName nvarchar(250), @NationID nvarchar(50), @IsLocked bit,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblZoneList WHERE ZoneID = @ZoneID)
        UPDATE CF_tblZoneList SET ZoneName = @ZoneName, NationID = @NationID, IsLocked = @IsLocked WHERE ZoneID = @ZoneID
    ELSE
        INSERT INTO CF_tblZoneList (ZoneID, ZoneName, NationID, IsLocked, CreatorID)
        VALUES (@ZoneID, @ZoneName, @NationID, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE CF_spZoneList_Del @ZoneID nvarchar(50)
AS
    DELETE FROM CF_tblZoneList WHERE ZoneID = @ZoneID
GO
CREATE TABLE CF_tblItemCateList (
    CateID nvarchar(50) NOT NULL PRIMARY KEY,
    CateName nvarchar(250) NOT NULL DEFAULT '',
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE CF_spItemCateList_Save @CateID nvarchar(50), @CateName nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblItemCateList WHERE CateID = @CateID)
        UPDATE CF_tblItemCateList SET CateName = @CateName, IsLocked = @IsLocked WHERE CateID = @CateID
    ELSE
        INSERT INTO CF_tblItemCateList (CateID, CateName, IsLocked, CreatorID)
        VALUES (@CateID, @CateName, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE CF_spItemCateList_Del @CateID nvarchar(50)
AS
    DELETE FROM CF_tblItemCateList WHERE CateID = @CateID
GO
CREATE TABLE CF_tblItemMadeInList (
    MadeInID nvarchar(50) NOT NULL PRIMARY KEY,
    MadeInName nvarchar(250) NOT NULL DEFAULT '',
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE CF_spItemMadeInList_Save @MadeInID nvarchar(50), @MadeInName nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblItemMadeInList WHERE MadeInID = @MadeInID)
        UPDATE CF_tblItemMadeInList SET MadeInName = @MadeInName, IsLocked = @IsLocked WHERE MadeInID = @MadeInID
    ELSE
        INSERT INTO CF_tblItemMadeInList (MadeInID, MadeInName, IsLocked, CreatorID)
        VALUES (@MadeInID, @MadeInName, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE CF_spItemMadeInList_Del @MadeInID nvarchar(50)
AS
    DELETE FROM CF_tblItemMadeInList WHERE MadeInID = @MadeInID
GO
CREATE TABLE CF_tblItemManuList (
    ManuID nvarchar(50) NOT NULL PRIMARY KEY,
    ManuName nvarchar(250) NOT NULL DEFAULT '',
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE CF_spItemManuList_Save @ManuID nvarchar(50), @ManuName nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblItemManuList WHERE ManuID = @ManuID)
        UPDATE CF_tblItemManuList SET ManuName = @ManuName, IsLocked = @IsLocked WHERE ManuID = @ManuID
    ELSE
        INSERT INTO CF_tblItemManuList (ManuID, ManuName, IsLocked, CreatorID)
        VALUES (@ManuID, @ManuName, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE CF_spItemManuList_Del @ManuID nvarchar(50)
AS
    DELETE FROM CF_tblItemManuList WHERE ManuID = @ManuID
GO
CREATE TABLE CF_tblItemBrandList (
    BrandID nvarchar(50) NOT NULL PRIMARY KEY,
    BrandName nvarchar(250) NOT NULL DEFAULT '',
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE CF_spItemBrandList_Save @BrandID nvarchar(50), @BrandName nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblItemBrandList WHERE BrandID = @BrandID)
        UPDATE CF_tblItemBrandList SET BrandName = @BrandName, IsLocked = @IsLocked WHERE BrandID = @BrandID
    ELSE
        INSERT INTO CF_tblItemBrandList (BrandID, BrandName, IsLocked, CreatorID)
        VALUES (@BrandID, @BrandName, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE CF_spItemBrandList_Del @BrandID nvarchar(50)
AS
    DELETE FROM CF_tblItemBrandList WHERE BrandID = @BrandID
GO
CREATE TABLE CF_tblItemSeriesList (
    SeriesID nvarchar(50) NOT NULL PRIMARY KEY,
    SeriesName nvarchar(250) NOT NULL DEFAULT '',
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE CF_spItemSeriesList_Save @SeriesID nvarchar(50), @SeriesName nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblItemSeriesList WHERE SeriesID = @SeriesID)
        UPDATE CF_tblItemSeriesList SET SeriesName = @SeriesName, IsLocked = @IsLocked WHERE SeriesID = @SeriesID
    ELSE
        INSERT INTO CF_tblItemSeriesList (SeriesID, SeriesName, IsLocked, CreatorID)
        VALUES (@SeriesID, @SeriesName, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE CF_spItemSeriesList_Del @SeriesID nvarchar(50)
AS
    DELETE FROM CF_tblItemSeriesList WHERE SeriesID = @SeriesID
GO
CREATE TABLE CF_tblItemBinList (
    BinID nvarchar(50) NOT NULL PRIMARY KEY,
    BinText1 nvarchar(250) NOT NULL DEFAULT '',
    BinText2 nvarchar(250) NULL,
    BinStd decimal(28, 4) NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE CF_spItemBinList_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM CF_tblItemBinList' + ISNULL(@Where, '') + ' ORDER BY BinID')
GO
CREATE PROCEDURE CF_spItemBinList_Save @BinID nvarchar(50), @BinText1 nvarchar(250), @BinText2 nvarchar(250), @BinStd decimal(28, 4),
    @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblItemBinList WHERE BinID = @BinID)
        UPDATE CF_tblItemBinList SET BinText1 = @BinText1, BinText2 = @BinText2, BinStd = @BinStd, IsLocked = @IsLocked WHERE BinID = @BinID
    ELSE
        INSERT INTO CF_tblItemBinList (BinID, BinText1, BinText2, BinStd, IsLocked, CreatorID)
        VALUES (@BinID, @BinText1, @BinText2, @BinStd, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE CF_spItemBinList_Del @BinID nvarchar(50)
AS
    DELETE FROM CF_tblItemBinList WHERE BinID = @BinID
GO
CREATE TABLE CF_tblItemBagList (
    BagID nvarchar(50) NOT NULL PRIMARY KEY,
    BagText1 nvarchar(250) NOT NULL DEFAULT '',
    BagText2 nvarchar(250) NULL,
    BagStd decimal(28, 4) NOT NULL DEFAULT 0,
    BinQty decimal(28, 4) NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE CF_spItemBagList_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM CF_tblItemBagList' + ISNULL(@Where, '') + ' ORDER BY BagID')
GO
CREATE PROCEDURE CF_spItemBagList_Save @BagID nvarchar(50), @BagText1 nvarchar(250), @BagText2 nvarchar(250), @BagStd decimal(28, 4),
    @BinQty decimal(28, 4), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblItemBagList WHERE BagID = @BagID)
        UPDATE CF_tblItemBagList SET BagText1 = @BagText1, BagText2 = @BagText2, BagStd = @BagStd, BinQty = @BinQty,
            IsLocked = @IsLocked WHERE BagID = @BagID
    ELSE
        INSERT INTO CF_tblItemBagList (BagID, BagText1, BagText2, BagStd, BinQty, IsLocked, CreatorID)
        VALUES (@BagID, @BagText1, @BagText2, @BagStd, @BinQty, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE CF_spItemBagList_Del @BagID nvarchar(50)
AS
    DELETE FROM CF_tblItemBagList WHERE BagID = @BagID
GO
CREATE TABLE CF_tblItemPalletList (
    PalletID nvarchar(50) NOT NULL PRIMARY KEY,
    PalletText1 nvarchar(250) NOT NULL DEFAULT '',
    PalletText2 nvarchar(250) NULL,
    PalletStd decimal(28, 4) NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE CF_spItemPalletList_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM CF_tblItemPalletList' + ISNULL(@Where, '') + ' ORDER BY PalletID')
GO
CREATE PROCEDURE CF_spItemPalletList_Save @PalletID nvarchar(50), @PalletText1 nvarchar(250), @PalletText2 nvarchar(250),
    @PalletStd decimal(28, 4), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblItemPalletList WHERE PalletID = @PalletID)
        UPDATE CF_tblItemPalletList SET PalletText1 = @PalletText1, PalletText2 = @PalletText2, PalletStd = @PalletStd,
            IsLocked = @IsLocked WHERE PalletID = @PalletID
    ELSE
        INSERT INTO CF_tblItemPalletList (PalletID, PalletText1, PalletText2, PalletStd, IsLocked, CreatorID)
        VALUES (@PalletID, @PalletText1, @PalletText2, @PalletStd, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE CF_spItemPalletList_Del @PalletID nvarchar(50)
AS
    DELETE FROM CF_tblItemPalletList WHERE PalletID = @PalletID
GO
-- A unit's factor to the item's stock unit (CF_frmItemFactor; CF_sfUMFactor).
CREATE TABLE CF_tblItemFactor (
    ItemID nvarchar(50) NOT NULL,
    UMID nvarchar(50) NOT NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE(),
    PRIMARY KEY (ItemID, UMID)
)
GO
CREATE PROCEDURE CF_spItemFactor_Save @ItemID nvarchar(50), @UMID nvarchar(50), @Factor decimal(28, 6), @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblItemFactor WHERE ItemID = @ItemID AND UMID = @UMID)
        UPDATE CF_tblItemFactor SET Factor = @Factor WHERE ItemID = @ItemID AND UMID = @UMID
    ELSE
        INSERT INTO CF_tblItemFactor (ItemID, UMID, Factor, CreatorID)
        VALUES (@ItemID, @UMID, @Factor, @CreatorID)
GO
CREATE PROCEDURE CF_spItemFactor_Del @ItemID nvarchar(50), @UMID nvarchar(50)
AS
    DELETE FROM CF_tblItemFactor WHERE ItemID = @ItemID AND UMID = @UMID
GO
-- Item sizes (Libs JS_IVSetup reads their range).
CREATE TABLE CF_tblItemSizeList (ItemSize int NOT NULL PRIMARY KEY, IsLocked bit NOT NULL DEFAULT 0)
GO
-- The customer's name and sizes of an item (001 CF_frmItemProList through CF_clsItemPro).
CREATE TABLE CF_tblItemPro (
    ItemID nvarchar(50) NOT NULL PRIMARY KEY,
    HQItemID nvarchar(50) NULL,
    HQItemName1 nvarchar(250) NULL,
    HQItemName2 nvarchar(250) NULL,
    TLenght decimal(28, 4) NOT NULL DEFAULT 0,
    TWidth decimal(28, 4) NOT NULL DEFAULT 0,
    BLenght decimal(28, 4) NOT NULL DEFAULT 0,
    BWidth decimal(28, 4) NOT NULL DEFAULT 0,
    Height decimal(28, 4) NOT NULL DEFAULT 0,
    Weight decimal(28, 4) NOT NULL DEFAULT 0,
    Capacity decimal(28, 4) NOT NULL DEFAULT 0,
    Acreage decimal(28, 4) NOT NULL DEFAULT 0,
    Style nvarchar(100) NOT NULL DEFAULT '',
    SizeID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL
)
GO
CREATE PROCEDURE CF_spItemPro_Get @ItemID nvarchar(50)
AS
    SELECT I.ItemName, P.HQItemID, P.HQItemName1, P.HQItemName2, P.TLenght, P.TWidth, P.BLenght, P.BWidth, P.Height, P.Weight, P.Capacity,
        P.Acreage, P.Style, P.SizeID, P.ColorID
    FROM CF_tblItemPro P LEFT JOIN CF_tblItemList I ON I.ItemID = P.ItemID WHERE (P.ItemID = @ItemID)
GO
-- The lists kept through a data class (001 CF_cls*List): @Where is the caller's " WHERE ...".
CREATE PROCEDURE CF_spComboList_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM CF_tblComboList' + ISNULL(@Where, '') + ' ORDER BY ComboID')
GO
CREATE PROCEDURE CF_spPackList_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM CF_tblPackList' + ISNULL(@Where, '') + ' ORDER BY PackID')
GO
CREATE PROCEDURE CF_spStageList_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM CF_tblStageList' + ISNULL(@Where, '') + ' ORDER BY StageID')
GO
CREATE PROCEDURE CF_spTransporterList_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM CF_tblTransporterList' + ISNULL(@Where, '') + ' ORDER BY TransporterID')
GO

-- Save (insert or update on the code) and delete of each master list screen (001 CF_frm*List, CF_cls*List).
CREATE PROCEDURE CF_spAccountList_Save @AccountID nvarchar(50), @ParentID nvarchar(50), @AccountName nvarchar(250), @IsParent bit,
    @OrglID nvarchar(10), @IsCash bit, @IsDebt bit, @IsInv bit, @IsVAT bit, @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblAccountList WHERE AccountID = @AccountID)
        UPDATE CF_tblAccountList SET ParentID = @ParentID, AccountName = @AccountName, IsParent = @IsParent, OrglID = @OrglID,
            IsCash = @IsCash, IsDebt = @IsDebt, IsInv = @IsInv, IsVAT = @IsVAT, IsLocked = @IsLocked WHERE AccountID = @AccountID
    ELSE
        INSERT INTO CF_tblAccountList (AccountID, ParentID, AccountName, IsParent, OrglID, IsCash, IsDebt, IsInv, IsVAT, IsLocked)
        VALUES (@AccountID, @ParentID, @AccountName, @IsParent, @OrglID, @IsCash, @IsDebt, @IsInv, @IsVAT, @IsLocked)
GO
CREATE PROCEDURE CF_spAccountList_Del @AccountID nvarchar(50)
AS
    DELETE FROM CF_tblAccountList WHERE AccountID = @AccountID
GO
CREATE PROCEDURE CF_spJobList_Save @JobID nvarchar(50), @ParentID nvarchar(50), @JobName nvarchar(250), @IsParent bit, @IsLocked bit,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblJobList WHERE JobID = @JobID)
        UPDATE CF_tblJobList SET ParentID = @ParentID, JobName = @JobName, IsParent = @IsParent, IsLocked = @IsLocked WHERE JobID = @JobID
    ELSE
        INSERT INTO CF_tblJobList (JobID, ParentID, JobName, IsParent, IsLocked) VALUES (@JobID, @ParentID, @JobName, @IsParent, @IsLocked)
GO
CREATE PROCEDURE CF_spJobList_Del @JobID nvarchar(50)
AS
    DELETE FROM CF_tblJobList WHERE JobID = @JobID
GO
CREATE PROCEDURE CF_spCostList_Save @CostID nvarchar(50), @ParentID nvarchar(50), @CostName nvarchar(250), @IsParent bit, @IsLocked bit,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblCostList WHERE CostID = @CostID)
        UPDATE CF_tblCostList SET ParentID = @ParentID, CostName = @CostName, IsParent = @IsParent, IsLocked = @IsLocked WHERE CostID = @CostID
    ELSE
        INSERT INTO CF_tblCostList (CostID, ParentID, CostName, IsParent, IsLocked) VALUES (@CostID, @ParentID, @CostName, @IsParent, @IsLocked)
GO
CREATE PROCEDURE CF_spCostList_Del @CostID nvarchar(50)
AS
    DELETE FROM CF_tblCostList WHERE CostID = @CostID
GO
-- The cost items of the sheet imported as z<OutputName>_CostList (CostID, CostName, ParentID): new codes are added, known
-- ones renamed; the screen then shows the whole list.
CREATE PROCEDURE CF_spCostList_Imp @CreatorID nvarchar(50) = NULL, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @Imp nvarchar(200)
    SET @Imp = '[z' + @OutputName + '_CostList]'
    EXEC ('UPDATE CF_tblCostList SET CostName = I.CostName, ParentID = I.ParentID FROM ' + @Imp + ' I WHERE I.CostID = CF_tblCostList.CostID')
    EXEC ('INSERT INTO CF_tblCostList (CostID, CostName, ParentID) SELECT I.CostID, I.CostName, I.ParentID FROM ' + @Imp
        + ' I WHERE ISNULL(I.CostID, '''') <> '''' AND NOT EXISTS (SELECT 1 FROM CF_tblCostList C WHERE C.CostID = I.CostID)')
    SELECT * FROM CF_tblCostList ORDER BY CostID
END
GO
CREATE PROCEDURE CF_spACode1List_Save @ACode1ID nvarchar(50), @ParentID nvarchar(50), @ACode1Name nvarchar(250), @IsParent bit, @IsLocked bit,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblACode1List WHERE ACode1ID = @ACode1ID)
        UPDATE CF_tblACode1List SET ParentID = @ParentID, ACode1Name = @ACode1Name, IsParent = @IsParent, IsLocked = @IsLocked
        WHERE ACode1ID = @ACode1ID
    ELSE
        INSERT INTO CF_tblACode1List (ACode1ID, ParentID, ACode1Name, IsParent, IsLocked) VALUES (@ACode1ID, @ParentID, @ACode1Name, @IsParent, @IsLocked)
GO
CREATE PROCEDURE CF_spACode1List_Del @ACode1ID nvarchar(50)
AS
    DELETE FROM CF_tblACode1List WHERE ACode1ID = @ACode1ID
GO
CREATE PROCEDURE CF_spACode2List_Save @ACode2ID nvarchar(50), @ParentID nvarchar(50), @ACode2Name nvarchar(250), @IsParent bit, @IsLocked bit,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblACode2List WHERE ACode2ID = @ACode2ID)
        UPDATE CF_tblACode2List SET ParentID = @ParentID, ACode2Name = @ACode2Name, IsParent = @IsParent, IsLocked = @IsLocked
        WHERE ACode2ID = @ACode2ID
    ELSE
        INSERT INTO CF_tblACode2List (ACode2ID, ParentID, ACode2Name, IsParent, IsLocked) VALUES (@ACode2ID, @ParentID, @ACode2Name, @IsParent, @IsLocked)
GO
CREATE PROCEDURE CF_spACode2List_Del @ACode2ID nvarchar(50)
AS
    DELETE FROM CF_tblACode2List WHERE ACode2ID = @ACode2ID
GO
CREATE PROCEDURE CF_spACode3List_Save @ACode3ID nvarchar(50), @ParentID nvarchar(50), @ACode3Name nvarchar(250), @IsParent bit, @IsLocked bit,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblACode3List WHERE ACode3ID = @ACode3ID)
        UPDATE CF_tblACode3List SET ParentID = @ParentID, ACode3Name = @ACode3Name, IsParent = @IsParent, IsLocked = @IsLocked
        WHERE ACode3ID = @ACode3ID
    ELSE
        INSERT INTO CF_tblACode3List (ACode3ID, ParentID, ACode3Name, IsParent, IsLocked) VALUES (@ACode3ID, @ParentID, @ACode3Name, @IsParent, @IsLocked)
GO
CREATE PROCEDURE CF_spACode3List_Del @ACode3ID nvarchar(50)
AS
    DELETE FROM CF_tblACode3List WHERE ACode3ID = @ACode3ID
GO
CREATE PROCEDURE CF_spACode4List_Save @ACode4ID nvarchar(50), @ParentID nvarchar(50), @ACode4Name nvarchar(250), @IsParent bit, @IsLocked bit,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblACode4List WHERE ACode4ID = @ACode4ID)
        UPDATE CF_tblACode4List SET ParentID = @ParentID, ACode4Name = @ACode4Name, IsParent = @IsParent, IsLocked = @IsLocked
        WHERE ACode4ID = @ACode4ID
    ELSE
        INSERT INTO CF_tblACode4List (ACode4ID, ParentID, ACode4Name, IsParent, IsLocked) VALUES (@ACode4ID, @ParentID, @ACode4Name, @IsParent, @IsLocked)
GO
CREATE PROCEDURE CF_spACode4List_Del @ACode4ID nvarchar(50)
AS
    DELETE FROM CF_tblACode4List WHERE ACode4ID = @ACode4ID
GO
CREATE PROCEDURE CF_spACode5List_Save @ACode5ID nvarchar(50), @ParentID nvarchar(50), @ACode5Name nvarchar(250), @IsParent bit, @IsLocked bit,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblACode5List WHERE ACode5ID = @ACode5ID)
        UPDATE CF_tblACode5List SET ParentID = @ParentID, ACode5Name = @ACode5Name, IsParent = @IsParent, IsLocked = @IsLocked
        WHERE ACode5ID = @ACode5ID
    ELSE
        INSERT INTO CF_tblACode5List (ACode5ID, ParentID, ACode5Name, IsParent, IsLocked) VALUES (@ACode5ID, @ParentID, @ACode5Name, @IsParent, @IsLocked)
GO
CREATE PROCEDURE CF_spACode5List_Del @ACode5ID nvarchar(50)
AS
    DELETE FROM CF_tblACode5List WHERE ACode5ID = @ACode5ID
GO
CREATE PROCEDURE CF_spStoreList_Save @StoreID nvarchar(50), @StoreName nvarchar(250), @BranchID nvarchar(50), @iStore tinyint, @IsLocked bit,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblStoreList WHERE StoreID = @StoreID)
        UPDATE CF_tblStoreList SET StoreName = @StoreName, BranchID = @BranchID, iStore = @iStore, IsLocked = @IsLocked WHERE StoreID = @StoreID
    ELSE
        INSERT INTO CF_tblStoreList (StoreID, StoreName, BranchID, iStore, IsLocked) VALUES (@StoreID, @StoreName, @BranchID, @iStore, @IsLocked)
GO
CREATE PROCEDURE CF_spStoreList_Del @StoreID nvarchar(50)
AS
    DELETE FROM CF_tblStoreList WHERE StoreID = @StoreID
GO
CREATE PROCEDURE CF_spLocationList_Save @LocationID nvarchar(50), @LocationName nvarchar(250), @StoreID nvarchar(50), @IsLocked bit,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblLocationList WHERE LocationID = @LocationID)
        UPDATE CF_tblLocationList SET LocationName = @LocationName, StoreID = @StoreID, IsLocked = @IsLocked WHERE LocationID = @LocationID
    ELSE
        INSERT INTO CF_tblLocationList (LocationID, LocationName, StoreID, IsLocked) VALUES (@LocationID, @LocationName, @StoreID, @IsLocked)
GO
CREATE PROCEDURE CF_spLocationList_Del @LocationID nvarchar(50)
AS
    DELETE FROM CF_tblLocationList WHERE LocationID = @LocationID
GO
CREATE PROCEDURE CF_spVATList_Save @VATID nvarchar(50), @VATName nvarchar(250), @VATPer decimal(28, 4), @IsOutput bit, @IsAftVAT bit,
    @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblVATList WHERE VATID = @VATID)
        UPDATE CF_tblVATList SET VATName = @VATName, VATPer = @VATPer, IsOutput = @IsOutput, IsAftVAT = @IsAftVAT, IsLocked = @IsLocked
        WHERE VATID = @VATID
    ELSE
        INSERT INTO CF_tblVATList (VATID, VATName, VATPer, IsOutput, IsAftVAT, IsLocked) VALUES (@VATID, @VATName, @VATPer, @IsOutput, @IsAftVAT, @IsLocked)
GO
CREATE PROCEDURE CF_spVATList_Del @VATID nvarchar(50)
AS
    DELETE FROM CF_tblVATList WHERE VATID = @VATID
GO
CREATE PROCEDURE CF_spItemColorList_Save @ColorID nvarchar(50), @ColorName nvarchar(250), @IsDimension bit, @Length decimal(28, 4),
    @Width decimal(28, 4), @Perimeter decimal(28, 4), @Acreage decimal(28, 4), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblItemColorList WHERE ColorID = @ColorID)
        UPDATE CF_tblItemColorList SET ColorName = @ColorName, IsDimension = @IsDimension, Length = @Length, Width = @Width,
            Perimeter = @Perimeter, Acreage = @Acreage, IsLocked = @IsLocked WHERE ColorID = @ColorID
    ELSE
        INSERT INTO CF_tblItemColorList (ColorID, ColorName, IsDimension, Length, Width, Perimeter, Acreage, IsLocked)
        VALUES (@ColorID, @ColorName, @IsDimension, @Length, @Width, @Perimeter, @Acreage, @IsLocked)
GO
CREATE PROCEDURE CF_spItemColorList_Del @ColorID nvarchar(50)
AS
    DELETE FROM CF_tblItemColorList WHERE ColorID = @ColorID
GO
CREATE PROCEDURE CF_spForgList_Save @ForgID nvarchar(10), @ForgName nvarchar(100), @ToDayRate decimal(28, 4), @IsMultiply bit,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblForgList WHERE ForgID = @ForgID)
        UPDATE CF_tblForgList SET ForgName = @ForgName, ToDayRate = @ToDayRate, IsMultiply = @IsMultiply WHERE ForgID = @ForgID
    ELSE
        INSERT INTO CF_tblForgList (ForgID, ForgName, ToDayRate, IsMultiply) VALUES (@ForgID, @ForgName, @ToDayRate, @IsMultiply)
GO
CREATE PROCEDURE CF_spForgList_Del @ForgID nvarchar(10)
AS
    DELETE FROM CF_tblForgList WHERE ForgID = @ForgID
GO
CREATE PROCEDURE CF_spNationList_Save @NationID nvarchar(50), @NationName nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblNationList WHERE NationID = @NationID)
        UPDATE CF_tblNationList SET NationName = @NationName, IsLocked = @IsLocked WHERE NationID = @NationID
    ELSE
        INSERT INTO CF_tblNationList (NationID, NationName, IsLocked) VALUES (@NationID, @NationName, @IsLocked)
GO
CREATE PROCEDURE CF_spNationList_Del @NationID nvarchar(50)
AS
    DELETE FROM CF_tblNationList WHERE NationID = @NationID
GO
CREATE PROCEDURE CF_spPaymentList_Save @PaymentID nvarchar(50), @PaymentName nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblPaymentList WHERE PaymentID = @PaymentID)
        UPDATE CF_tblPaymentList SET PaymentName = @PaymentName, IsLocked = @IsLocked WHERE PaymentID = @PaymentID
    ELSE
        INSERT INTO CF_tblPaymentList (PaymentID, PaymentName, IsLocked) VALUES (@PaymentID, @PaymentName, @IsLocked)
GO
CREATE PROCEDURE CF_spPaymentList_Del @PaymentID nvarchar(50)
AS
    DELETE FROM CF_tblPaymentList WHERE PaymentID = @PaymentID
GO
CREATE PROCEDURE CF_spPRTypeList_Save @PRTypeID nvarchar(50), @PRTypeName nvarchar(250), @iPRType tinyint, @IsLocked bit,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblPRTypeList WHERE PRTypeID = @PRTypeID)
        UPDATE CF_tblPRTypeList SET PRTypeName = @PRTypeName, iPRType = @iPRType, IsLocked = @IsLocked WHERE PRTypeID = @PRTypeID
    ELSE
        INSERT INTO CF_tblPRTypeList (PRTypeID, PRTypeName, iPRType, IsLocked) VALUES (@PRTypeID, @PRTypeName, @iPRType, @IsLocked)
GO
CREATE PROCEDURE CF_spPRTypeList_Del @PRTypeID nvarchar(50)
AS
    DELETE FROM CF_tblPRTypeList WHERE PRTypeID = @PRTypeID
GO
CREATE PROCEDURE CF_spTransporterList_Save @TransporterID nvarchar(50), @TransporterName nvarchar(250), @RegisterNo nvarchar(50),
    @Driver nvarchar(100), @LicenseNo nvarchar(50), @ObjectID nvarchar(50), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblTransporterList WHERE TransporterID = @TransporterID)
        UPDATE CF_tblTransporterList SET TransporterName = @TransporterName, RegisterNo = @RegisterNo, Driver = @Driver,
            LicenseNo = @LicenseNo, ObjectID = @ObjectID, IsLocked = @IsLocked WHERE TransporterID = @TransporterID
    ELSE
        INSERT INTO CF_tblTransporterList (TransporterID, TransporterName, RegisterNo, Driver, LicenseNo, ObjectID, IsLocked)
        VALUES (@TransporterID, @TransporterName, @RegisterNo, @Driver, @LicenseNo, @ObjectID, @IsLocked)
GO
CREATE PROCEDURE CF_spTransporterList_Del @TransporterID nvarchar(50)
AS
    DELETE FROM CF_tblTransporterList WHERE TransporterID = @TransporterID
GO
CREATE PROCEDURE CF_spComboList_Save @ComboID nvarchar(50), @ComboName1 nvarchar(250), @ComboName2 nvarchar(250), @IsLocked bit,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblComboList WHERE ComboID = @ComboID)
        UPDATE CF_tblComboList SET ComboName1 = @ComboName1, ComboName2 = @ComboName2, IsLocked = @IsLocked WHERE ComboID = @ComboID
    ELSE
        INSERT INTO CF_tblComboList (ComboID, ComboName1, ComboName2, IsLocked) VALUES (@ComboID, @ComboName1, @ComboName2, @IsLocked)
GO
CREATE PROCEDURE CF_spComboList_Del @ComboID nvarchar(50)
AS
    DELETE FROM CF_tblComboList WHERE ComboID = @ComboID
GO
CREATE PROCEDURE CF_spPackList_Save @PackID nvarchar(50), @PackName1 nvarchar(250), @PackName2 nvarchar(250), @iPack int,
    @PackText1 nvarchar(250), @PackText2 nvarchar(250), @PackText3 nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblPackList WHERE PackID = @PackID)
        UPDATE CF_tblPackList SET PackName1 = @PackName1, PackName2 = @PackName2, iPack = @iPack, PackText1 = @PackText1,
            PackText2 = @PackText2, PackText3 = @PackText3, IsLocked = @IsLocked WHERE PackID = @PackID
    ELSE
        INSERT INTO CF_tblPackList (PackID, PackName1, PackName2, iPack, PackText1, PackText2, PackText3, IsLocked)
        VALUES (@PackID, @PackName1, @PackName2, @iPack, @PackText1, @PackText2, @PackText3, @IsLocked)
GO
CREATE PROCEDURE CF_spPackList_Del @PackID nvarchar(50)
AS
    DELETE FROM CF_tblPackList WHERE PackID = @PackID
GO
CREATE PROCEDURE CF_spItemAbcList_Save @AbcID nvarchar(50), @AbcName nvarchar(250), @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblItemAbcList WHERE AbcID = @AbcID)
        UPDATE CF_tblItemAbcList SET AbcName = @AbcName WHERE AbcID = @AbcID
    ELSE
        INSERT INTO CF_tblItemAbcList (AbcID, AbcName) VALUES (@AbcID, @AbcName)
GO
CREATE PROCEDURE CF_spItemAbcList_Del @AbcID nvarchar(50)
AS
    DELETE FROM CF_tblItemAbcList WHERE AbcID = @AbcID
GO
CREATE PROCEDURE CF_spFactoryList_Save @FactoryID nvarchar(50), @FactoryName nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblFactoryList WHERE FactoryID = @FactoryID)
        UPDATE CF_tblFactoryList SET FactoryName = @FactoryName, IsLocked = @IsLocked WHERE FactoryID = @FactoryID
    ELSE
        INSERT INTO CF_tblFactoryList (FactoryID, FactoryName, IsLocked) VALUES (@FactoryID, @FactoryName, @IsLocked)
GO
CREATE PROCEDURE CF_spFactoryList_Del @FactoryID nvarchar(50)
AS
    DELETE FROM CF_tblFactoryList WHERE FactoryID = @FactoryID
GO
CREATE PROCEDURE CF_spMachineList_Save @MachineID nvarchar(50), @MachineName nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblMachineList WHERE MachineID = @MachineID)
        UPDATE CF_tblMachineList SET MachineName = @MachineName, IsLocked = @IsLocked WHERE MachineID = @MachineID
    ELSE
        INSERT INTO CF_tblMachineList (MachineID, MachineName, IsLocked) VALUES (@MachineID, @MachineName, @IsLocked)
GO
CREATE PROCEDURE CF_spMachineList_Del @MachineID nvarchar(50)
AS
    DELETE FROM CF_tblMachineList WHERE MachineID = @MachineID
GO
CREATE PROCEDURE CF_spStageList_Save @StageID nvarchar(50), @StageName nvarchar(250), @ParentID nvarchar(50), @IsParent bit, @IsLocked bit,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblStageList WHERE StageID = @StageID)
        UPDATE CF_tblStageList SET StageName = @StageName, ParentID = @ParentID, IsParent = @IsParent, IsLocked = @IsLocked WHERE StageID = @StageID
    ELSE
        INSERT INTO CF_tblStageList (StageID, StageName, ParentID, IsParent, IsLocked) VALUES (@StageID, @StageName, @ParentID, @IsParent, @IsLocked)
GO
CREATE PROCEDURE CF_spStageList_Del @StageID nvarchar(50)
AS
    DELETE FROM CF_tblStageList WHERE StageID = @StageID
GO
CREATE PROCEDURE CF_spBankList_Save @BankID nvarchar(50), @BankName nvarchar(250), @IsOwner bit, @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblBankList WHERE BankID = @BankID)
        UPDATE CF_tblBankList SET BankName = @BankName, IsOwner = @IsOwner, IsLocked = @IsLocked WHERE BankID = @BankID
    ELSE
        INSERT INTO CF_tblBankList (BankID, BankName, IsOwner, IsLocked) VALUES (@BankID, @BankName, @IsOwner, @IsLocked)
GO
CREATE PROCEDURE CF_spBankList_Del @BankID nvarchar(50)
AS
    DELETE FROM CF_tblBankList WHERE BankID = @BankID
GO
CREATE PROCEDURE CF_spProvinceList_Save @ProvinceID nvarchar(50), @ProvinceName nvarchar(250), @ZoneID nvarchar(50), @IsLocked bit,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblProvinceList WHERE ProvinceID = @ProvinceID)
        UPDATE CF_tblProvinceList SET ProvinceName = @ProvinceName, ZoneID = @ZoneID, IsLocked = @IsLocked WHERE ProvinceID = @ProvinceID
    ELSE
        INSERT INTO CF_tblProvinceList (ProvinceID, ProvinceName, ZoneID, IsLocked) VALUES (@ProvinceID, @ProvinceName, @ZoneID, @IsLocked)
GO
CREATE PROCEDURE CF_spProvinceList_Del @ProvinceID nvarchar(50)
AS
    DELETE FROM CF_tblProvinceList WHERE ProvinceID = @ProvinceID
GO
CREATE PROCEDURE CF_spUMList_Save @UMID nvarchar(50), @UMName nvarchar(250), @DecQty tinyint, @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblUMList WHERE UMID = @UMID)
        UPDATE CF_tblUMList SET UMName = @UMName, DecQty = @DecQty, IsLocked = @IsLocked WHERE UMID = @UMID
    ELSE
        INSERT INTO CF_tblUMList (UMID, UMName, DecQty, IsLocked) VALUES (@UMID, @UMName, @DecQty, @IsLocked)
GO
CREATE PROCEDURE CF_spUMList_Del @UMID nvarchar(50)
AS
    DELETE FROM CF_tblUMList WHERE UMID = @UMID
GO
CREATE PROCEDURE CF_spItemGrpList_Save @ItemGrpID nvarchar(50), @ItemGrpName nvarchar(250), @IsBuy bit, @IsSell bit, @IsFGood bit,
    @IsHRM bit, @IsERP bit, @IsSeri bit, @IsColor bit, @IsLot bit, @IsSize bit, @IsUseGrpID bit, @IsUseGrpName bit, @IsAutoByGrpID bit,
    @IsLocked bit, @InvUMID nvarchar(50), @VolUMID nvarchar(50), @PkgUMID nvarchar(50), @InvAcctID nvarchar(50), @StoreID nvarchar(50),
    @InVATID nvarchar(50), @OutVATID nvarchar(50), @JobID nvarchar(50), @StageID nvarchar(50), @CateID nvarchar(50), @BrandID nvarchar(50),
    @SeriesID nvarchar(50), @ManuID nvarchar(50), @MadeInID nvarchar(50), @InvMetd nvarchar(10), @iItem tinyint, @iFGood tinyint,
    @ImpPer decimal(28, 4), @ExcPer decimal(28, 4), @zRatio decimal(28, 4), @iFLevel int, @iLength tinyint, @DashText nvarchar(1),
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblItemGrpList WHERE ItemGrpID = @ItemGrpID)
        UPDATE CF_tblItemGrpList SET ItemGrpName = @ItemGrpName, IsBuy = @IsBuy, IsSell = @IsSell, IsFGood = @IsFGood, IsHRM = @IsHRM,
            IsERP = @IsERP, IsSeri = @IsSeri, IsColor = @IsColor, IsLot = @IsLot, IsSize = @IsSize, IsUseGrpID = @IsUseGrpID,
            IsUseGrpName = @IsUseGrpName, IsAutoByGrpID = @IsAutoByGrpID, IsLocked = @IsLocked, InvUMID = @InvUMID, VolUMID = @VolUMID,
            PkgUMID = @PkgUMID, InvAcctID = @InvAcctID, StoreID = @StoreID, InVATID = @InVATID, OutVATID = @OutVATID, JobID = @JobID,
            StageID = @StageID, CateID = @CateID, BrandID = @BrandID, SeriesID = @SeriesID, ManuID = @ManuID, MadeInID = @MadeInID,
            InvMetd = @InvMetd, iItem = @iItem, iFGood = @iFGood, ImpPer = @ImpPer, ExcPer = @ExcPer, zRatio = @zRatio, iFLevel = @iFLevel,
            iLength = @iLength, DashText = @DashText
        WHERE ItemGrpID = @ItemGrpID
    ELSE
        INSERT INTO CF_tblItemGrpList (ItemGrpID, ItemGrpName, IsBuy, IsSell, IsFGood, IsHRM, IsERP, IsSeri, IsColor, IsLot, IsSize, IsUseGrpID,
            IsUseGrpName, IsAutoByGrpID, IsLocked, InvUMID, VolUMID, PkgUMID, InvAcctID, StoreID, InVATID, OutVATID, JobID, StageID, CateID,
            BrandID, SeriesID, ManuID, MadeInID, InvMetd, iItem, iFGood, ImpPer, ExcPer, zRatio, iFLevel, iLength, DashText, CreatorID)
        VALUES (@ItemGrpID, @ItemGrpName, @IsBuy, @IsSell, @IsFGood, @IsHRM, @IsERP, @IsSeri, @IsColor, @IsLot, @IsSize, @IsUseGrpID,
            @IsUseGrpName, @IsAutoByGrpID, @IsLocked, @InvUMID, @VolUMID, @PkgUMID, @InvAcctID, @StoreID, @InVATID, @OutVATID, @JobID, @StageID,
            @CateID, @BrandID, @SeriesID, @ManuID, @MadeInID, @InvMetd, @iItem, @iFGood, @ImpPer, @ExcPer, @zRatio, @iFLevel, @iLength,
            @DashText, @CreatorID)
GO
CREATE PROCEDURE CF_spItemGrpList_Del @ItemGrpID nvarchar(50)
AS
    DELETE FROM CF_tblItemGrpList WHERE ItemGrpID = @ItemGrpID
GO
-- An item; a new one takes its kind (iItem) from its group, the screen passes the rest.
CREATE PROCEDURE CF_spItemList_Save @ItemID nvarchar(50), @ItemName nvarchar(250), @ItemName2 nvarchar(250), @Barcode nvarchar(50),
    @Dimension nvarchar(100), @Capacity nvarchar(100), @Weight nvarchar(100), @Descriptions nvarchar(max), @ItemGrpID nvarchar(50),
    @InvUMID nvarchar(50), @VolUMID nvarchar(50), @PkgUMID nvarchar(50), @StoreID nvarchar(50), @InvAcctID nvarchar(50),
    @InVATID nvarchar(50), @OutVATID nvarchar(50), @JobID nvarchar(50), @StageID nvarchar(50), @ACode1ID nvarchar(50),
    @ACode2ID nvarchar(50), @ACode3ID nvarchar(50), @ACode4ID nvarchar(50), @ACode5ID nvarchar(50), @CateID nvarchar(50),
    @BrandID nvarchar(50), @SeriesID nvarchar(50), @ManuID nvarchar(50), @MadeInID nvarchar(50), @InvMetd nvarchar(10),
    @Factor1 decimal(28, 6), @Factor2 decimal(28, 6), @iFGood tinyint, @ImpPer decimal(28, 4), @ExcPer decimal(28, 4),
    @zRatio1 decimal(28, 4), @iFLevel int, @IsFixedFactor bit, @IsBuy bit, @IsSell bit, @IsFGood bit, @IsHRM bit, @IsERP bit,
    @IsSeri bit, @IsColor bit, @IsLot bit, @IsSize bit, @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblItemList WHERE ItemID = @ItemID)
        UPDATE CF_tblItemList SET ItemName = @ItemName, ItemName2 = @ItemName2, Barcode = @Barcode, Dimension = @Dimension,
            Capacity = @Capacity, Weight = @Weight, Descriptions = @Descriptions, ItemGrpID = @ItemGrpID, InvUMID = @InvUMID,
            VolUMID = @VolUMID, PkgUMID = @PkgUMID, StoreID = @StoreID, InvAcctID = @InvAcctID, InVATID = @InVATID, OutVATID = @OutVATID,
            JobID = @JobID, StageID = @StageID, ACode1ID = @ACode1ID, ACode2ID = @ACode2ID, ACode3ID = @ACode3ID, ACode4ID = @ACode4ID,
            ACode5ID = @ACode5ID, CateID = @CateID, BrandID = @BrandID, SeriesID = @SeriesID, ManuID = @ManuID, MadeInID = @MadeInID,
            InvMetd = @InvMetd, Factor1 = @Factor1, Factor2 = @Factor2, iFGood = @iFGood, ImpPer = @ImpPer, ExcPer = @ExcPer,
            zRatio1 = @zRatio1, iFLevel = @iFLevel, IsFixedFactor = @IsFixedFactor, IsBuy = @IsBuy, IsSell = @IsSell, IsFGood = @IsFGood,
            IsHRM = @IsHRM, IsERP = @IsERP, IsSeri = @IsSeri, IsColor = @IsColor, IsLot = @IsLot, IsSize = @IsSize, IsLocked = @IsLocked
        WHERE ItemID = @ItemID
    ELSE
        INSERT INTO CF_tblItemList (ItemID, ItemName, ItemName2, Barcode, Dimension, Capacity, Weight, Descriptions, ItemGrpID, InvUMID,
            VolUMID, PkgUMID, StoreID, InvAcctID, InVATID, OutVATID, JobID, StageID, ACode1ID, ACode2ID, ACode3ID, ACode4ID, ACode5ID,
            CateID, BrandID, SeriesID, ManuID, MadeInID, InvMetd, Factor1, Factor2, iItem, iFGood, ImpPer, ExcPer, zRatio1, iFLevel,
            IsFixedFactor, IsBuy, IsSell, IsFGood, IsHRM, IsERP, IsSeri, IsColor, IsLot, IsSize, IsLocked, CreatorID)
        VALUES (@ItemID, @ItemName, @ItemName2, @Barcode, @Dimension, @Capacity, @Weight, @Descriptions, @ItemGrpID, @InvUMID,
            @VolUMID, @PkgUMID, @StoreID, @InvAcctID, @InVATID, @OutVATID, @JobID, @StageID, @ACode1ID, @ACode2ID, @ACode3ID, @ACode4ID,
            @ACode5ID, @CateID, @BrandID, @SeriesID, @ManuID, @MadeInID, @InvMetd, @Factor1, @Factor2,
            ISNULL((SELECT iItem FROM CF_tblItemGrpList WHERE ItemGrpID = @ItemGrpID), 1), @iFGood, @ImpPer, @ExcPer, @zRatio1, @iFLevel,
            @IsFixedFactor, @IsBuy, @IsSell, @IsFGood, @IsHRM, @IsERP, @IsSeri, @IsColor, @IsLot, @IsSize, @IsLocked, @CreatorID)
GO
-- An item with what is kept per item: its unit factors, properties, customer names and pictures.
CREATE PROCEDURE CF_spItemList_Del @ItemID nvarchar(50)
AS
BEGIN
    DELETE FROM CF_tblItemFactor WHERE ItemID = @ItemID
    DELETE FROM CF_tblItemPro WHERE ItemID = @ItemID
    DELETE FROM CF_tblItemCus WHERE ItemID = @ItemID
    DELETE FROM CF_tblItemPicture WHERE ItemID = @ItemID
    DELETE FROM CF_tblItemList WHERE ItemID = @ItemID
END
GO
CREATE PROCEDURE CF_spObjectList_Save @ObjectID nvarchar(50), @CodeID nvarchar(50), @ObjectName nvarchar(250), @Address nvarchar(500),
    @TAXCode nvarchar(50), @IsCustomer bit, @IsVendor bit, @IsEmployee bit, @Tel nvarchar(50), @Fax nvarchar(50), @Email nvarchar(250),
    @Contact nvarchar(100), @Title nvarchar(100), @Mobile nvarchar(50), @BankNo nvarchar(50), @BankName nvarchar(250),
    @BankAddress nvarchar(500), @SwiftCode nvarchar(50), @DebtRecAcctID nvarchar(50), @DebtPayAcctID nvarchar(50),
    @PaymentID nvarchar(50), @DepartmentID nvarchar(50), @UserID nvarchar(50), @DistrictID nvarchar(50), @ProvinceID nvarchar(50),
    @ZoneID nvarchar(50), @NationID nvarchar(50), @ACode1ID nvarchar(50), @ACode2ID nvarchar(50), @ACode3ID nvarchar(50),
    @ACode4ID nvarchar(50), @ACode5ID nvarchar(50), @InvForm nvarchar(50), @InvCode nvarchar(50), @InvSeri nvarchar(50),
    @Buyer nvarchar(100), @BuyMobile nvarchar(50), @BuyEmail nvarchar(250), @Remarks nvarchar(500), @IsDenySelling bit,
    @IsDenyPayment bit, @IsOversea bit, @IsNoneVAT bit, @IsBorrow bit, @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM CF_tblObjectList WHERE ObjectID = @ObjectID)
        UPDATE CF_tblObjectList SET CodeID = @CodeID, ObjectName = @ObjectName, Address = @Address, TAXCode = @TAXCode,
            IsCustomer = @IsCustomer, IsVendor = @IsVendor, IsEmployee = @IsEmployee, Tel = @Tel, Fax = @Fax, Email = @Email,
            Contact = @Contact, Title = @Title, Mobile = @Mobile, BankNo = @BankNo, BankName = @BankName, BankAddress = @BankAddress,
            SwiftCode = @SwiftCode, DebtRecAcctID = @DebtRecAcctID, DebtPayAcctID = @DebtPayAcctID, PaymentID = @PaymentID,
            DepartmentID = @DepartmentID, UserID = @UserID, DistrictID = @DistrictID, ProvinceID = @ProvinceID, ZoneID = @ZoneID,
            NationID = @NationID, ACode1ID = @ACode1ID, ACode2ID = @ACode2ID, ACode3ID = @ACode3ID, ACode4ID = @ACode4ID,
            ACode5ID = @ACode5ID, InvForm = @InvForm, InvCode = @InvCode, InvSeri = @InvSeri, Buyer = @Buyer, BuyMobile = @BuyMobile,
            BuyEmail = @BuyEmail, Remarks = @Remarks, IsDenySelling = @IsDenySelling, IsDenyPayment = @IsDenyPayment,
            IsOversea = @IsOversea, IsNoneVAT = @IsNoneVAT, IsBorrow = @IsBorrow, IsLocked = @IsLocked
        WHERE ObjectID = @ObjectID
    ELSE
        INSERT INTO CF_tblObjectList (ObjectID, CodeID, ObjectName, Address, TAXCode, IsCustomer, IsVendor, IsEmployee, Tel, Fax, Email,
            Contact, Title, Mobile, BankNo, BankName, BankAddress, SwiftCode, DebtRecAcctID, DebtPayAcctID, PaymentID, DepartmentID, UserID,
            DistrictID, ProvinceID, ZoneID, NationID, ACode1ID, ACode2ID, ACode3ID, ACode4ID, ACode5ID, InvForm, InvCode, InvSeri, Buyer,
            BuyMobile, BuyEmail, Remarks, IsDenySelling, IsDenyPayment, IsOversea, IsNoneVAT, IsBorrow, IsLocked, CreatorID)
        VALUES (@ObjectID, @CodeID, @ObjectName, @Address, @TAXCode, @IsCustomer, @IsVendor, @IsEmployee, @Tel, @Fax, @Email,
            @Contact, @Title, @Mobile, @BankNo, @BankName, @BankAddress, @SwiftCode, @DebtRecAcctID, @DebtPayAcctID, @PaymentID,
            @DepartmentID, @UserID, @DistrictID, @ProvinceID, @ZoneID, @NationID, @ACode1ID, @ACode2ID, @ACode3ID, @ACode4ID, @ACode5ID,
            @InvForm, @InvCode, @InvSeri, @Buyer, @BuyMobile, @BuyEmail, @Remarks, @IsDenySelling, @IsDenyPayment, @IsOversea,
            @IsNoneVAT, @IsBorrow, @IsLocked, @CreatorID)
GO
-- An object with the users' rights on it (CF_frmUserAllow1/2, CFID 'CFO').
CREATE PROCEDURE CF_spObjectList_Del @ObjectID nvarchar(50)
AS
BEGIN
    DELETE FROM AP_tblUserAllow WHERE CFID = 'CFO' AND CodeID = @ObjectID
    DELETE FROM CF_tblObjectList WHERE ObjectID = @ObjectID
END
GO
CREATE PROCEDURE CF_spItemPro_Save @ItemID nvarchar(50), @HQItemID nvarchar(50), @HQItemName1 nvarchar(250), @HQItemName2 nvarchar(250),
    @TLenght decimal(28, 4), @TWidth decimal(28, 4), @BLenght decimal(28, 4), @BWidth decimal(28, 4), @Height decimal(28, 4),
    @Weight decimal(28, 4), @Capacity decimal(28, 4), @Acreage decimal(28, 4), @Style nvarchar(100), @SizeID nvarchar(50),
    @ColorID nvarchar(50)
AS
    IF EXISTS (SELECT 1 FROM CF_tblItemPro WHERE ItemID = @ItemID)
        UPDATE CF_tblItemPro SET HQItemID = @HQItemID, HQItemName1 = @HQItemName1, HQItemName2 = @HQItemName2, TLenght = @TLenght,
            TWidth = @TWidth, BLenght = @BLenght, BWidth = @BWidth, Height = @Height, Weight = @Weight, Capacity = @Capacity,
            Acreage = @Acreage, Style = ISNULL(@Style, ''), SizeID = @SizeID, ColorID = @ColorID
        WHERE ItemID = @ItemID
    ELSE
        INSERT INTO CF_tblItemPro (ItemID, HQItemID, HQItemName1, HQItemName2, TLenght, TWidth, BLenght, BWidth, Height, Weight, Capacity,
            Acreage, Style, SizeID, ColorID)
        VALUES (@ItemID, @HQItemID, @HQItemName1, @HQItemName2, @TLenght, @TWidth, @BLenght, @BWidth, @Height, @Weight, @Capacity,
            @Acreage, ISNULL(@Style, ''), @SizeID, @ColorID)
GO
CREATE PROCEDURE CF_spItemPro_Del @ItemID nvarchar(50)
AS
    DELETE FROM CF_tblItemPro WHERE ItemID = @ItemID
GO
-- The properties of the sheet imported as z<OutputName>_ItemPro (the CF_tblItemPro columns) replace those of the items it
-- names that are in the item list.
CREATE PROCEDURE CF_spItemPro_Imp1 @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @Imp nvarchar(200)
    SET @Imp = '[z' + @OutputName + '_ItemPro]'
    EXEC ('DELETE FROM CF_tblItemPro WHERE ItemID IN (SELECT I.ItemID FROM ' + @Imp + ' I)')
    EXEC ('INSERT INTO CF_tblItemPro (ItemID, HQItemID, HQItemName1, HQItemName2, TLenght, TWidth, BLenght, BWidth, Height, Weight, '
        + 'Capacity, Acreage, Style, SizeID, ColorID) SELECT I.ItemID, I.HQItemID, I.HQItemName1, I.HQItemName2, ISNULL(I.TLenght, 0), '
        + 'ISNULL(I.TWidth, 0), ISNULL(I.BLenght, 0), ISNULL(I.BWidth, 0), ISNULL(I.Height, 0), ISNULL(I.Weight, 0), ISNULL(I.Capacity, 0), '
        + 'ISNULL(I.Acreage, 0), ISNULL(I.Style, ''''), I.SizeID, I.ColorID FROM ' + @Imp + ' I WHERE I.ItemID IN (SELECT ItemID FROM CF_tblItemList)')
END
GO
-- As _Imp1, and first the sheet's items that the list lacks are added (ItemID, ItemName, ItemGrpID, InvUMID).
CREATE PROCEDURE CF_spItemPro_Imp2 @CreatorID nvarchar(50) = NULL, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'INSERT INTO CF_tblItemList (ItemID, ItemName, ItemGrpID, InvUMID, CreatorID) SELECT I.ItemID, ISNULL(I.ItemName, I.ItemID), '
        + 'I.ItemGrpID, I.InvUMID, @CreatorID FROM [z' + @OutputName + '_ItemPro] I '
        + 'WHERE ISNULL(I.ItemID, '''') <> '''' AND NOT EXISTS (SELECT 1 FROM CF_tblItemList L WHERE L.ItemID = I.ItemID)'
    EXEC sp_executesql @SQL, N'@CreatorID nvarchar(50)', @CreatorID = @CreatorID
    EXEC CF_spItemPro_Imp1 @OutputName = @OutputName
END
GO
-- An item's codes, names, barcodes, colours and box, pack and master sizes by customer (CF_frmItemCus through CF_clsItemCus),
-- and the rows staged under the screen's session before CF_spItemCus_Save puts them in place.
CREATE TABLE CF_tblItemCus (
    ItemID nvarchar(50) NOT NULL,
    ObjectID nvarchar(50) NULL,
    SItemID nvarchar(50) NULL,
    OItemID nvarchar(50) NULL,
    OItemName nvarchar(250) NULL,
    OBarcode nvarchar(20) NULL,
    OColorName nvarchar(50) NULL,
    PackID nvarchar(20) NULL,
    BoxPcs decimal(28, 4) NOT NULL DEFAULT 0,
    BoxL decimal(28, 4) NOT NULL DEFAULT 0,
    BoxW decimal(28, 4) NOT NULL DEFAULT 0,
    BoxH decimal(28, 4) NOT NULL DEFAULT 0,
    BoxVol decimal(28, 4) NOT NULL DEFAULT 0,
    PackPcs decimal(28, 4) NOT NULL DEFAULT 0,
    PackL decimal(28, 4) NOT NULL DEFAULT 0,
    PackW decimal(28, 4) NOT NULL DEFAULT 0,
    PackH decimal(28, 4) NOT NULL DEFAULT 0,
    PackVol decimal(28, 4) NOT NULL DEFAULT 0,
    MasterPcs decimal(28, 4) NOT NULL DEFAULT 0,
    MasterL decimal(28, 4) NOT NULL DEFAULT 0,
    MasterW decimal(28, 4) NOT NULL DEFAULT 0,
    MasterH decimal(28, 4) NOT NULL DEFAULT 0,
    MasterVol decimal(28, 4) NOT NULL DEFAULT 0
)
GO
CREATE TABLE CF_tblItemCusTmp (
    SessionID nvarchar(50) NOT NULL,
    ItemID nvarchar(50) NOT NULL,
    ObjectID nvarchar(50) NULL,
    SItemID nvarchar(50) NULL,
    OItemID nvarchar(50) NULL,
    OItemName nvarchar(250) NULL,
    OBarcode nvarchar(20) NULL,
    OColorName nvarchar(50) NULL,
    PackID nvarchar(20) NULL,
    BoxPcs decimal(28, 4) NULL,
    BoxL decimal(28, 4) NULL,
    BoxW decimal(28, 4) NULL,
    BoxH decimal(28, 4) NULL,
    BoxVol decimal(28, 4) NULL,
    PackPcs decimal(28, 4) NULL,
    PackL decimal(28, 4) NULL,
    PackW decimal(28, 4) NULL,
    PackH decimal(28, 4) NULL,
    PackVol decimal(28, 4) NULL,
    MasterPcs decimal(28, 4) NULL,
    MasterL decimal(28, 4) NULL,
    MasterW decimal(28, 4) NULL,
    MasterH decimal(28, 4) NULL,
    MasterVol decimal(28, 4) NULL
)
GO
CREATE PROCEDURE CF_spItemCus_Get @ItemID nvarchar(50)
AS
    SELECT ObjectID, SItemID, OItemID, OItemName, OBarcode, OColorName, PackID, BoxPcs, BoxL, BoxW, BoxH, BoxVol, PackPcs, PackL, PackW,
        PackH, PackVol, MasterPcs, MasterL, MasterW, MasterH, MasterVol
    FROM CF_tblItemCus WHERE ItemID = @ItemID ORDER BY ObjectID
GO
CREATE PROCEDURE CF_spItemCusTmp_Save @ItemID nvarchar(50), @ObjectID nvarchar(50), @SItemID nvarchar(50), @OItemID nvarchar(50),
    @OItemName nvarchar(250), @OBarcode nvarchar(20), @OColorName nvarchar(50), @PackID nvarchar(20), @BoxPcs decimal(28, 4),
    @BoxL decimal(28, 4), @BoxW decimal(28, 4), @BoxH decimal(28, 4), @BoxVol decimal(28, 4), @PackPcs decimal(28, 4),
    @PackL decimal(28, 4), @PackW decimal(28, 4), @PackH decimal(28, 4), @PackVol decimal(28, 4), @MasterPcs decimal(28, 4),
    @MasterL decimal(28, 4), @MasterW decimal(28, 4), @MasterH decimal(28, 4), @MasterVol decimal(28, 4), @SessionID nvarchar(50)
AS
    INSERT INTO CF_tblItemCusTmp (SessionID, ItemID, ObjectID, SItemID, OItemID, OItemName, OBarcode, OColorName, PackID, BoxPcs, BoxL,
        BoxW, BoxH, BoxVol, PackPcs, PackL, PackW, PackH, PackVol, MasterPcs, MasterL, MasterW, MasterH, MasterVol)
    VALUES (@SessionID, @ItemID, @ObjectID, @SItemID, @OItemID, @OItemName, @OBarcode, @OColorName, @PackID, @BoxPcs, @BoxL,
        @BoxW, @BoxH, @BoxVol, @PackPcs, @PackL, @PackW, @PackH, @PackVol, @MasterPcs, @MasterL, @MasterW, @MasterH, @MasterVol)
GO
-- The item's rows become those staged under @SessionID.
CREATE PROCEDURE CF_spItemCus_Save @ItemID nvarchar(50), @SessionID nvarchar(50)
AS
BEGIN
    DELETE FROM CF_tblItemCus WHERE ItemID = @ItemID
    INSERT INTO CF_tblItemCus (ItemID, ObjectID, SItemID, OItemID, OItemName, OBarcode, OColorName, PackID, BoxPcs, BoxL, BoxW, BoxH,
        BoxVol, PackPcs, PackL, PackW, PackH, PackVol, MasterPcs, MasterL, MasterW, MasterH, MasterVol)
    SELECT ItemID, ObjectID, SItemID, OItemID, OItemName, OBarcode, OColorName, PackID, ISNULL(BoxPcs, 0), ISNULL(BoxL, 0), ISNULL(BoxW, 0),
        ISNULL(BoxH, 0), ISNULL(BoxVol, 0), ISNULL(PackPcs, 0), ISNULL(PackL, 0), ISNULL(PackW, 0), ISNULL(PackH, 0), ISNULL(PackVol, 0),
        ISNULL(MasterPcs, 0), ISNULL(MasterL, 0), ISNULL(MasterW, 0), ISNULL(MasterH, 0), ISNULL(MasterVol, 0)
    FROM CF_tblItemCusTmp WHERE SessionID = @SessionID AND ItemID = @ItemID
    DELETE FROM CF_tblItemCusTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE CF_spItemCus_Del @ItemID nvarchar(50)
AS
    DELETE FROM CF_tblItemCus WHERE ItemID = @ItemID
GO
-- The rows of the sheet imported as z<OutputName>_ItemCus (ItemID and the CF_tblItemCus columns) replace those of the items
-- it names.
CREATE PROCEDURE CF_spItemCus_Imp @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @Imp nvarchar(200)
    SET @Imp = '[z' + @OutputName + '_ItemCus]'
    EXEC ('DELETE FROM CF_tblItemCus WHERE ItemID IN (SELECT I.ItemID FROM ' + @Imp + ' I)')
    EXEC ('INSERT INTO CF_tblItemCus (ItemID, ObjectID, SItemID, OItemID, OItemName, OBarcode, OColorName, PackID, BoxPcs, BoxL, BoxW, '
        + 'BoxH, BoxVol, PackPcs, PackL, PackW, PackH, PackVol, MasterPcs, MasterL, MasterW, MasterH, MasterVol) '
        + 'SELECT I.ItemID, I.ObjectID, I.SItemID, I.OItemID, I.OItemName, I.OBarcode, I.OColorName, I.PackID, ISNULL(I.BoxPcs, 0), '
        + 'ISNULL(I.BoxL, 0), ISNULL(I.BoxW, 0), ISNULL(I.BoxH, 0), ISNULL(I.BoxVol, 0), ISNULL(I.PackPcs, 0), ISNULL(I.PackL, 0), '
        + 'ISNULL(I.PackW, 0), ISNULL(I.PackH, 0), ISNULL(I.PackVol, 0), ISNULL(I.MasterPcs, 0), ISNULL(I.MasterL, 0), ISNULL(I.MasterW, 0), '
        + 'ISNULL(I.MasterH, 0), ISNULL(I.MasterVol, 0) FROM ' + @Imp + ' I WHERE I.ItemID IN (SELECT ItemID FROM CF_tblItemList)')
END
GO
-- An item's pictures, one a colour (CF_frmItemPicture, CF_frmItemPictureAdd).
CREATE TABLE CF_tblItemPicture (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    ItemID nvarchar(50) NOT NULL,
    ColorID nvarchar(50) NULL,
    Picture varbinary(max) NULL
)
GO
CREATE PROCEDURE CF_spItemPicture_Get @ItemID nvarchar(50)
AS
    SELECT RowID, ItemID, ColorID, Picture FROM CF_tblItemPicture WHERE ItemID = @ItemID ORDER BY ColorID
GO
CREATE PROCEDURE CF_spItemPicture_Save @RowID nvarchar(50), @ItemID nvarchar(50), @ColorID nvarchar(50), @Picture varbinary(max)
AS
    IF EXISTS (SELECT 1 FROM CF_tblItemPicture WHERE RowID = @RowID)
        UPDATE CF_tblItemPicture SET ItemID = @ItemID, ColorID = @ColorID, Picture = @Picture WHERE RowID = @RowID
    ELSE
        INSERT INTO CF_tblItemPicture (RowID, ItemID, ColorID, Picture) VALUES (@RowID, @ItemID, @ColorID, @Picture)
GO
CREATE PROCEDURE CF_spItemPicture_Del @RowID nvarchar(50)
AS
    DELETE FROM CF_tblItemPicture WHERE RowID = @RowID
GO
-- Storage periods: the import date and due date of each (CF_clsDueStore).
CREATE TABLE CF_tblDueStore (
    DueStoreID nvarchar(50) NOT NULL PRIMARY KEY,
    ImpDate datetime NOT NULL,
    DueDate datetime NOT NULL,
    Remark nvarchar(500) NULL
)
GO
-- @ItemID is sent by the data class; the periods are not kept per item, so @Where alone selects them.
CREATE PROCEDURE CF_spDueStore_Find @ItemID nvarchar(50) = '', @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM CF_tblDueStore' + ISNULL(@Where, '') + ' ORDER BY ImpDate')
GO
CREATE PROCEDURE CF_spDueStore_Save @DueStoreID nvarchar(50), @ImpDate datetime, @DueDate datetime, @Remark nvarchar(500)
AS
    IF EXISTS (SELECT 1 FROM CF_tblDueStore WHERE DueStoreID = @DueStoreID)
        UPDATE CF_tblDueStore SET ImpDate = @ImpDate, DueDate = @DueDate, Remark = @Remark WHERE DueStoreID = @DueStoreID
    ELSE
        INSERT INTO CF_tblDueStore (DueStoreID, ImpDate, DueDate, Remark) VALUES (@DueStoreID, @ImpDate, @DueDate, @Remark)
GO
CREATE PROCEDURE CF_spDueStore_Del @DueStoreID nvarchar(50)
AS
    DELETE FROM CF_tblDueStore WHERE DueStoreID = @DueStoreID
GO
-- The rights on the objects (CFID 'CFO'): a user's or group's own row; without one an object is read by all and written
-- by the user it is assigned to (or all when it is assigned to none), as CF_spObjectList_Get.
CREATE PROCEDURE CF_spUserAllow1_Load @UserID nvarchar(50), @CFID nvarchar(50)
AS
    SELECT O.ObjectID AS CodeID, O.ObjectName AS CodeName, CONVERT(BIT, ISNULL(A.IsRead, 1)) AS IsRead,
        CONVERT(BIT, ISNULL(A.IsWrite, CASE WHEN ISNULL(O.UserID, '') IN ('', @UserID) THEN 1 ELSE 0 END)) AS IsWrite
    FROM CF_tblObjectList O LEFT JOIN AP_tblUserAllow A ON A.UserID = @UserID AND A.CFID = @CFID AND A.CodeID = O.ObjectID
    ORDER BY O.ObjectID
GO
CREATE PROCEDURE CF_spUserAllow2_Load @CFID nvarchar(50), @CodeID nvarchar(50)
AS
    SELECT U.UserID, U.UserName, CONVERT(BIT, ISNULL(A.IsRead, 1)) AS IsRead,
        CONVERT(BIT, ISNULL(A.IsWrite, CASE WHEN ISNULL(O.UserID, '') IN ('', U.UserID) THEN 1 ELSE 0 END)) AS IsWrite
    FROM AP_tblUserList U LEFT JOIN AP_tblUserAllow A ON A.UserID = U.UserID AND A.CFID = @CFID AND A.CodeID = @CodeID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = @CodeID
    ORDER BY U.UserID
GO
CREATE PROCEDURE CF_spUserAllow_Save @UserID nvarchar(50), @CFID nvarchar(50), @CodeID nvarchar(50), @IsRead bit, @IsWrite bit,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM AP_tblUserAllow WHERE UserID = @UserID AND CFID = @CFID AND CodeID = @CodeID)
        UPDATE AP_tblUserAllow SET IsRead = @IsRead, IsWrite = @IsWrite WHERE UserID = @UserID AND CFID = @CFID AND CodeID = @CodeID
    ELSE
        INSERT INTO AP_tblUserAllow (UserID, CFID, CodeID, IsRead, IsWrite) VALUES (@UserID, @CFID, @CodeID, @IsRead, @IsWrite)
GO
-- Whether the code @ID exists in the list @CFID (021 JS_frmCFIDChange, before a code is renumbered; AP_tblCFIDList).
CREATE PROCEDURE CF_spExisted @CFID nvarchar(50), @ID nvarchar(50)
AS
BEGIN
    DECLARE @Master nvarchar(128), @Key nvarchar(128), @SQL nvarchar(max)
    SET @Master = NULL
    SELECT @Master = MasterTable, @Key = KeyColumn FROM AP_tblCFIDList WHERE CFID = @CFID
    IF @Master IS NULL
    BEGIN
        RAISERROR ('CF_spExisted: unknown list %s.', 16, 1, @CFID)
        RETURN
    END
    SET @SQL = 'SELECT [' + @Key + '] FROM [' + @Master + '] WHERE [' + @Key + '] = @ID'
    EXEC sp_executesql @SQL, N'@ID nvarchar(50)', @ID = @ID
END
GO
-- A list code renumbered across the data (021 JS_frmCFIDChange, through AP_spCodeMove).
CREATE PROCEDURE CF_spAccountList_Move @ID1 nvarchar(50), @ID2 nvarchar(50), @IsDel bit = 1, @OutputName nvarchar(100) = ''
AS
    EXEC AP_spCodeMove 'AccountID', @ID1, @ID2
GO
CREATE PROCEDURE CF_spJobList_Move @ID1 nvarchar(50), @ID2 nvarchar(50), @IsDel bit = 1, @OutputName nvarchar(100) = ''
AS
    EXEC AP_spCodeMove 'JobID', @ID1, @ID2
GO
CREATE PROCEDURE CF_spCostList_Move @ID1 nvarchar(50), @ID2 nvarchar(50), @IsDel bit = 1, @OutputName nvarchar(100) = ''
AS
    EXEC AP_spCodeMove 'CostID', @ID1, @ID2
GO
CREATE PROCEDURE CF_spItemColorList_Move @ID1 nvarchar(50), @ID2 nvarchar(50), @IsDel bit = 1, @OutputName nvarchar(100) = ''
AS
    EXEC AP_spCodeMove 'ColorID', @ID1, @ID2
GO
CREATE PROCEDURE CF_spItemList_Move @ID1 nvarchar(50), @ID2 nvarchar(50), @IsDel bit = 1, @OutputName nvarchar(100) = ''
AS
    EXEC AP_spCodeMove 'ItemID', @ID1, @ID2
GO
CREATE PROCEDURE CF_spStoreList_Move @ID1 nvarchar(50), @ID2 nvarchar(50), @IsDel bit = 1, @OutputName nvarchar(100) = ''
AS
    EXEC AP_spCodeMove 'StoreID', @ID1, @ID2
GO
CREATE PROCEDURE CF_spItemGrpList_Move @ID1 nvarchar(50), @ID2 nvarchar(50), @IsDel bit = 1, @OutputName nvarchar(100) = ''
AS
    EXEC AP_spCodeMove 'ItemGrpID', @ID1, @ID2
GO
CREATE PROCEDURE CF_spObjectList_Move @ID1 nvarchar(50), @ID2 nvarchar(50), @IsDel bit = 1, @OutputName nvarchar(100) = ''
AS
    EXEC AP_spCodeMove 'ObjectID', @ID1, @ID2
GO
CREATE PROCEDURE CF_spPRTypeList_Move @ID1 nvarchar(50), @ID2 nvarchar(50), @IsDel bit = 1, @OutputName nvarchar(100) = ''
AS
    EXEC AP_spCodeMove 'PRTypeID', @ID1, @ID2
GO
CREATE PROCEDURE CF_spVATList_Move @ID1 nvarchar(50), @ID2 nvarchar(50), @IsDel bit = 1, @OutputName nvarchar(100) = ''
AS
    EXEC AP_spCodeMove 'VATID', @ID1, @ID2
GO
CREATE PROCEDURE CF_spStageList_Move @ID1 nvarchar(50), @ID2 nvarchar(50), @IsDel bit = 1, @OutputName nvarchar(100) = ''
AS
    EXEC AP_spCodeMove 'StageID', @ID1, @ID2
GO
CREATE PROCEDURE CF_spTransporterList_Move @ID1 nvarchar(50), @ID2 nvarchar(50), @IsDel bit = 1, @OutputName nvarchar(100) = ''
AS
    EXEC AP_spCodeMove 'TransporterID', @ID1, @ID2
GO
-- Lines staged under @SessionID for a document of @TransID (the master table's ...DetailTmp rows, or ...FTmp for the
-- finished goods) whose store keeps locations (IsLocation) but whose location is empty or not one of that store's
-- (Libs JS_fCheckLocation). A transfer's two sides (StoreID1/LocationID1, StoreID2/LocationID2) are each checked.
CREATE PROCEDURE CF_spLocationList_Check @TransID nvarchar(50), @SessionID nvarchar(50)
AS
BEGIN
    DECLARE @Table nvarchar(128), @SQL nvarchar(max), @Side nvarchar(1), @i int
    SELECT @Table = MasterTable + 'DetailTmp' FROM AP_tblAutomaticSetup WHERE RunID = @TransID
    IF OBJECT_ID(@Table) IS NULL SELECT @Table = MasterTable + 'FTmp' FROM AP_tblAutomaticSetup WHERE RunID = @TransID
    SET @SQL = ''
    SET @i = 0
    WHILE @i < 3
    BEGIN
        SET @Side = CASE @i WHEN 0 THEN '' ELSE CONVERT(nvarchar(1), @i) END
        IF OBJECT_ID(@Table) IS NOT NULL AND COL_LENGTH(@Table, 'StoreID' + @Side) IS NOT NULL AND COL_LENGTH(@Table, 'LocationID' + @Side) IS NOT NULL
            SET @SQL = @SQL + CASE WHEN @SQL = '' THEN '' ELSE ' UNION ALL ' END
                + 'SELECT D.' + CASE WHEN COL_LENGTH(@Table, 'ItemID') IS NULL THEN 'FItemID' ELSE 'ItemID' END + ' AS ItemID, D.StoreID' + @Side + ' AS StoreID, D.LocationID' + @Side + ' AS LocationID FROM [' + @Table + '] D'
                + ' INNER JOIN CF_tblStoreList S ON S.StoreID = D.StoreID' + @Side + ' WHERE (D.SessionID = @SessionID) AND (S.IsLocation = 1)'
                + ' AND NOT EXISTS (SELECT 1 FROM CF_tblLocationList L WHERE L.LocationID = D.LocationID' + @Side + ' AND L.StoreID = S.StoreID)'
        SET @i = @i + 1
    END
    IF @SQL = ''
        SELECT CONVERT(nvarchar(50), '') AS ItemID, CONVERT(nvarchar(50), '') AS StoreID, CONVERT(nvarchar(50), '') AS LocationID WHERE 1 = 0
    ELSE
        EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID
END
GO
-- @Value of an item in unit @UMID1 expressed in unit @UMID2 (Libs JS_UMFactor): through the stock unit, a unit's
-- CF_tblItemFactor.Factor being the stock units it holds (the item's VolUMID 1/Factor1 when it has none).
CREATE FUNCTION CF_sfUMFactor (@ItemID nvarchar(50), @UMID1 nvarchar(50), @UMID2 nvarchar(50), @Value decimal(28, 6))
RETURNS decimal(28, 6)
AS
BEGIN
    DECLARE @F1 decimal(28, 6), @F2 decimal(28, 6)
    IF ISNULL(@UMID1, '') = ISNULL(@UMID2, '') RETURN @Value
    SELECT @F1 = CASE WHEN @UMID1 = I.InvUMID THEN 1 ELSE ISNULL((SELECT F.Factor FROM CF_tblItemFactor F WHERE F.ItemID = I.ItemID AND F.UMID = @UMID1),
            CASE WHEN @UMID1 = I.VolUMID AND I.Factor1 <> 0 THEN 1 / I.Factor1 END) END,
        @F2 = CASE WHEN @UMID2 = I.InvUMID THEN 1 ELSE ISNULL((SELECT F.Factor FROM CF_tblItemFactor F WHERE F.ItemID = I.ItemID AND F.UMID = @UMID2),
            CASE WHEN @UMID2 = I.VolUMID AND I.Factor1 <> 0 THEN 1 / I.Factor1 END) END
    FROM CF_tblItemList I WHERE I.ItemID = @ItemID
    IF ISNULL(@F2, 0) = 0 OR @F1 IS NULL RETURN @Value
    RETURN @Value * @F1 / @F2
END
GO
