-- Stand-in for the central licence database (Welvotro.SVR), which cannot be had here. The SQL Server stand-in serves it
-- on its licence port. It always refuses: no workstation is allowed, no customer is registered, and saves keep nothing.
-- Callers: 031_CyvotorLibs/src/JS_Client.vb (Client_Get, Client_Save, Client_Del, Client_Locked, SELECT * FROM Client)
-- and JS_Customer.vb (Customer_Get, Customer_Save).

CREATE TABLE Client (
    ClientID nvarchar(50) NOT NULL PRIMARY KEY,
    CompanyID nvarchar(50) NOT NULL,
    SiteKeyID nvarchar(50) NULL,
    DataName nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    iCount int NOT NULL DEFAULT 0,
    Net_AddressIP nvarchar(50) NULL,
    Net_AddressID nvarchar(50) NULL,
    ClientName nvarchar(50) NULL,
    LastUsedDate datetime NULL,
    IsLocked bit NOT NULL DEFAULT 1,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE Customer (
    CompanyID nvarchar(50) NOT NULL PRIMARY KEY,
    DataName nvarchar(50) NULL,
    RegPass nvarchar(100) NOT NULL DEFAULT '',
    iModule int NOT NULL DEFAULT 0,
    iUser int NOT NULL DEFAULT 0,
    IsERP bit NOT NULL DEFAULT 0,
    IsSME bit NOT NULL DEFAULT 1,
    IsHRM bit NOT NULL DEFAULT 0,
    IsRegisted bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 1,
    Remarks nvarchar(200) NULL
)
GO
-- The first column is the verdict JS_Client.IsAllow returns: this workstation is not allowed.
CREATE PROCEDURE Client_Get @CompanyID nvarchar(50), @ClientID nvarchar(50)
AS
    SELECT CONVERT(BIT, 0) AS IsAllow, @CompanyID AS CompanyID, @ClientID AS ClientID
GO
-- Registering a workstation is refused: nothing is kept.
CREATE PROCEDURE Client_Save @ClientID nvarchar(50), @CompanyID nvarchar(50), @SiteKeyID nvarchar(50) = NULL,
    @DataName nvarchar(50) = NULL, @BranchID nvarchar(50) = NULL, @BranchName nvarchar(250) = NULL,
    @BranchAddress nvarchar(500) = NULL, @Tel nvarchar(50) = NULL, @Email nvarchar(250) = NULL, @TaxCode nvarchar(50) = NULL,
    @SVR_AddressIP nvarchar(100) = NULL, @Net_AddressIP nvarchar(50) = NULL, @Net_AddressID nvarchar(50) = NULL,
    @ClientName nvarchar(50) = NULL, @CreatorID nvarchar(50) = NULL
AS
    RETURN 0
GO
CREATE PROCEDURE Client_Del @ClientID nvarchar(50)
AS
    RETURN 0
GO
CREATE PROCEDURE Client_Locked @ClientID nvarchar(50), @IsLocked bit
AS
    RETURN 0
GO
-- No customer is registered: the licence row is never found.
CREATE PROCEDURE Customer_Get @CompanyID nvarchar(50)
AS
    SELECT CompanyID, DataName, RegPass, iModule, iUser, IsERP, IsSME, IsHRM, IsRegisted, IsLocked
    FROM Customer WHERE (CompanyID = @CompanyID) AND (IsRegisted = 1)
GO
-- Registering a customer is refused: nothing is kept.
CREATE PROCEDURE Customer_Save @CompanyID nvarchar(50), @DataName nvarchar(50) = NULL, @RegPass nvarchar(100) = NULL,
    @iModule int = 0, @iUser int = 0, @IsERP bit = 0, @IsSME bit = 1, @IsHRM bit = 0, @IsRegisted bit = 0,
    @Remarks nvarchar(200) = NULL
AS
    RETURN 0
GO
