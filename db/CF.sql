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
CREATE TABLE CF_tblAccountList (AccountID nvarchar(50) NOT NULL PRIMARY KEY, AccountName nvarchar(250) NOT NULL, ParentID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL, IsParent bit NOT NULL DEFAULT 0, IsCash bit NOT NULL DEFAULT 0, IsDebt bit NOT NULL DEFAULT 0,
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
-- The objects (customers, vendors, employees) for the user's cache (Libs JS_Object): every object may be read; an object
-- assigned to a user (UserID) is written only by that user and the administrators. @Where is the caller's " WHERE ...".
CREATE PROCEDURE CF_spObjectList_Get @UserID nvarchar(50), @Where nvarchar(max) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT * FROM (SELECT O.ObjectID, O.ObjectName, O.Address, O.TAXCode, O.Tel, O.Contact, O.CodeID, O.DepartmentID, O.UserID, '
        + 'O.PaymentID, O.DebtRecAcctID, O.DebtPayAcctID, O.IsCustomer, O.IsVendor, O.IsEmployee, O.IsLocked, CONVERT(BIT, 1) AS IsRead, '
        + 'CONVERT(BIT, CASE WHEN ISNULL(U.IsAdmin, 0) = 1 OR ISNULL(O.UserID, '''') IN ('''', @UserID) THEN 1 ELSE 0 END) AS IsWrite '
        + 'FROM CF_tblObjectList O LEFT JOIN AP_tblUserList U ON U.UserID = @UserID) AS O ' + ISNULL(@Where, '') + ' ORDER BY ObjectID'
    EXEC sp_executesql @SQL, N'@UserID nvarchar(50)', @UserID = @UserID
END
GO
-- The items for the cache (Libs JS_Item); @Where is the caller's " WHERE (IsERP=1)" or " WHERE (IsHRM=1)".
CREATE PROCEDURE CF_spItemList_Get @Where nvarchar(max) = ''
AS
    EXEC ('SELECT ItemID, ItemName, ItemGrpID, InvUMID, Barcode, iItem, iFGood, IsBuy, IsSell, IsFGood, IsERP, IsHRM, IsLocked '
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
                + 'SELECT D.ItemID, D.StoreID' + @Side + ' AS StoreID, D.LocationID' + @Side + ' AS LocationID FROM [' + @Table + '] D'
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
