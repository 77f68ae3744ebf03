-- AP: the system part of the product's database: version, setup, branches, periods, users and rights, modules and
-- menus, grids, report parameters, sessions and the scratch tables of the programs (z<OutputName>...).
-- Loaded by the SQL Server stand-in into a fresh database (db/*.sql in name order, seed.sql last); runs unchanged on
-- SQL Server.

CREATE TABLE AP_tblVersion (
    CompanyID nvarchar(50) NOT NULL DEFAULT '',
    UpdateDate datetime NOT NULL,
    UpdatePath nvarchar(500) NULL,
    IsUrl bit NOT NULL DEFAULT 0
)
GO
CREATE TABLE AP_tblSetup (
    IsActive bit NOT NULL DEFAULT 1,
    CZID nvarchar(50) NOT NULL DEFAULT '',
    PeriodID nvarchar(7) NOT NULL,
    PeriodID0 nvarchar(7) NOT NULL,
    PeriodID1 nvarchar(7) NOT NULL,
    PeriodID2 nvarchar(7) NOT NULL,
    DecBase tinyint NOT NULL DEFAULT 0,
    DecOrgl tinyint NOT NULL DEFAULT 2,
    DecQty tinyint NOT NULL DEFAULT 2,
    DecPrice tinyint NOT NULL DEFAULT 2,
    DecRate tinyint NOT NULL DEFAULT 0,
    DecPer tinyint NOT NULL DEFAULT 2,
    DecDecimal nvarchar(1) NOT NULL DEFAULT '.',
    DecGroup nvarchar(1) NOT NULL DEFAULT ',',
    BaseID nvarchar(10) NOT NULL DEFAULT 'VND',
    ForgID nvarchar(10) NOT NULL DEFAULT 'USD',
    iPanel tinyint NOT NULL DEFAULT 1,
    iBranch tinyint NOT NULL DEFAULT 0,
    iApp tinyint NOT NULL DEFAULT 0,
    IsPrintDate bit NOT NULL DEFAULT 1,
    IsDualBook bit NOT NULL DEFAULT 0,
    IsColor bit NOT NULL DEFAULT 0,
    IsItemSize bit NOT NULL DEFAULT 0,
    IsLocation bit NOT NULL DEFAULT 0,
    IsLot bit NOT NULL DEFAULT 0,
    IsSeri bit NOT NULL DEFAULT 0,
    IsVolQty bit NOT NULL DEFAULT 0,
    IsPkgQty bit NOT NULL DEFAULT 0,
    IsViewUM bit NOT NULL DEFAULT 1,
    IsInvVAT bit NOT NULL DEFAULT 1,
    IsCached bit NOT NULL DEFAULT 1,
    IsBlackText bit NOT NULL DEFAULT 0,
    FontName nvarchar(50) NOT NULL DEFAULT 'Arial',
    OpenListID nvarchar(10) NOT NULL DEFAULT '09',
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE AP_tblBranchList (
    BranchID nvarchar(50) NOT NULL PRIMARY KEY,
    BranchName nvarchar(250) NOT NULL,
    BranchAddress nvarchar(500) NULL,
    TAXCode nvarchar(50) NULL,
    Tel nvarchar(50) NULL,
    Fax nvarchar(50) NULL,
    Director nvarchar(100) NULL,
    Title nvarchar(100) NULL,
    Slogan nvarchar(250) NULL,
    InsurCode nvarchar(50) NULL,
    Email nvarchar(250) NULL,
    Web nvarchar(250) NULL,
    CodeID nvarchar(10) NULL,
    ParentID nvarchar(50) NULL,
    Logo varbinary(max) NULL,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE AP_tblDepartmentList (
    DepartmentID nvarchar(50) NOT NULL PRIMARY KEY,
    DepartmentName nvarchar(250) NOT NULL,
    BranchID nvarchar(50) NULL,
    ParentID nvarchar(50) NULL,
    ManagerID nvarchar(50) NULL,
    ManagerName nvarchar(100) NULL,
    CostAcctID nvarchar(50) NULL,
    SalaryAcctID nvarchar(50) NULL,
    JobID nvarchar(50) NULL,
    CostID nvarchar(50) NULL,
    ACode1ID nvarchar(50) NULL,
    ACode2ID nvarchar(50) NULL,
    ACode3ID nvarchar(50) NULL,
    ACode4ID nvarchar(50) NULL,
    ACode5ID nvarchar(50) NULL,
    iEmpMin int NOT NULL DEFAULT 0,
    iEmpAVG int NOT NULL DEFAULT 0,
    iEmpMax int NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- Periods are months "yyyy/MM", quarters "Qyyyy/0q" (as Libs JS_DateList writes them).
CREATE TABLE AP_tblPeriodList (
    PeriodID nvarchar(7) NOT NULL PRIMARY KEY,
    QuarterID nvarchar(8) NOT NULL,
    YearID int NOT NULL,
    Date1 datetime NOT NULL,
    Date2 datetime NOT NULL,
    HRDate1 datetime NOT NULL,
    HRDate2 datetime NOT NULL,
    IsLocked bit NOT NULL DEFAULT 0
)
GO
CREATE TABLE AP_tblDateList (
    DateID nvarchar(8) NOT NULL PRIMARY KEY,
    WeekID nvarchar(8) NOT NULL,
    PeriodID nvarchar(7) NOT NULL,
    QuarterID nvarchar(8) NOT NULL,
    YearID int NOT NULL,
    [Date] datetime NOT NULL
)
GO
-- Days a user may enter before (iDate1) and after (iDate2) today when iLocked > 0.
CREATE TABLE AP_tblDateLocked (
    UserID nvarchar(50) NOT NULL PRIMARY KEY,
    iLocked tinyint NOT NULL DEFAULT 0,
    iDate1 int NOT NULL DEFAULT 10,
    iDate2 int NOT NULL DEFAULT 10
)
GO
-- Users and groups (IsGroup=1). The password is JS_Encryp(UserSalt).Encode(password), as Libs JS_sUserPassSave stores it.
CREATE TABLE AP_tblUserList (
    UserID nvarchar(50) NOT NULL PRIMARY KEY,
    UserName nvarchar(100) NOT NULL,
    UserPass nvarchar(100) NOT NULL DEFAULT '',
    UserSalt nvarchar(10) NOT NULL DEFAULT '',
    IsAdmin bit NOT NULL DEFAULT 0,
    IsGroup bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsERP bit NOT NULL DEFAULT 1,
    IsSME bit NOT NULL DEFAULT 1,
    IsHRM bit NOT NULL DEFAULT 1,
    BranchID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    EmailAddress nvarchar(250) NULL,
    EmailName nvarchar(250) NULL,
    EmailUser nvarchar(250) NULL,
    EmailPass nvarchar(250) NULL,
    EmailHost nvarchar(250) NULL,
    EmailPort int NOT NULL DEFAULT 25,
    IsSSL bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- A user's groups.
CREATE TABLE AP_tblUserMap (
    UserID nvarchar(50) NOT NULL,
    GroupID nvarchar(50) NOT NULL,
    PRIMARY KEY (UserID, GroupID)
)
GO
-- A user's or group's rights on the codes of a list (CFID 'BranchID', 'DepartmentID', ...).
CREATE TABLE AP_tblUserAllow (
    UserID nvarchar(50) NOT NULL,
    CFID nvarchar(50) NOT NULL,
    CodeID nvarchar(50) NOT NULL,
    IsRead bit NOT NULL DEFAULT 1,
    IsWrite bit NOT NULL DEFAULT 0,
    PRIMARY KEY (UserID, CFID, CodeID)
)
GO
CREATE TABLE AP_tblModuleList (
    ModuleID nvarchar(10) NOT NULL PRIMARY KEY,
    ModuleNameVN nvarchar(100) NOT NULL,
    ModuleNameEG nvarchar(100) NULL,
    IsERP bit NOT NULL DEFAULT 1,
    IsSME bit NOT NULL DEFAULT 0,
    IsHRM bit NOT NULL DEFAULT 0,
    OrderNo int NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0
)
GO
-- A top-level menu has ParentID '' (or its own MenuID, as AP_frmMenuAdd saves it).
CREATE TABLE AP_tblMenuList (
    MenuID nvarchar(20) NOT NULL PRIMARY KEY,
    ModuleID nvarchar(10) NOT NULL,
    ParentID nvarchar(20) NOT NULL DEFAULT '',
    MenuNameVN nvarchar(200) NOT NULL,
    MenuNameEG nvarchar(200) NOT NULL DEFAULT '',
    IsERP bit NOT NULL DEFAULT 1,
    IsSME bit NOT NULL DEFAULT 0,
    IsHRM bit NOT NULL DEFAULT 0,
    IsAdd bit NOT NULL DEFAULT 1,
    IsEdit bit NOT NULL DEFAULT 1,
    IsDel bit NOT NULL DEFAULT 1,
    IsPrt bit NOT NULL DEFAULT 1,
    IsAP bit NOT NULL DEFAULT 0,
    IsCL bit NOT NULL DEFAULT 0,
    IsLK bit NOT NULL DEFAULT 0,
    IsPri bit NOT NULL DEFAULT 0,
    OrderNo int NOT NULL DEFAULT 0,
    CZID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    Notes nvarchar(500) NULL,
    IsLocked bit NOT NULL DEFAULT 0
)
GO
-- Rights of a user or a group (UserID holds either) on a menu.
CREATE TABLE AP_tblMenuAllow (
    UserID nvarchar(50) NOT NULL,
    MenuID nvarchar(20) NOT NULL,
    IsRun bit NOT NULL DEFAULT 0,
    IsAdd bit NOT NULL DEFAULT 0,
    IsEdit bit NOT NULL DEFAULT 0,
    IsDel bit NOT NULL DEFAULT 0,
    IsPrt bit NOT NULL DEFAULT 0,
    IsAP bit NOT NULL DEFAULT 0,
    IsRL bit NOT NULL DEFAULT 0,
    IsCL bit NOT NULL DEFAULT 0,
    IsOP bit NOT NULL DEFAULT 0,
    IsLK bit NOT NULL DEFAULT 0,
    IsUL bit NOT NULL DEFAULT 0,
    iPri tinyint NOT NULL DEFAULT 0,
    PRIMARY KEY (UserID, MenuID)
)
GO
-- A user's favourite menus, in the groups 'A'..'D' of the start page (FavoriteID).
CREATE TABLE AP_tblMenuFavorite (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    UserID nvarchar(50) NOT NULL,
    MenuID nvarchar(20) NOT NULL,
    FavoriteID nvarchar(10) NOT NULL DEFAULT '',
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- Which due dates the start page's calendar shows to a user.
CREATE TABLE AP_tblScheduleAllow (
    UserID nvarchar(50) NOT NULL PRIMARY KEY,
    IsSO bit NOT NULL DEFAULT 0,
    IsPO bit NOT NULL DEFAULT 0,
    IsPP bit NOT NULL DEFAULT 0,
    IsPM bit NOT NULL DEFAULT 0,
    IsOM bit NOT NULL DEFAULT 0,
    IsFM bit NOT NULL DEFAULT 0,
    IsERP bit NOT NULL DEFAULT 0,
    IsHRM bit NOT NULL DEFAULT 0
)
GO
-- The codes a report or a filter picked, keyed by the caller's SessionID.
CREATE TABLE AP_tblSessionList (
    SessionID nvarchar(50) NOT NULL,
    CFID nvarchar(50) NOT NULL,
    CodeID nvarchar(50) NOT NULL,
    IsRead bit NOT NULL DEFAULT 1,
    IsWrite bit NOT NULL DEFAULT 1,
    UserID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE AP_tblSystemList (
    FillterID nvarchar(50) NOT NULL,
    CodeID nvarchar(50) NOT NULL,
    CodeName nvarchar(250) NOT NULL,
    PRIMARY KEY (FillterID, CodeID)
)
GO
-- Document types (SO, PO, ...) and their setup (023 AP_frmTransSetup).
CREATE TABLE AP_tblTransList (
    TransID nvarchar(50) NOT NULL PRIMARY KEY,
    TransNameVN nvarchar(200) NOT NULL,
    TransNameEG nvarchar(200) NULL,
    CodeID nvarchar(3) NULL,
    AutomaticID nvarchar(50) NULL,
    PeriodID1 nvarchar(7) NULL,
    PeriodID2 nvarchar(7) NULL,
    Barcode nvarchar(3) NULL,
    IsAuto bit NOT NULL DEFAULT 1,
    IsApp bit NOT NULL DEFAULT 0,
    IsMsg bit NOT NULL DEFAULT 0,
    IsDisable bit NOT NULL DEFAULT 0,
    IsJournal bit NOT NULL DEFAULT 0,
    iApp tinyint NOT NULL DEFAULT 0
)
GO
-- The columns of every grid, by SearchID (Libs JS_GridCol). DataType: 0 text, then Libs JS_Enum.JS_DataType.
CREATE TABLE AP_tblGridBar (
    SearchID nvarchar(50) NOT NULL,
    GridColData nvarchar(50) NOT NULL,
    GridColName nvarchar(200) NOT NULL,
    GridColWidth int NOT NULL DEFAULT 100,
    IsVisible bit NOT NULL DEFAULT 1,
    IsReadOnly bit NOT NULL DEFAULT 0,
    IsFrozen bit NOT NULL DEFAULT 0,
    IsLockedFind bit NOT NULL DEFAULT 0,
    GridColSearch nvarchar(50) NULL,
    ToolTipText nvarchar(250) NULL,
    DataType tinyint NOT NULL DEFAULT 0,
    GridColFormat nvarchar(10) NULL,
    Minimum decimal(28, 4) NOT NULL DEFAULT -1,
    Maximum decimal(28, 4) NOT NULL DEFAULT -1,
    GridColOrder int NOT NULL DEFAULT 0,
    PRIMARY KEY (SearchID, GridColData)
)
GO
-- A user's own layout of a grid (Libs JS_clsGridSave), and the rows staged by AP_spGridSaveTmp_Save.
CREATE TABLE AP_tblGridSave (
    UserID nvarchar(50) NOT NULL,
    GridID nvarchar(50) NOT NULL,
    GridColData nvarchar(50) NOT NULL,
    ColumnWidth int NOT NULL DEFAULT 100,
    IsAllowEdit bit NOT NULL DEFAULT 1,
    IsAllowView bit NOT NULL DEFAULT 1,
    IsReadOnly bit NOT NULL DEFAULT 0,
    IsVisible bit NOT NULL DEFAULT 1,
    PRIMARY KEY (UserID, GridID, GridColData)
)
GO
CREATE TABLE AP_tblGridSaveTmp (
    SessionID nvarchar(50) NOT NULL,
    UserID nvarchar(50) NOT NULL,
    SearchID nvarchar(50) NOT NULL,
    GridColData nvarchar(50) NOT NULL,
    ColumnWidth int NOT NULL DEFAULT 100,
    IsAllowEdit bit NOT NULL DEFAULT 1,
    IsAllowView bit NOT NULL DEFAULT 1,
    IsReadOnly bit NOT NULL DEFAULT 0,
    IsVisible bit NOT NULL DEFAULT 1
)
GO
-- Report templates (011 FR) and the SQL they run.
CREATE TABLE AP_tblFastReportList (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    ReportID nvarchar(50) NOT NULL,
    ReportName nvarchar(250) NOT NULL,
    FolderName nvarchar(250) NULL,
    CZID nvarchar(50) NULL,
    ReportFile nvarchar(250) NULL,
    IsSource bit NOT NULL DEFAULT 0,
    FileSource varbinary(max) NULL,
    [SQL] nvarchar(max) NULL,
    SQL1 nvarchar(max) NULL,
    SQL2 nvarchar(max) NULL,
    SQL3 nvarchar(max) NULL,
    Remarks nvarchar(500) NULL,
    iOrder tinyint NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE(),
    ModifiedDate datetime NULL
)
GO
-- The texts of a report layout's text boxes in each language (011 LangFR).
CREATE TABLE AP_tblFastReportLang (
    FRRowID nvarchar(50) NOT NULL,
    TextBoxName nvarchar(100) NOT NULL,
    ReportName nvarchar(250) NULL,
    TextBoxText nvarchar(max) NULL,
    TextVN nvarchar(max) NULL,
    TextEG nvarchar(max) NULL,
    PRIMARY KEY (FRRowID, TextBoxName)
)
GO
-- Who signs the documents of a branch (Libs JS_Signer, 023 AP_frmSigner).
CREATE TABLE AP_tblSigner (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    BranchID nvarchar(50) NOT NULL,
    Director nvarchar(100) NULL,
    Chief nvarchar(100) NULL,
    Cashier nvarchar(100) NULL,
    Payer nvarchar(100) NULL,
    Payee nvarchar(100) NULL,
    Stockman nvarchar(100) NULL,
    QC nvarchar(100) NULL,
    Shipper nvarchar(100) NULL,
    Receiver nvarchar(100) NULL,
    Creator nvarchar(100) NULL,
    DevAddress nvarchar(250) NULL
)
GO
-- The last parameters a workstation (ClientID) ran a report with (Libs JS_MenuRun.Save/Load).
CREATE TABLE AP_tblFastReportPara (
    ClientID nvarchar(100) NOT NULL,
    ReportID nvarchar(50) NOT NULL,
    SessionID nvarchar(50) NULL,
    Year1 int NULL,
    Year2 int NULL,
    PeriodID1 nvarchar(7) NULL,
    PeriodID2 nvarchar(7) NULL,
    Date1 datetime NOT NULL,
    Date2 datetime NOT NULL,
    iData tinyint NOT NULL DEFAULT 1,
    EntryID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    JobTitleID nvarchar(50) NULL,
    WorkDayID nvarchar(50) NULL,
    EmployeeID nvarchar(50) NULL,
    iOption int NOT NULL DEFAULT 0,
    OptionText nvarchar(500) NULL,
    CanPrt bit NOT NULL DEFAULT 1,
    PRIMARY KEY (ClientID, ReportID)
)
GO
-- The charts of the start page, by group ("10", "20": HRM; "101": ERP); [SQL] is the query that gives a chart's values.
CREATE TABLE AP_tblChartList (
    ChartID nvarchar(20) NOT NULL PRIMARY KEY,
    ChartName nvarchar(200) NOT NULL,
    GroupID nvarchar(20) NOT NULL,
    iApp tinyint NOT NULL DEFAULT 0,
    IsDefault bit NOT NULL DEFAULT 0,
    OrderNo int NOT NULL DEFAULT 0,
    [SQL] nvarchar(max) NULL
)
GO
-- Help topics (025 AP_frmHelps); the page of a topic is HelpID.htm.
CREATE TABLE AP_tblHelpList (
    HelpID nvarchar(50) NOT NULL PRIMARY KEY,
    ParentID nvarchar(50) NOT NULL DEFAULT '',
    HelpNameVN nvarchar(250) NOT NULL,
    HelpNameEG nvarchar(250) NULL,
    OrderNo int NOT NULL DEFAULT 0
)
GO

------------------------------------------------------------------------------------------------------------------------
-- Functions
------------------------------------------------------------------------------------------------------------------------
-- The codes of one system list (ComboAP, 013 TodoList).
CREATE FUNCTION AP_ftSystemList (@FillterID nvarchar(50))
RETURNS TABLE
AS
RETURN (SELECT CodeID, CodeName FROM AP_tblSystemList WHERE (FillterID = @FillterID))
GO
-- The WHERE clause of a list's Find: the caller's search-bar clause (@Where1, " WHERE ..." or ""), its advanced find
-- (@Where2, with or without WHERE) and the procedure's own condition (@Where3), joined with AND.
CREATE FUNCTION AP_fWhere (@Where1 nvarchar(max), @Where2 nvarchar(max), @Where3 nvarchar(max))
RETURNS nvarchar(max)
AS
BEGIN
    DECLARE @W nvarchar(max), @Part nvarchar(max), @i int
    SET @W = ''
    SET @i = 1
    WHILE @i <= 3
    BEGIN
        SET @Part = LTRIM(RTRIM(ISNULL(CASE @i WHEN 1 THEN @Where1 WHEN 2 THEN @Where2 ELSE @Where3 END, '')))
        IF UPPER(LEFT(@Part, 6)) = 'WHERE ' SET @Part = LTRIM(SUBSTRING(@Part, 7, LEN(@Part)))
        IF @Part <> '' SET @W = CASE WHEN @W = '' THEN ' WHERE ' ELSE @W + ' AND ' END + '(' + @Part + ')'
        SET @i = @i + 1
    END
    RETURN @W
END
GO
-- Branches with the user's rights: administrators and the user's own branch read and write; others as AP_tblUserAllow
-- grants to the user or the user's groups.
CREATE FUNCTION AP_ftBranchList (@UserID nvarchar(50))
RETURNS TABLE
AS
RETURN (
    SELECT B.BranchID, B.BranchName, B.BranchAddress, B.TAXCode, B.Tel, B.Fax, B.Email, B.ParentID, B.CodeID, B.IsLocked,
        CONVERT(BIT, CASE WHEN U.IsAdmin = 1 OR U.BranchID = B.BranchID
            OR EXISTS (SELECT 1 FROM AP_tblUserAllow A WHERE A.CFID = 'BranchID' AND A.CodeID = B.BranchID AND A.IsRead = 1
                AND (A.UserID = @UserID OR A.UserID IN (SELECT GroupID FROM AP_tblUserMap WHERE UserID = @UserID))) THEN 1 ELSE 0 END) AS IsRead,
        CONVERT(BIT, CASE WHEN U.IsAdmin = 1 OR U.BranchID = B.BranchID
            OR EXISTS (SELECT 1 FROM AP_tblUserAllow A WHERE A.CFID = 'BranchID' AND A.CodeID = B.BranchID AND A.IsWrite = 1
                AND (A.UserID = @UserID OR A.UserID IN (SELECT GroupID FROM AP_tblUserMap WHERE UserID = @UserID))) THEN 1 ELSE 0 END) AS IsWrite
    FROM AP_tblBranchList B LEFT JOIN AP_tblUserList U ON U.UserID = @UserID
)
GO
-- Departments with the user's rights, as AP_ftBranchList (own department, administrators, AP_tblUserAllow).
CREATE FUNCTION AP_ftDepartmentList (@UserID nvarchar(50))
RETURNS TABLE
AS
RETURN (
    SELECT D.DepartmentID, D.DepartmentName, D.BranchID, D.ParentID, D.ManagerID, D.CostAcctID, D.SalaryAcctID, D.IsLocked,
        CONVERT(BIT, CASE WHEN U.IsAdmin = 1 OR U.DepartmentID = D.DepartmentID
            OR EXISTS (SELECT 1 FROM AP_tblUserAllow A WHERE A.CFID = 'DepartmentID' AND A.CodeID = D.DepartmentID AND A.IsRead = 1
                AND (A.UserID = @UserID OR A.UserID IN (SELECT GroupID FROM AP_tblUserMap WHERE UserID = @UserID))) THEN 1 ELSE 0 END) AS IsRead,
        CONVERT(BIT, CASE WHEN U.IsAdmin = 1 OR U.DepartmentID = D.DepartmentID
            OR EXISTS (SELECT 1 FROM AP_tblUserAllow A WHERE A.CFID = 'DepartmentID' AND A.CodeID = D.DepartmentID AND A.IsWrite = 1
                AND (A.UserID = @UserID OR A.UserID IN (SELECT GroupID FROM AP_tblUserMap WHERE UserID = @UserID))) THEN 1 ELSE 0 END) AS IsWrite
    FROM AP_tblDepartmentList D LEFT JOIN AP_tblUserList U ON U.UserID = @UserID
)
GO

------------------------------------------------------------------------------------------------------------------------
-- Modules and menus (025 AP_clsMenuList, AP_frmMain, AP_frmMenu, AP_frmMenuAdd; Libs JS_MenuAllow)
------------------------------------------------------------------------------------------------------------------------
-- @iApp: 0 ERP, 1 HRM, other SME (Libs eApplicationID); @LangID 'VN' or 'EG'.
-- Selected: the tick of each module in 023 AP_frmMenuAllowCopy.
CREATE PROCEDURE AP_spModuleList_Get @iApp tinyint, @LangID nvarchar(10) = 'VN'
AS
    SELECT ModuleID, CASE WHEN @LangID = 'EG' AND ISNULL(ModuleNameEG, '') <> '' THEN ModuleNameEG ELSE ModuleNameVN END AS ModuleName,
        CONVERT(BIT, 0) AS Selected
    FROM AP_tblModuleList
    WHERE (IsLocked = 0) AND ((@iApp = 0 AND IsERP = 1) OR (@iApp = 1 AND IsHRM = 1) OR (@iApp NOT IN (0, 1) AND IsSME = 1))
    ORDER BY OrderNo, ModuleID
GO
-- The menus of a module for a user. ParentID is '' at the top level; IsParent tells a folder; IsAllow tells whether the
-- user may run it (administrators always, others through AP_tblMenuAllow for the user or the user's groups).
-- @IsHide=1 leaves out the locked (hidden) menus.
CREATE PROCEDURE AP_spMenuList_Load @UserID nvarchar(50), @ModuleID nvarchar(10), @iApp tinyint, @LangID nvarchar(10) = 'VN', @IsHide bit = 1
AS
BEGIN
    DECLARE @IsAdmin bit
    SELECT @IsAdmin = IsAdmin FROM AP_tblUserList WHERE (UserID = @UserID)
    SELECT M.MenuID,
        CASE WHEN @LangID = 'EG' AND M.MenuNameEG <> '' THEN M.MenuNameEG ELSE M.MenuNameVN END AS MenuName,
        CASE WHEN M.ParentID = M.MenuID THEN '' ELSE M.ParentID END AS ParentID,
        M.ModuleID,
        CONVERT(BIT, CASE WHEN ISNULL(@IsAdmin, 0) = 1 OR EXISTS (SELECT 1 FROM AP_tblMenuAllow A WHERE A.MenuID = M.MenuID AND A.IsRun = 1
            AND (A.UserID = @UserID OR A.UserID IN (SELECT GroupID FROM AP_tblUserMap WHERE UserID = @UserID))) THEN 1 ELSE 0 END) AS IsAllow,
        CONVERT(BIT, CASE WHEN EXISTS (SELECT 1 FROM AP_tblMenuList C WHERE C.ParentID = M.MenuID AND C.MenuID <> M.MenuID) THEN 1 ELSE 0 END) AS IsParent,
        M.Notes, M.OrderNo
    FROM AP_tblMenuList M
    WHERE (M.ModuleID = @ModuleID)
        AND ((@iApp = 0 AND M.IsERP = 1) OR (@iApp = 1 AND M.IsHRM = 1) OR (@iApp NOT IN (0, 1) AND M.IsSME = 1))
        AND (@IsHide = 0 OR M.IsLocked = 0)
    ORDER BY M.OrderNo, M.MenuID
END
GO
CREATE PROCEDURE AP_spMenuList_Get @MenuID nvarchar(20)
AS
    SELECT M.MenuID, M.ModuleID, M.MenuNameVN, M.MenuNameEG,
        CASE WHEN M.ParentID = M.MenuID THEN '' ELSE M.ParentID END AS ParentID,
        ISNULL(P.MenuNameVN, '') AS ParentName,
        M.IsERP, M.IsSME, M.IsHRM, M.IsAdd, M.IsEdit, M.IsDel, M.IsPrt, M.IsAP, M.IsCL, M.IsLK, M.IsPri, M.OrderNo,
        M.CZID, M.Remarks, M.Notes, M.IsLocked
    FROM AP_tblMenuList M LEFT JOIN AP_tblMenuList P ON P.MenuID = M.ParentID AND P.MenuID <> M.MenuID
    WHERE (M.MenuID = @MenuID)
GO
CREATE PROCEDURE AP_spMenuList_Save @MenuID nvarchar(20), @ParentID nvarchar(20), @MenuNameVN nvarchar(200), @MenuNameEG nvarchar(200),
    @ModuleID nvarchar(10), @IsERP bit, @IsSME bit, @IsHRM bit, @IsAdd bit, @IsEdit bit, @IsDel bit, @IsPrt bit, @IsAP bit,
    @IsCL bit, @IsLK bit, @IsPri bit, @OrderNo int, @CZID nvarchar(50), @Remarks nvarchar(500), @Notes nvarchar(500), @IsLocked bit
AS
BEGIN
    IF EXISTS (SELECT 1 FROM AP_tblMenuList WHERE MenuID = @MenuID)
        UPDATE AP_tblMenuList SET ParentID = ISNULL(@ParentID, ''), MenuNameVN = @MenuNameVN, MenuNameEG = ISNULL(@MenuNameEG, ''),
            ModuleID = ISNULL(NULLIF(@ModuleID, ''), ModuleID), IsERP = @IsERP, IsSME = @IsSME, IsHRM = @IsHRM, IsAdd = @IsAdd,
            IsEdit = @IsEdit, IsDel = @IsDel, IsPrt = @IsPrt, IsAP = @IsAP, IsCL = @IsCL, IsLK = @IsLK, IsPri = @IsPri,
            OrderNo = @OrderNo, CZID = @CZID, Remarks = @Remarks, Notes = @Notes, IsLocked = @IsLocked
        WHERE MenuID = @MenuID
    ELSE
        INSERT INTO AP_tblMenuList (MenuID, ModuleID, ParentID, MenuNameVN, MenuNameEG, IsERP, IsSME, IsHRM, IsAdd, IsEdit, IsDel,
            IsPrt, IsAP, IsCL, IsLK, IsPri, OrderNo, CZID, Remarks, Notes, IsLocked)
        VALUES (@MenuID, @ModuleID, ISNULL(@ParentID, ''), @MenuNameVN, ISNULL(@MenuNameEG, ''), @IsERP, @IsSME, @IsHRM, @IsAdd, @IsEdit,
            @IsDel, @IsPrt, @IsAP, @IsCL, @IsLK, @IsPri, @OrderNo, @CZID, @Remarks, @Notes, @IsLocked)
END
GO
-- A non-administrator's rights on one menu: the union of the user's and the user's groups' rows. The Is* columns are
-- numbers (Libs JS_MenuAllow tests them with > 0).
CREATE PROCEDURE AP_spMenuAllow_Check @UserID nvarchar(50), @MenuID nvarchar(20)
AS
    SELECT ISNULL(MAX(CONVERT(INT, IsRun)), 0) AS IsRun, ISNULL(MAX(CONVERT(INT, IsAdd)), 0) AS IsAdd,
        ISNULL(MAX(CONVERT(INT, IsDel)), 0) AS IsDel, ISNULL(MAX(CONVERT(INT, IsEdit)), 0) AS IsEdit,
        ISNULL(MAX(CONVERT(INT, IsPrt)), 0) AS IsPrt, ISNULL(MAX(CONVERT(INT, IsAP)), 0) AS IsAP,
        ISNULL(MAX(CONVERT(INT, IsRL)), 0) AS IsRL, ISNULL(MAX(CONVERT(INT, IsCL)), 0) AS IsCL,
        ISNULL(MAX(CONVERT(INT, IsOP)), 0) AS IsOP, ISNULL(MAX(CONVERT(INT, IsLK)), 0) AS IsLK,
        ISNULL(MAX(CONVERT(INT, IsUL)), 0) AS IsUL, CONVERT(TINYINT, ISNULL(MAX(iPri), 0)) AS iPri
    FROM AP_tblMenuAllow
    WHERE (MenuID = @MenuID) AND (UserID = @UserID OR UserID IN (SELECT GroupID FROM AP_tblUserMap WHERE UserID = @UserID))
GO
CREATE PROCEDURE AP_spMenuFavorite_Get @UserID nvarchar(50), @LangID nvarchar(10) = 'VN'
AS
    SELECT F.RowID, F.MenuID, CASE WHEN @LangID = 'EG' AND M.MenuNameEG <> '' THEN M.MenuNameEG ELSE M.MenuNameVN END AS MenuName, F.FavoriteID
    FROM AP_tblMenuFavorite F INNER JOIN AP_tblMenuList M ON M.MenuID = F.MenuID
    WHERE (F.UserID = @UserID)
    ORDER BY F.FavoriteID, MenuName
GO
-- A menu the user already keeps in a group moves to @FavoriteID.
CREATE PROCEDURE AP_spMenuFavorite_Add @MenuID nvarchar(20), @UserID nvarchar(50), @FavoriteID nvarchar(10)
AS
    IF EXISTS (SELECT 1 FROM AP_tblMenuFavorite WHERE UserID = @UserID AND MenuID = @MenuID)
        UPDATE AP_tblMenuFavorite SET FavoriteID = ISNULL(@FavoriteID, '') WHERE UserID = @UserID AND MenuID = @MenuID
    ELSE
        INSERT INTO AP_tblMenuFavorite (RowID, UserID, MenuID, FavoriteID) VALUES (CONVERT(nvarchar(50), NEWID()), @UserID, @MenuID, ISNULL(@FavoriteID, ''))
GO
CREATE PROCEDURE AP_spMenuFavorite_Move @RowID nvarchar(50), @FavoriteID nvarchar(10)
AS
    UPDATE AP_tblMenuFavorite SET FavoriteID = ISNULL(@FavoriteID, '') WHERE RowID = @RowID
GO
CREATE PROCEDURE AP_spMenuFavorite_Del @RowID nvarchar(50)
AS
    DELETE FROM AP_tblMenuFavorite WHERE RowID = @RowID
GO
-- Help topics under @ParentID ('' for the top); ParentID is the key to list a topic's children with, NULL for a leaf.
CREATE PROCEDURE AP_spHelpList_Get @ParentID nvarchar(50), @LangID nvarchar(10) = 'VN'
AS
    SELECT H.HelpID, CASE WHEN @LangID = 'EG' AND ISNULL(H.HelpNameEG, '') <> '' THEN H.HelpNameEG ELSE H.HelpNameVN END AS HelpName,
        CASE WHEN EXISTS (SELECT 1 FROM AP_tblHelpList C WHERE C.ParentID = H.HelpID) THEN H.HelpID ELSE NULL END AS ParentID
    FROM AP_tblHelpList H
    WHERE (H.ParentID = ISNULL(@ParentID, ''))
    ORDER BY H.OrderNo, H.HelpID
GO

------------------------------------------------------------------------------------------------------------------------
-- Start page (025 AP_frmMenu, AP_clsScheduleAllow)
------------------------------------------------------------------------------------------------------------------------
-- One row for each user matching @UserID ('%': every user, AP_frmScheduleAllow): the stored choices, or none chosen yet.
CREATE PROCEDURE AP_spScheduleAllow_Get @UserID nvarchar(50)
AS
    SELECT U.UserID, U.UserName, ISNULL(S.IsSO, 0) AS IsSO, ISNULL(S.IsPO, 0) AS IsPO, ISNULL(S.IsPP, 0) AS IsPP, ISNULL(S.IsPM, 0) AS IsPM,
        ISNULL(S.IsOM, 0) AS IsOM, ISNULL(S.IsFM, 0) AS IsFM, ISNULL(S.IsERP, 0) AS IsERP, ISNULL(S.IsHRM, 0) AS IsHRM
    FROM AP_tblUserList U LEFT JOIN AP_tblScheduleAllow S ON S.UserID = U.UserID
    WHERE (U.UserID LIKE @UserID) AND (U.IsGroup = 0)
    ORDER BY U.UserID
GO
-- IsERP switches the ERP calendar on or off as a whole, as IsHRM does the HRM one.
CREATE PROCEDURE AP_spScheduleAllow_Save @UserID nvarchar(50), @IsSO bit, @IsPO bit, @IsPP bit, @IsPM bit, @IsOM bit, @IsFM bit, @IsHRM bit, @IsERP bit
AS
BEGIN
    IF EXISTS (SELECT 1 FROM AP_tblScheduleAllow WHERE UserID = @UserID)
        UPDATE AP_tblScheduleAllow SET IsSO = @IsSO, IsPO = @IsPO, IsPP = @IsPP, IsPM = @IsPM, IsOM = @IsOM, IsFM = @IsFM, IsHRM = @IsHRM,
            IsERP = @IsERP WHERE UserID = @UserID
    ELSE
        INSERT INTO AP_tblScheduleAllow (UserID, IsSO, IsPO, IsPP, IsPM, IsOM, IsFM, IsHRM, IsERP)
        VALUES (@UserID, @IsSO, @IsPO, @IsPP, @IsPM, @IsOM, @IsFM, @IsHRM, @IsERP)
END
GO
CREATE PROCEDURE AP_spChartList @GroupID nvarchar(20), @iApp tinyint, @UserID nvarchar(50)
AS
    SELECT ChartID, ChartName, IsDefault FROM AP_tblChartList WHERE (GroupID = @GroupID) ORDER BY OrderNo, ChartID
GO
-- A pie chart's values (Remarks, ChartValue) from its stored query; a chart not defined has none.
CREATE PROCEDURE AP_spChartMenu1 @ChartID nvarchar(20)
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = NULL
    SELECT @SQL = [SQL] FROM AP_tblChartList WHERE ChartID = @ChartID
    IF ISNULL(@SQL, '') = ''
        SELECT CONVERT(nvarchar(250), '') AS Remarks, CONVERT(decimal(28, 4), 0) AS ChartValue WHERE 1 = 0
    ELSE
        EXEC (@SQL)
END
GO
-- A column chart's values by period (PeriodID, JoinValue, QuitValue, BalValue) from its stored query.
CREATE PROCEDURE AP_spChartMenu2 @ChartID nvarchar(20)
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = NULL
    SELECT @SQL = [SQL] FROM AP_tblChartList WHERE ChartID = @ChartID
    IF ISNULL(@SQL, '') = ''
        SELECT CONVERT(nvarchar(7), '') AS PeriodID, CONVERT(decimal(28, 4), 0) AS JoinValue, CONVERT(decimal(28, 4), 0) AS QuitValue,
            CONVERT(decimal(28, 4), 0) AS BalValue WHERE 1 = 0
    ELSE
        EXEC (@SQL)
END
GO

------------------------------------------------------------------------------------------------------------------------
-- Libs loaders: setup, configuration, grids, dates, report parameters, sessions, scratch tables, passwords
------------------------------------------------------------------------------------------------------------------------
-- Which document types are switched off (Libs AP_clsConfig).
CREATE PROCEDURE AP_spConfig_Load
AS
    SELECT TransID, IsDisable FROM AP_tblTransList ORDER BY TransID
GO
-- Document types; @Where is the caller's " WHERE ..." on alias T.
CREATE PROCEDURE AP_spTransSetup_Load @Where nvarchar(max) = '', @LangID nvarchar(10) = 'VN'
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT T.TransID, CASE WHEN @LangID = ''EG'' AND ISNULL(T.TransNameEG, '''') <> '''' THEN T.TransNameEG ELSE T.TransNameVN END AS TransName, '
        + 'T.CodeID, T.AutomaticID, T.PeriodID1, T.PeriodID2, T.Barcode, T.IsAuto, T.IsApp, T.IsMsg, T.IsDisable, T.IsJournal, T.iApp '
        + 'FROM AP_tblTransList T ' + ISNULL(@Where, '') + ' ORDER BY T.TransID'
    EXEC sp_executesql @SQL, N'@LangID nvarchar(10)', @LangID = @LangID
END
GO
CREATE PROCEDURE AP_spGridBar_Get @SearchID nvarchar(50)
AS
    SELECT GridColData, GridColName, GridColWidth, IsVisible, IsReadOnly, IsFrozen, IsLockedFind, GridColSearch, ToolTipText,
        DataType, GridColFormat, Minimum, Maximum
    FROM AP_tblGridBar WHERE (SearchID = @SearchID) ORDER BY GridColOrder, GridColData
GO
-- The grid's columns with the user's saved layout over the grid's own settings.
CREATE PROCEDURE AP_spGridSave_Load @GridID nvarchar(50), @UserID nvarchar(50)
AS
    SELECT B.GridColData, B.GridColName, ISNULL(S.ColumnWidth, B.GridColWidth) AS ColumnWidth, ISNULL(S.IsAllowEdit, 1) AS IsAllowEdit,
        ISNULL(S.IsAllowView, 1) AS IsAllowView, ISNULL(S.IsReadOnly, B.IsReadOnly) AS IsReadOnly, ISNULL(S.IsVisible, B.IsVisible) AS IsVisible
    FROM AP_tblGridBar B LEFT JOIN AP_tblGridSave S ON S.GridID = B.SearchID AND S.GridColData = B.GridColData AND S.UserID = @UserID
    WHERE (B.SearchID = @GridID)
    ORDER BY B.GridColOrder, B.GridColData
GO
CREATE PROCEDURE AP_spGridSaveTmp_Save @UserID nvarchar(50), @SearchID nvarchar(50), @GridColData nvarchar(50), @ColumnWidth int,
    @IsAllowEdit bit, @IsAllowView bit, @IsReadOnly bit, @IsVisible bit, @SessionID nvarchar(50)
AS
    INSERT INTO AP_tblGridSaveTmp (SessionID, UserID, SearchID, GridColData, ColumnWidth, IsAllowEdit, IsAllowView, IsReadOnly, IsVisible)
    VALUES (@SessionID, @UserID, @SearchID, @GridColData, ISNULL(@ColumnWidth, 100), ISNULL(@IsAllowEdit, 1), ISNULL(@IsAllowView, 1),
        ISNULL(@IsReadOnly, 0), ISNULL(@IsVisible, 1))
GO
-- The staged rows of @SessionID become the user's layout of the grid.
CREATE PROCEDURE AP_spGridSave_Save @UserID nvarchar(50), @GridID nvarchar(50), @SessionID nvarchar(50)
AS
BEGIN
    DELETE FROM AP_tblGridSave WHERE UserID = @UserID AND GridID = @GridID
    INSERT INTO AP_tblGridSave (UserID, GridID, GridColData, ColumnWidth, IsAllowEdit, IsAllowView, IsReadOnly, IsVisible)
    SELECT @UserID, @GridID, GridColData, MAX(ColumnWidth), MAX(CONVERT(INT, IsAllowEdit)), MAX(CONVERT(INT, IsAllowView)),
        MAX(CONVERT(INT, IsReadOnly)), MAX(CONVERT(INT, IsVisible))
    FROM AP_tblGridSaveTmp WHERE SessionID = @SessionID GROUP BY GridColData
    DELETE FROM AP_tblGridSaveTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE AP_spGridSave_Del @GridID nvarchar(50), @UserID nvarchar(50)
AS
    DELETE FROM AP_tblGridSave WHERE GridID = @GridID AND UserID = @UserID
GO
-- Copies user 1's layout of the grid to user 2.
CREATE PROCEDURE AP_spGridSave_Copy @GridID nvarchar(50), @UserID1 nvarchar(50), @UserID2 nvarchar(50)
AS
BEGIN
    DELETE FROM AP_tblGridSave WHERE GridID = @GridID AND UserID = @UserID2
    INSERT INTO AP_tblGridSave (UserID, GridID, GridColData, ColumnWidth, IsAllowEdit, IsAllowView, IsReadOnly, IsVisible)
    SELECT @UserID2, GridID, GridColData, ColumnWidth, IsAllowEdit, IsAllowView, IsReadOnly, IsVisible
    FROM AP_tblGridSave WHERE GridID = @GridID AND UserID = @UserID1
END
GO
-- Whether @Date may be entered by the user: iReturn 0 when it may, 1 when it lies outside Date1..Date2 (the days before
-- and after today that AP_tblDateLocked allows), 2 when its period is locked.
CREATE PROCEDURE AP_spDateLocked_Get @UserID nvarchar(50), @Date datetime, @TransID nvarchar(50) = 'CYVOTOR', @iApp tinyint = 0
AS
BEGIN
    DECLARE @Today datetime, @Date1 datetime, @Date2 datetime, @iReturn int
    SET @Today = CONVERT(datetime, CONVERT(date, GETDATE()))
    SET @Date1 = NULL
    SET @Date2 = NULL
    SELECT @Date1 = DATEADD(DAY, -iDate1, @Today), @Date2 = DATEADD(DAY, iDate2, @Today) FROM AP_tblDateLocked WHERE UserID = @UserID AND iLocked > 0
    SET @iReturn = 0
    IF @Date1 IS NOT NULL AND (CONVERT(date, @Date) < CONVERT(date, @Date1) OR CONVERT(date, @Date) > CONVERT(date, @Date2))
        SET @iReturn = 1
    ELSE IF EXISTS (SELECT 1 FROM AP_tblPeriodList WHERE IsLocked = 1 AND @Date BETWEEN Date1 AND Date2)
        SET @iReturn = 2
    SELECT @iReturn AS iReturn, CONVERT(nvarchar(10), ISNULL(@Date1, @Date), 103) AS Date1, CONVERT(nvarchar(10), ISNULL(@Date2, @Date), 103) AS Date2
END
GO
CREATE PROCEDURE AP_spFastReportPara_Save @SessionID nvarchar(50) = NULL, @ClientID nvarchar(100), @ReportID nvarchar(50), @Year1 int = NULL,
    @Year2 int = NULL, @PeriodID1 nvarchar(7) = NULL, @PeriodID2 nvarchar(7) = NULL, @Date1 datetime, @Date2 datetime, @iData tinyint = 1,
    @EntryID nvarchar(50) = NULL, @BranchID nvarchar(50) = NULL, @DepartmentID nvarchar(50) = NULL, @JobTitleID nvarchar(50) = NULL,
    @WorkDayID nvarchar(50) = NULL, @EmployeeID nvarchar(50) = NULL, @iOption int = 0, @OptionText nvarchar(500) = NULL, @CanPrt bit = 1
AS
BEGIN
    DELETE FROM AP_tblFastReportPara WHERE ClientID = @ClientID AND ReportID = @ReportID
    INSERT INTO AP_tblFastReportPara (ClientID, ReportID, SessionID, Year1, Year2, PeriodID1, PeriodID2, Date1, Date2, iData, EntryID,
        BranchID, DepartmentID, JobTitleID, WorkDayID, EmployeeID, iOption, OptionText, CanPrt)
    VALUES (@ClientID, @ReportID, @SessionID, @Year1, @Year2, @PeriodID1, @PeriodID2, @Date1, @Date2, ISNULL(@iData, 1), @EntryID,
        @BranchID, @DepartmentID, @JobTitleID, @WorkDayID, @EmployeeID, ISNULL(@iOption, 0), @OptionText, ISNULL(@CanPrt, 1))
END
GO
CREATE PROCEDURE AP_spFastReportPara_Get @ClientID nvarchar(100), @ReportID nvarchar(50)
AS
    SELECT SessionID, Year1, Year2, PeriodID1, PeriodID2, Date1, Date2, iData, EntryID, BranchID, DepartmentID, JobTitleID,
        WorkDayID, EmployeeID, iOption, OptionText, CanPrt
    FROM AP_tblFastReportPara WHERE ClientID = @ClientID AND ReportID = @ReportID
GO
-- One picked code of a list for a session (Libs JS_Session.Save3/Save4).
CREATE PROCEDURE AP_spSessionList_3Save @SessionID nvarchar(50), @UserID nvarchar(50), @CFID nvarchar(50), @CodeID nvarchar(50)
AS
    IF NOT EXISTS (SELECT 1 FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = @CFID AND CodeID = @CodeID)
        INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID, IsRead, IsWrite, UserID) VALUES (@SessionID, @CFID, @CodeID, 1, 1, @UserID)
GO
-- The codes of the list @CFID that match @CodeID ('%': all) and the caller's @SQLFillter, with the user's rights
-- (@iAllow 1: those the user may read, 2: write, 0: all), become the session's picks (Libs JS_Session.Save12).
CREATE PROCEDURE AP_spSessionList_2Save @SessionID nvarchar(50), @UserID nvarchar(50), @CFID nvarchar(50), @CodeID nvarchar(50) = '%',
    @SQLFillter nvarchar(max) = '', @iAllow tinyint = 0
AS
BEGIN
    DECLARE @Src nvarchar(200), @Col nvarchar(50), @SQL nvarchar(max)
    SET @Col = @CFID
    SET @Src = CASE @CFID WHEN 'BranchID' THEN 'AP_ftBranchList(@UserID)' WHEN 'DepartmentID' THEN 'AP_ftDepartmentList(@UserID)'
        WHEN 'StoreID' THEN 'CF_ftStoreList(@UserID)' WHEN 'AccountID' THEN 'CF_tblAccountList' WHEN 'ItemGrpID' THEN 'CF_tblItemGrpList'
        WHEN 'TransID' THEN 'AP_tblTransList' WHEN 'ShiftID' THEN 'HC_tblShiftList' WHEN 'JobTitleID' THEN 'HC_tblJobTitleList' ELSE NULL END
    IF @CFID IN ('CashAcctID', 'AcctID') SELECT @Src = 'CF_tblAccountList', @Col = 'AccountID'
    IF @CFID = 'CFO' SELECT @Src = 'CF_tblObjectList', @Col = 'ObjectID'
    IF @Src IS NULL
    BEGIN
        RAISERROR ('AP_spSessionList_2Save: unknown list %s.', 16, 1, @CFID)
        RETURN
    END
    SET @SQL = 'INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID, IsRead, IsWrite, UserID) SELECT @SessionID, @CFID, L.' + @Col + ', '
        + CASE WHEN @Src LIKE '%(@UserID)' THEN 'L.IsRead, L.IsWrite' ELSE 'CONVERT(BIT, 1), CONVERT(BIT, 1)' END + ', @UserID FROM ' + @Src
        + ' L WHERE (L.' + @Col + ' LIKE @CodeID)'
        + CASE WHEN ISNULL(@SQLFillter, '') <> '' THEN ' AND (' + @SQLFillter + ')' ELSE '' END
        + CASE WHEN @iAllow = 1 AND @Src LIKE '%(@UserID)' THEN ' AND (L.IsRead = 1)' WHEN @iAllow = 2 AND @Src LIKE '%(@UserID)' THEN ' AND (L.IsWrite = 1)' ELSE '' END
    DELETE FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = @CFID
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @CFID nvarchar(50), @UserID nvarchar(50), @CodeID nvarchar(50)',
        @SessionID = @SessionID, @CFID = @CFID, @UserID = @UserID, @CodeID = @CodeID
END
GO
CREATE PROCEDURE AP_spSessionList_Del @SessionID nvarchar(50), @CFID nvarchar(50) = '%'
AS
    DELETE FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID LIKE @CFID
GO
-- Drops the workstation's scratch tables z<OutputName><TempName> ('%': all of them), and z<OutputName>_<TempName>, the
-- sheet an import (Libs IELib) loaded.
CREATE PROCEDURE AP_spTempTableDelete @TempName nvarchar(200) = '%', @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @Name nvarchar(300)
    SET @Name = NULL
    SELECT TOP 1 @Name = name FROM sys.tables WHERE name LIKE 'z' + @OutputName + @TempName OR name = 'z' + @OutputName + '_' + @TempName ORDER BY name
    WHILE @Name IS NOT NULL
    BEGIN
        EXEC ('DROP TABLE [' + @Name + ']')
        SET @Name = NULL
        SELECT TOP 1 @Name = name FROM sys.tables WHERE name LIKE 'z' + @OutputName + @TempName OR name = 'z' + @OutputName + '_' + @TempName ORDER BY name
    END
END
GO
-- An empty scratch copy z<OutputName><TempName> of @TableName, keyed on @PrimaryID.
CREATE PROCEDURE AP_spTempTableCreate @TableName nvarchar(200), @TempName nvarchar(200), @PrimaryID nvarchar(200), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @Name nvarchar(300)
    SET @Name = 'z' + @OutputName + @TempName
    IF OBJECT_ID(@Name) IS NOT NULL EXEC ('DROP TABLE [' + @Name + ']')
    EXEC ('SELECT * INTO [' + @Name + '] FROM [' + @TableName + '] WHERE 1 = 0')
    EXEC ('ALTER TABLE [' + @Name + '] ADD CONSTRAINT [PK_' + @Name + '] PRIMARY KEY ([' + @PrimaryID + '])')
END
GO
-- Password change (Libs JS_sUserPassSave): the hash and salt the client made.
CREATE PROCEDURE AP_spUserList_Pass @UserID nvarchar(50), @UserPass nvarchar(100), @UserSalt nvarchar(10)
AS
    UPDATE AP_tblUserList SET UserPass = @UserPass, UserSalt = @UserSalt WHERE UserID = @UserID
GO

------------------------------------------------------------------------------------------------------------------------
-- Reports (011 FR, 023 AP_frmReportManager), signers, F8 search, tiles, maintenance, server jobs (006 SVR)
------------------------------------------------------------------------------------------------------------------------
-- The layouts of a report, the one to use first (lowest iOrder).
CREATE PROCEDURE AP_spFastReportList_Get @ReportID nvarchar(50), @UserID nvarchar(50) = NULL, @IsWelvoTro bit = 0
AS
    SELECT RowID, ReportID, ReportName, FolderName, CZID, ReportFile, IsSource, FileSource, [SQL], SQL1, SQL2, SQL3, Remarks, iOrder,
        CreatorID, CreatedDate, ModifiedDate
    FROM AP_tblFastReportList WHERE (ReportID = @ReportID) ORDER BY iOrder, ReportName
GO
CREATE PROCEDURE AP_spFastReportList_Save @RowID nvarchar(50), @ReportID nvarchar(50), @ReportName nvarchar(250), @FolderName nvarchar(250),
    @CZID nvarchar(50), @ReportFile nvarchar(250), @IsSource bit, @FileSource varbinary(max) = NULL, @Remarks nvarchar(500),
    @SQL nvarchar(max), @iOrder tinyint, @CreatorID nvarchar(50)
AS
    INSERT INTO AP_tblFastReportList (RowID, ReportID, ReportName, FolderName, CZID, ReportFile, IsSource, FileSource, Remarks, [SQL], iOrder, CreatorID)
    VALUES (@RowID, @ReportID, @ReportName, @FolderName, @CZID, @ReportFile, @IsSource, @FileSource, @Remarks, @SQL, @iOrder, @CreatorID)
GO
-- The layout file is replaced only when @IsUpdate.
CREATE PROCEDURE AP_spFastReportList_Update @RowID nvarchar(50), @ReportName nvarchar(250), @FolderName nvarchar(250), @CZID nvarchar(50),
    @ReportFile nvarchar(250), @IsSource bit, @FileSource varbinary(max) = NULL, @Remarks nvarchar(500), @SQL nvarchar(max), @iOrder tinyint,
    @IsUpdate bit = 0
AS
    UPDATE AP_tblFastReportList SET ReportName = @ReportName, FolderName = @FolderName, CZID = @CZID, ReportFile = @ReportFile,
        IsSource = @IsSource, FileSource = CASE WHEN @IsUpdate = 1 THEN @FileSource ELSE FileSource END, Remarks = @Remarks, [SQL] = @SQL,
        iOrder = @iOrder, ModifiedDate = GETDATE()
    WHERE RowID = @RowID
GO
CREATE PROCEDURE AP_spFastReportList_Delete @RowID nvarchar(50)
AS
BEGIN
    DELETE FROM AP_tblFastReportLang WHERE FRRowID = @RowID
    DELETE FROM AP_tblFastReportList WHERE RowID = @RowID
END
GO
-- A text box is added once; its translations, once edited, stay.
CREATE PROCEDURE AP_spFastReportLang_Save @FRRowID nvarchar(50), @ReportName nvarchar(250), @TextBoxName nvarchar(100), @TextBoxText nvarchar(max),
    @TextVN nvarchar(max), @TextEG nvarchar(max)
AS
    IF NOT EXISTS (SELECT 1 FROM AP_tblFastReportLang WHERE FRRowID = @FRRowID AND TextBoxName = @TextBoxName)
        INSERT INTO AP_tblFastReportLang (FRRowID, TextBoxName, ReportName, TextBoxText, TextVN, TextEG)
        VALUES (@FRRowID, @TextBoxName, @ReportName, @TextBoxText, @TextVN, @TextEG)
GO
CREATE PROCEDURE AP_spSigner_Get @BranchID nvarchar(50)
AS
    SELECT TOP 1 RowID, BranchID, Director, Chief, Cashier, Payer, Payee, Stockman, QC, Shipper, Receiver, Creator, DevAddress
    FROM AP_tblSigner WHERE (BranchID = @BranchID)
GO
-- F8: the document with number @EntryID, through the journal that every document posts to.
CREATE PROCEDURE AP_spSearch @EntryID nvarchar(50)
AS
    SELECT TOP 1 J.TransID, M.ModuleID, J.MRowID
    FROM GJ_tblJournalEntry J INNER JOIN AP_tblMenuList M ON M.MenuID = J.TransID
    WHERE (J.DocumentID = @EntryID)
    ORDER BY J.DocumentDate DESC
GO
-- The start page's tiles: the user's logged alerts per kind (AlertID), all of them (AlertID0), by level 1..4 and of
-- level 8 (AlertID5).
CREATE PROCEDURE AP_spMetroAlert @UserID nvarchar(50)
AS
    SELECT AlertID, COUNT(*) AS AlertID0, SUM(CASE WHEN iLevel = 1 THEN 1 ELSE 0 END) AS AlertID1,
        SUM(CASE WHEN iLevel = 2 THEN 1 ELSE 0 END) AS AlertID2, SUM(CASE WHEN iLevel = 3 THEN 1 ELSE 0 END) AS AlertID3,
        SUM(CASE WHEN iLevel = 4 THEN 1 ELSE 0 END) AS AlertID4, SUM(CASE WHEN iLevel = 8 THEN 1 ELSE 0 END) AS AlertID5
    FROM UT_tblAlertLog
    WHERE (ISNULL(UserID, '') IN ('', @UserID))
    GROUP BY AlertID
    ORDER BY AlertID
GO
-- Maintenance (Libs JS_DataMaint.DataClean, 006 SVR): drops the scratch tables z... and the filter sessions of past days.
CREATE PROCEDURE AP_spClear
AS
BEGIN
    DECLARE @Name nvarchar(300)
    SET @Name = NULL
    SELECT TOP 1 @Name = name FROM sys.tables WHERE name LIKE 'z%' ORDER BY name
    WHILE @Name IS NOT NULL
    BEGIN
        EXEC ('DROP TABLE [' + @Name + ']')
        SET @Name = NULL
        SELECT TOP 1 @Name = name FROM sys.tables WHERE name LIKE 'z%' ORDER BY name
    END
    DELETE FROM AP_tblSessionList WHERE CreatedDate < CONVERT(date, GETDATE())
    DELETE FROM AP_tblGridSaveTmp
END
GO
-- Server jobs (006 JS_SVRN, JS_SVRD, JS_SVRS): a job's steps run in Ordinal order; iExec 1 runs [SQL] as text, 2 as a
-- procedure, any other value names a built-in routine (POST, CBB, IVB, DUE, STATUS, ALERT, DMT). iInterval in minutes.
CREATE TABLE AP_tblCyvotorSVR (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    JobName nvarchar(200) NULL,
    iInterval int NOT NULL DEFAULT 1440,
    NextDate datetime NULL,
    LastDate datetime NULL,
    IsActive bit NOT NULL DEFAULT 1
)
GO
CREATE TABLE AP_tblCyvotorSVRDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NOT NULL,
    Ordinal int NOT NULL DEFAULT 0,
    StepName nvarchar(200) NULL,
    [SQL] nvarchar(max) NULL,
    iExec tinyint NOT NULL DEFAULT 0
)
GO
-- A step's parameters; ParaType 2 date, 3 decimal, 4 bit, other text.
CREATE TABLE AP_tblCyvotorSVRSub (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    SRowID nvarchar(50) NOT NULL,
    Ordinal int NOT NULL DEFAULT 0,
    ParaName nvarchar(100) NOT NULL,
    ParaType tinyint NOT NULL DEFAULT 1,
    ParaValue nvarchar(500) NULL
)
GO
CREATE PROCEDURE AP_spCyvotorSVR_Get
AS
    SELECT MRowID, JobName FROM AP_tblCyvotorSVR WHERE (IsActive = 1) ORDER BY MRowID
GO
-- The job when it is active and due.
CREATE PROCEDURE AP_spCyvotorSVRNext_Get @MRowID nvarchar(50)
AS
    SELECT MRowID, NextDate FROM AP_tblCyvotorSVR
    WHERE (MRowID = @MRowID) AND (IsActive = 1) AND (NextDate IS NULL OR NextDate <= GETDATE())
GO
CREATE PROCEDURE AP_spCyvotorSVRNext_Save @MRowID nvarchar(50)
AS
    UPDATE AP_tblCyvotorSVR SET LastDate = GETDATE(), NextDate = DATEADD(MINUTE, iInterval, GETDATE()) WHERE MRowID = @MRowID
GO
CREATE PROCEDURE AP_spCyvotorSVRDetail_Get @MRowID nvarchar(50)
AS
    SELECT RowID, [SQL], iExec, StepName FROM AP_tblCyvotorSVRDetail WHERE (MRowID = @MRowID) ORDER BY Ordinal
GO
CREATE PROCEDURE AP_spCyvotorSVRSub_Get @SRowID nvarchar(50)
AS
    SELECT ParaName, ParaType, ParaValue FROM AP_tblCyvotorSVRSub WHERE (SRowID = @SRowID) ORDER BY Ordinal
GO

------------------------------------------------------------------------------------------------------------------------
-- Setup, profiles, numbering, rights and signers (Libs JS_APSetup, JS_Profile, JS_Automatic, JS_Stamp; 023 screens)
------------------------------------------------------------------------------------------------------------------------
CREATE PROCEDURE AP_spSetup_Save @CZID nvarchar(50), @PeriodID0 nvarchar(7), @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7),
    @PeriodID nvarchar(7), @DecBase tinyint, @DecOrgl tinyint, @DecQty tinyint, @DecPrice tinyint, @DecRate tinyint, @DecPer tinyint,
    @DecDecimal nvarchar(1), @DecGroup nvarchar(1), @BaseID nvarchar(10), @ForgID nvarchar(10), @iBranch tinyint, @iPanel tinyint,
    @iApp tinyint, @IsPrintDate bit, @IsDualBook bit, @IsColor bit, @IsItemSize bit, @IsLocation bit, @IsLot bit, @IsSeri bit,
    @IsVolQty bit, @IsPkgQty bit, @IsViewUM bit, @IsInvVAT bit, @IsCached bit, @IsBlackText bit, @FontName nvarchar(50),
    @OpenListID nvarchar(10), @CreatorID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM AP_tblSetup WHERE IsActive = 1)
        INSERT INTO AP_tblSetup (IsActive, PeriodID, PeriodID0, PeriodID1, PeriodID2) VALUES (1, @PeriodID, @PeriodID0, @PeriodID1, @PeriodID2)
    UPDATE AP_tblSetup SET CZID = ISNULL(@CZID, ''), PeriodID0 = @PeriodID0, PeriodID1 = @PeriodID1, PeriodID2 = @PeriodID2,
        PeriodID = @PeriodID, DecBase = @DecBase, DecOrgl = @DecOrgl, DecQty = @DecQty, DecPrice = @DecPrice, DecRate = @DecRate,
        DecPer = @DecPer, DecDecimal = @DecDecimal, DecGroup = @DecGroup, BaseID = @BaseID, ForgID = @ForgID, iBranch = @iBranch,
        iPanel = @iPanel, iApp = @iApp, IsPrintDate = @IsPrintDate, IsDualBook = @IsDualBook, IsColor = @IsColor,
        IsItemSize = @IsItemSize, IsLocation = @IsLocation, IsLot = @IsLot, IsSeri = @IsSeri, IsVolQty = @IsVolQty,
        IsPkgQty = @IsPkgQty, IsViewUM = @IsViewUM, IsInvVAT = @IsInvVAT, IsCached = @IsCached, IsBlackText = @IsBlackText,
        FontName = @FontName, OpenListID = @OpenListID, CreatorID = @CreatorID
    WHERE IsActive = 1
END
GO
-- A document type's profiles: its data book (iData), currency, order type and the accounts, store and codes its
-- documents take by default (Libs JS_Profile, ComboAP.JS_sAPProfileList).
CREATE TABLE AP_tblProfileList (
    ProfileID nvarchar(50) NOT NULL PRIMARY KEY,
    ProfileName nvarchar(250) NOT NULL,
    TransID nvarchar(50) NOT NULL,
    CodeID nvarchar(10) NULL,
    OrglID nvarchar(10) NULL,
    iData tinyint NOT NULL DEFAULT 1,
    SO_iSOType tinyint NOT NULL DEFAULT 1,
    iType tinyint NOT NULL DEFAULT 0,
    ObjectID nvarchar(50) NULL,
    AcctID1 nvarchar(50) NULL,
    AcctID2 nvarchar(50) NULL,
    AcctID3 nvarchar(50) NULL,
    AcctID4 nvarchar(50) NULL,
    VATAcctID nvarchar(50) NULL,
    StoreID1 nvarchar(50) NULL,
    StoreID2 nvarchar(50) NULL,
    JobID nvarchar(50) NULL,
    CostID nvarchar(50) NULL,
    ACode1ID nvarchar(50) NULL,
    ACode2ID nvarchar(50) NULL,
    ACode3ID nvarchar(50) NULL,
    ACode4ID nvarchar(50) NULL,
    ACode5ID nvarchar(50) NULL,
    IsNoneVAT bit NOT NULL DEFAULT 0,
    IsCheck1 bit NOT NULL DEFAULT 0,
    IsPT bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- The profiles a user may pick for a document type.
CREATE PROCEDURE AP_spProfileList @UserID nvarchar(50), @TransID nvarchar(50)
AS
    SELECT ProfileID, ProfileName, TransID, CodeID, OrglID, iData, SO_iSOType, iType, ObjectID, AcctID1, AcctID2, AcctID3, AcctID4,
        VATAcctID, StoreID1, StoreID2, JobID, CostID, ACode1ID, ACode2ID, ACode3ID, ACode4ID, ACode5ID, IsNoneVAT, IsCheck1, IsLocked
    FROM AP_tblProfileList WHERE (TransID = @TransID) AND (IsLocked = 0) ORDER BY ProfileID
GO
CREATE PROCEDURE AP_spProfileList_Save @ProfileID nvarchar(50), @ProfileName nvarchar(250), @TransID nvarchar(50), @CodeID nvarchar(10),
    @OrglID nvarchar(10), @iData tinyint, @SO_iSOType tinyint, @iType tinyint, @AcctID1 nvarchar(50), @AcctID2 nvarchar(50),
    @AcctID3 nvarchar(50), @AcctID4 nvarchar(50), @VATAcctID nvarchar(50), @ObjectID nvarchar(50), @StoreID1 nvarchar(50),
    @StoreID2 nvarchar(50), @JobID nvarchar(50), @CostID nvarchar(50), @ACode1ID nvarchar(50), @ACode2ID nvarchar(50),
    @ACode3ID nvarchar(50), @ACode4ID nvarchar(50), @ACode5ID nvarchar(50), @IsNoneVAT bit, @IsCheck1 bit, @IsLocked bit,
    @CreatorID nvarchar(50)
AS
    IF EXISTS (SELECT 1 FROM AP_tblProfileList WHERE ProfileID = @ProfileID)
        UPDATE AP_tblProfileList SET ProfileName = @ProfileName, TransID = @TransID, CodeID = @CodeID, OrglID = @OrglID, iData = @iData,
            SO_iSOType = @SO_iSOType, iType = @iType, AcctID1 = @AcctID1, AcctID2 = @AcctID2, AcctID3 = @AcctID3, AcctID4 = @AcctID4,
            VATAcctID = @VATAcctID, ObjectID = @ObjectID, StoreID1 = @StoreID1, StoreID2 = @StoreID2, JobID = @JobID, CostID = @CostID,
            ACode1ID = @ACode1ID, ACode2ID = @ACode2ID, ACode3ID = @ACode3ID, ACode4ID = @ACode4ID, ACode5ID = @ACode5ID,
            IsNoneVAT = @IsNoneVAT, IsCheck1 = @IsCheck1, IsLocked = @IsLocked WHERE ProfileID = @ProfileID
    ELSE
        INSERT INTO AP_tblProfileList (ProfileID, ProfileName, TransID, CodeID, OrglID, iData, SO_iSOType, iType, AcctID1, AcctID2, AcctID3,
            AcctID4, VATAcctID, ObjectID, StoreID1, StoreID2, JobID, CostID, ACode1ID, ACode2ID, ACode3ID, ACode4ID, ACode5ID, IsNoneVAT,
            IsCheck1, IsLocked, CreatorID)
        VALUES (@ProfileID, @ProfileName, @TransID, @CodeID, @OrglID, @iData, @SO_iSOType, @iType, @AcctID1, @AcctID2, @AcctID3,
            @AcctID4, @VATAcctID, @ObjectID, @StoreID1, @StoreID2, @JobID, @CostID, @ACode1ID, @ACode2ID, @ACode3ID, @ACode4ID, @ACode5ID,
            @IsNoneVAT, @IsCheck1, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE AP_spProfileList_Del @ProfileID nvarchar(50)
AS
    DELETE FROM AP_tblProfileList WHERE ProfileID = @ProfileID
GO
-- Numbering rules (023 AP_frmAutomatic) and their parts in order; iAutomatic is the kind of a part (Libs JS_Automatic).
CREATE TABLE AP_tblAutomatic (
    AutomaticID nvarchar(50) NOT NULL PRIMARY KEY,
    AutomaticName nvarchar(250) NOT NULL,
    IsNumberFront bit NOT NULL DEFAULT 0,
    iNumberLen int NOT NULL DEFAULT 4,
    iFullLen int NOT NULL DEFAULT 20,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE AP_tblAutomaticDetail (
    RowID int IDENTITY(1, 1) NOT NULL PRIMARY KEY,
    AutomaticID nvarchar(50) NOT NULL,
    iOrder int NOT NULL DEFAULT 0,
    iAutomatic tinyint NOT NULL DEFAULT 0,
    FixText nvarchar(50) NULL,
    FixLen int NOT NULL DEFAULT 0,
    IsID bit NOT NULL DEFAULT 0,
    IsRun bit NOT NULL DEFAULT 0
)
GO
CREATE TABLE AP_tblAutomaticDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    iOrder int NOT NULL DEFAULT 0,
    iAutomatic tinyint NOT NULL DEFAULT 0,
    FixText nvarchar(50) NULL,
    FixLen int NOT NULL DEFAULT 0,
    IsID bit NOT NULL DEFAULT 0,
    IsRun bit NOT NULL DEFAULT 0
)
GO
-- Per document type (RunID = TransID or MenuID): its numbering rule, the master table and key its documents are kept
-- in (Libs JS_Stamp, JS_fMasterTable, JS_fEntryID), the column that holds the numbering text and the code prefix.
CREATE TABLE AP_tblAutomaticSetup (
    RunID nvarchar(50) NOT NULL PRIMARY KEY,
    AutomaticID nvarchar(50) NULL,
    MasterTable nvarchar(128) NULL,
    PrimaryID nvarchar(128) NULL,
    MRowID nvarchar(128) NULL,
    AutomaticText nvarchar(128) NULL,
    CodeID nvarchar(10) NULL
)
GO
CREATE PROCEDURE AP_spAutomaticDetailTmp_Save @iOrder int, @iAutomatic tinyint, @FixText nvarchar(50), @FixLen int, @IsID bit, @IsRun bit,
    @SessionID nvarchar(50)
AS
    INSERT INTO AP_tblAutomaticDetailTmp (SessionID, iOrder, iAutomatic, FixText, FixLen, IsID, IsRun)
    VALUES (@SessionID, @iOrder, @iAutomatic, @FixText, @FixLen, @IsID, @IsRun)
GO
CREATE PROCEDURE AP_spAutomatic_Save @AutomaticID nvarchar(50), @AutomaticName nvarchar(250), @IsNumberFront bit, @iNumberLen int,
    @iFullLen int, @SessionID nvarchar(50), @CreatorID nvarchar(50)
AS
BEGIN
    IF EXISTS (SELECT 1 FROM AP_tblAutomatic WHERE AutomaticID = @AutomaticID)
        UPDATE AP_tblAutomatic SET AutomaticName = @AutomaticName, IsNumberFront = @IsNumberFront, iNumberLen = @iNumberLen,
            iFullLen = @iFullLen WHERE AutomaticID = @AutomaticID
    ELSE
        INSERT INTO AP_tblAutomatic (AutomaticID, AutomaticName, IsNumberFront, iNumberLen, iFullLen, CreatorID)
        VALUES (@AutomaticID, @AutomaticName, @IsNumberFront, @iNumberLen, @iFullLen, @CreatorID)
    DELETE FROM AP_tblAutomaticDetail WHERE AutomaticID = @AutomaticID
    INSERT INTO AP_tblAutomaticDetail (AutomaticID, iOrder, iAutomatic, FixText, FixLen, IsID, IsRun)
    SELECT @AutomaticID, iOrder, iAutomatic, FixText, FixLen, IsID, IsRun FROM AP_tblAutomaticDetailTmp WHERE SessionID = @SessionID
    DELETE FROM AP_tblAutomaticDetailTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE AP_spAutomatic_Del @AutomaticID nvarchar(50)
AS
BEGIN
    DELETE FROM AP_tblAutomaticDetail WHERE AutomaticID = @AutomaticID
    DELETE FROM AP_tblAutomatic WHERE AutomaticID = @AutomaticID
END
GO
-- Departments; @Where is the caller's " WHERE ..." on the list's columns.
CREATE PROCEDURE AP_spDepartmentList_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM AP_tblDepartmentList' + ISNULL(@Where, '') + ' ORDER BY DepartmentID')
GO
CREATE PROCEDURE AP_spDepartmentList_Save @DepartmentID nvarchar(50), @DepartmentName nvarchar(250), @BranchID nvarchar(50),
    @ManagerID nvarchar(50), @ManagerName nvarchar(100), @SalaryAcctID nvarchar(50), @CostAcctID nvarchar(50), @JobID nvarchar(50),
    @CostID nvarchar(50), @ACode1ID nvarchar(50), @ACode2ID nvarchar(50), @ACode3ID nvarchar(50), @ACode4ID nvarchar(50),
    @ACode5ID nvarchar(50), @iEmpMin int, @iEmpAVG int, @iEmpMax int, @IsLocked bit, @CreatorID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM AP_tblDepartmentList WHERE DepartmentID = @DepartmentID)
        INSERT INTO AP_tblDepartmentList (DepartmentID, DepartmentName, CreatorID) VALUES (@DepartmentID, @DepartmentName, @CreatorID)
    UPDATE AP_tblDepartmentList SET DepartmentName = @DepartmentName, BranchID = @BranchID, ManagerID = @ManagerID,
        ManagerName = @ManagerName, SalaryAcctID = @SalaryAcctID, CostAcctID = @CostAcctID, JobID = @JobID, CostID = @CostID,
        ACode1ID = @ACode1ID, ACode2ID = @ACode2ID, ACode3ID = @ACode3ID, ACode4ID = @ACode4ID, ACode5ID = @ACode5ID,
        iEmpMin = @iEmpMin, iEmpAVG = @iEmpAVG, iEmpMax = @iEmpMax, IsLocked = @IsLocked
    WHERE DepartmentID = @DepartmentID
END
GO
CREATE PROCEDURE AP_spDepartmentList_Del @DepartmentID nvarchar(50)
AS
    DELETE FROM AP_tblDepartmentList WHERE DepartmentID = @DepartmentID
GO
-- Every menu of a module with the rights of one user or group (0 where it has none).
CREATE PROCEDURE AP_spMenuAllow_Load @UserID nvarchar(50), @ModuleID nvarchar(10), @iApp tinyint, @LangID nvarchar(10) = 'VN'
AS
    SELECT M.MenuID, CASE WHEN @LangID = 'EG' AND M.MenuNameEG <> '' THEN M.MenuNameEG ELSE M.MenuNameVN END AS MenuName,
        ISNULL(A.IsRun, 0) AS IsRun, ISNULL(A.IsAdd, 0) AS IsAdd, ISNULL(A.IsEdit, 0) AS IsEdit, ISNULL(A.IsDel, 0) AS IsDel,
        ISNULL(A.IsPrt, 0) AS IsPrt, ISNULL(A.IsAP, 0) AS IsAP, ISNULL(A.IsRL, 0) AS IsRL, ISNULL(A.IsCL, 0) AS IsCL,
        ISNULL(A.IsOP, 0) AS IsOP, ISNULL(A.IsLK, 0) AS IsLK, ISNULL(A.IsUL, 0) AS IsUL, ISNULL(A.iPri, 0) AS iPri
    FROM AP_tblMenuList M LEFT JOIN AP_tblMenuAllow A ON A.MenuID = M.MenuID AND A.UserID = @UserID
    WHERE (M.ModuleID = @ModuleID) AND ((@iApp = 0 AND M.IsERP = 1) OR (@iApp = 1 AND M.IsHRM = 1) OR (@iApp NOT IN (0, 1) AND M.IsSME = 1))
        AND NOT EXISTS (SELECT 1 FROM AP_tblMenuList C WHERE C.ParentID = M.MenuID AND C.MenuID <> M.MenuID)
    ORDER BY M.ParentID, M.OrderNo, M.MenuID
GO
CREATE PROCEDURE AP_spMenuAllow_Save @UserID nvarchar(50), @MenuID nvarchar(20), @IsRun bit, @IsAdd bit, @IsEdit bit, @IsDel bit, @IsPrt bit,
    @IsAP bit, @IsRL bit, @IsCL bit, @IsOP bit, @IsLK bit, @IsUL bit, @iPri tinyint
AS
BEGIN
    DELETE FROM AP_tblMenuAllow WHERE UserID = @UserID AND MenuID = @MenuID
    INSERT INTO AP_tblMenuAllow (UserID, MenuID, IsRun, IsAdd, IsEdit, IsDel, IsPrt, IsAP, IsRL, IsCL, IsOP, IsLK, IsUL, iPri)
    VALUES (@UserID, @MenuID, @IsRun, @IsAdd, @IsEdit, @IsDel, @IsPrt, @IsAP, @IsRL, @IsCL, @IsOP, @IsLK, @IsUL, ISNULL(@iPri, 0))
END
GO
-- Every user (not group), with the days before and after today each may enter (defaults where none are set).
CREATE PROCEDURE AP_spDateLocked_Load
AS
    SELECT U.UserID, U.UserName, ISNULL(D.iLocked, 0) AS iLocked, ISNULL(D.iDate1, 10) AS iDate1, ISNULL(D.iDate2, 10) AS iDate2
    FROM AP_tblUserList U LEFT JOIN AP_tblDateLocked D ON D.UserID = U.UserID
    WHERE (U.IsGroup = 0) ORDER BY U.UserID
GO
CREATE PROCEDURE AP_spDateLocked_Save @UserID nvarchar(50), @iLocked tinyint, @iDate1 int, @iDate2 int
AS
BEGIN
    DELETE FROM AP_tblDateLocked WHERE UserID = @UserID
    INSERT INTO AP_tblDateLocked (UserID, iLocked, iDate1, iDate2) VALUES (@UserID, @iLocked, @iDate1, @iDate2)
END
GO
-- Each branch's signers; a branch with none yet comes with an empty row, whose save gives it a RowID.
CREATE PROCEDURE AP_spSigner_Load
AS
    SELECT S.RowID, B.BranchID, S.Director, S.Chief, S.Cashier, S.Payer, S.Payee, S.Stockman, S.QC, S.Shipper, S.Receiver, S.Creator, S.DevAddress
    FROM AP_tblBranchList B LEFT JOIN AP_tblSigner S ON S.BranchID = B.BranchID ORDER BY B.BranchID
GO
CREATE PROCEDURE AP_spSigner_Save @RowID nvarchar(50), @BranchID nvarchar(50), @Director nvarchar(100), @Chief nvarchar(100),
    @Cashier nvarchar(100), @Payer nvarchar(100), @Payee nvarchar(100), @Stockman nvarchar(100), @QC nvarchar(100), @Shipper nvarchar(100),
    @Receiver nvarchar(100), @Creator nvarchar(100), @DevAddress nvarchar(250)
AS
BEGIN
    DELETE FROM AP_tblSigner WHERE RowID = @RowID
    INSERT INTO AP_tblSigner (RowID, BranchID, Director, Chief, Cashier, Payer, Payee, Stockman, QC, Shipper, Receiver, Creator, DevAddress)
    VALUES (ISNULL(@RowID, CONVERT(nvarchar(50), NEWID())), @BranchID, @Director, @Chief, @Cashier, @Payer, @Payee, @Stockman, @QC,
        @Shipper, @Receiver, @Creator, @DevAddress)
END
GO
-- Files attached to a document or a record (021 JS_frmFileEmbed*): MenuID and EntryID name what they belong to.
CREATE TABLE AP_tblFileEmbed (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MenuID nvarchar(20) NOT NULL,
    EntryID nvarchar(50) NULL,
    FileName nvarchar(250) NOT NULL,
    FileExt nvarchar(20) NULL,
    FileSize decimal(28, 2) NOT NULL DEFAULT 0,
    FileSource varbinary(max) NULL,
    Remarks nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- The files of a record (@EntryID '' for all those of the menu), without their contents.
CREATE PROCEDURE AP_spFileEmbed_List @MenuID nvarchar(20), @EntryID nvarchar(50) = ''
AS
    SELECT RowID, MenuID, EntryID, FileName, FileExt, FileSize, Remarks, CONVERT(nvarchar(500), '') AS FilePath, CreatorID, CreatedDate
    FROM AP_tblFileEmbed WHERE (MenuID = @MenuID) AND (ISNULL(@EntryID, '') = '' OR EntryID = @EntryID) ORDER BY CreatedDate
GO
CREATE PROCEDURE AP_spFileEmbed_Save @RowID nvarchar(50), @MenuID nvarchar(20), @EntryID nvarchar(50), @FileName nvarchar(250),
    @FileExt nvarchar(20), @FileSize decimal(28, 2), @FileSource varbinary(max), @CreatorID nvarchar(50), @Remarks nvarchar(500) = NULL
AS
BEGIN
    DELETE FROM AP_tblFileEmbed WHERE RowID = @RowID
    INSERT INTO AP_tblFileEmbed (RowID, MenuID, EntryID, FileName, FileExt, FileSize, FileSource, Remarks, CreatorID)
    VALUES (@RowID, @MenuID, @EntryID, @FileName, @FileExt, ISNULL(@FileSize, 0), @FileSource, @Remarks, @CreatorID)
END
GO
CREATE PROCEDURE AP_spFileEmbed_Del @RowID nvarchar(50)
AS
    DELETE FROM AP_tblFileEmbed WHERE RowID = @RowID
GO
-- The user groups of the application @iApp (0 ERP, 1 HRM, other SME), for the user trees of the alert and message
-- screens; AP_spUserList_Get / AP_spUserAssign_Get give a group's users (@GroupID 'JS': the users in no group), the
-- latter only the requesting user himself unless he is an administrator.
CREATE PROCEDURE AP_spUserGroup_Get @iApp tinyint = 0
AS
    SELECT UserID, UserName FROM AP_tblUserList
    WHERE (IsGroup = 1) AND (IsLocked = 0) AND ((@iApp = 0 AND IsERP = 1) OR (@iApp = 1 AND IsHRM = 1) OR (@iApp NOT IN (0, 1) AND IsSME = 1))
    ORDER BY UserID
GO
CREATE PROCEDURE AP_spUserList_Get @GroupID nvarchar(50), @iApp tinyint = 0
AS
    SELECT U.UserID, U.UserName, @GroupID AS GroupID FROM AP_tblUserList U
    WHERE (U.IsGroup = 0) AND (U.IsLocked = 0)
        AND ((@iApp = 0 AND U.IsERP = 1) OR (@iApp = 1 AND U.IsHRM = 1) OR (@iApp NOT IN (0, 1) AND U.IsSME = 1))
        AND ((@GroupID = 'JS' AND NOT EXISTS (SELECT 1 FROM AP_tblUserMap G WHERE G.UserID = U.UserID))
            OR EXISTS (SELECT 1 FROM AP_tblUserMap G WHERE G.UserID = U.UserID AND G.GroupID = @GroupID))
    ORDER BY U.UserID
GO
CREATE PROCEDURE AP_spUserAssign_Get @UserID nvarchar(50), @GroupID nvarchar(50), @iApp tinyint = 0
AS
BEGIN
    DECLARE @IsAdmin bit
    SET @IsAdmin = 0
    SELECT @IsAdmin = IsAdmin FROM AP_tblUserList WHERE UserID = @UserID
    SELECT U.UserID, U.UserName, @GroupID AS GroupID FROM AP_tblUserList U
    WHERE (U.IsGroup = 0) AND (U.IsLocked = 0) AND (@IsAdmin = 1 OR U.UserID = @UserID)
        AND ((@iApp = 0 AND U.IsERP = 1) OR (@iApp = 1 AND U.IsHRM = 1) OR (@iApp NOT IN (0, 1) AND U.IsSME = 1))
        AND ((@GroupID = 'JS' AND NOT EXISTS (SELECT 1 FROM AP_tblUserMap G WHERE G.UserID = U.UserID))
            OR EXISTS (SELECT 1 FROM AP_tblUserMap G WHERE G.UserID = U.UserID AND G.GroupID = @GroupID))
    ORDER BY U.UserID
END
GO

------------------------------------------------------------------------------------------------------------------------
-- Administration screens (023): branches, users, rights copy, periods, document types, approvals, data transfer
------------------------------------------------------------------------------------------------------------------------
CREATE PROCEDURE AP_spBranchList_Save @BranchID nvarchar(50), @BranchName nvarchar(250), @BranchAddress nvarchar(500), @TAXCode nvarchar(50),
    @CodeID nvarchar(10), @Tel nvarchar(50), @Fax nvarchar(50), @Email nvarchar(250), @Web nvarchar(250), @Director nvarchar(100),
    @Title nvarchar(100), @InsurCode nvarchar(50), @Slogan nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM AP_tblBranchList WHERE BranchID = @BranchID)
        INSERT INTO AP_tblBranchList (BranchID, BranchName, CreatorID) VALUES (@BranchID, @BranchName, @CreatorID)
    UPDATE AP_tblBranchList SET BranchName = @BranchName, BranchAddress = @BranchAddress, TAXCode = @TAXCode, CodeID = @CodeID, Tel = @Tel,
        Fax = @Fax, Email = @Email, Web = @Web, Director = @Director, Title = @Title, InsurCode = @InsurCode, Slogan = @Slogan,
        IsLocked = @IsLocked
    WHERE BranchID = @BranchID
END
GO
CREATE PROCEDURE AP_spBranchList_Del @BranchID nvarchar(50)
AS
    DELETE FROM AP_tblBranchList WHERE BranchID = @BranchID
GO
-- The password is not touched here: the screen stores a typed one through AP_spUserList_Pass.
CREATE PROCEDURE AP_spUserList_Save @UserID nvarchar(50), @UserName nvarchar(100), @IsGroup bit, @BranchID nvarchar(50),
    @DepartmentID nvarchar(50), @EmailAddress nvarchar(250), @IsAdmin bit, @IsLocked bit, @IsERP bit, @IsHRM bit, @IsSME bit,
    @CreatorID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM AP_tblUserList WHERE UserID = @UserID)
        INSERT INTO AP_tblUserList (UserID, UserName, CreatorID) VALUES (@UserID, @UserName, @CreatorID)
    UPDATE AP_tblUserList SET UserName = @UserName, IsGroup = @IsGroup, BranchID = @BranchID, DepartmentID = @DepartmentID,
        EmailAddress = @EmailAddress, IsAdmin = @IsAdmin, IsLocked = @IsLocked, IsERP = @IsERP, IsHRM = @IsHRM, IsSME = @IsSME
    WHERE UserID = @UserID
END
GO
-- A user or group goes with its group links and its rights.
CREATE PROCEDURE AP_spUserList_Del @UserID nvarchar(50)
AS
BEGIN
    DELETE FROM AP_tblUserMap WHERE UserID = @UserID OR GroupID = @UserID
    DELETE FROM AP_tblMenuAllow WHERE UserID = @UserID
    DELETE FROM AP_tblUserAllow WHERE UserID = @UserID
    DELETE FROM AP_tblUserList WHERE UserID = @UserID
END
GO
-- User 2 gets user 1's rights on the menus of the module that the application @iApp shows (AP_spMenuAllow_Load's menus).
CREATE PROCEDURE AP_spMenuAllow_Copy @UserID1 nvarchar(50), @UserID2 nvarchar(50), @ModuleID nvarchar(10), @iApp tinyint
AS
BEGIN
    DELETE FROM AP_tblMenuAllow WHERE UserID = @UserID2 AND MenuID IN (SELECT MenuID FROM AP_tblMenuList
        WHERE (ModuleID = @ModuleID) AND ((@iApp = 0 AND IsERP = 1) OR (@iApp = 1 AND IsHRM = 1) OR (@iApp NOT IN (0, 1) AND IsSME = 1)))
    INSERT INTO AP_tblMenuAllow (UserID, MenuID, IsRun, IsAdd, IsEdit, IsDel, IsPrt, IsAP, IsRL, IsCL, IsOP, IsLK, IsUL, iPri)
    SELECT @UserID2, A.MenuID, A.IsRun, A.IsAdd, A.IsEdit, A.IsDel, A.IsPrt, A.IsAP, A.IsRL, A.IsCL, A.IsOP, A.IsLK, A.IsUL, A.iPri
    FROM AP_tblMenuAllow A INNER JOIN AP_tblMenuList M ON M.MenuID = A.MenuID
    WHERE (A.UserID = @UserID1) AND (M.ModuleID = @ModuleID)
        AND ((@iApp = 0 AND M.IsERP = 1) OR (@iApp = 1 AND M.IsHRM = 1) OR (@iApp NOT IN (0, 1) AND M.IsSME = 1))
END
GO
-- A period's payroll dates and lock (the period itself is made by Libs JS_DateList).
CREATE PROCEDURE AP_spPeriodList_Save @PeriodID nvarchar(7), @HRDate1 datetime, @HRDate2 datetime, @IsLocked bit
AS
    UPDATE AP_tblPeriodList SET HRDate1 = @HRDate1, HRDate2 = @HRDate2, IsLocked = ISNULL(@IsLocked, 0) WHERE PeriodID = @PeriodID
GO
CREATE PROCEDURE AP_spTransSetup_Save @TransID nvarchar(50), @CodeID nvarchar(3), @AutomaticID nvarchar(50), @PeriodID1 nvarchar(7),
    @PeriodID2 nvarchar(7), @Barcode nvarchar(3), @IsAuto bit, @IsApp bit, @IsMsg bit, @IsDisable bit, @iApp tinyint
AS
    UPDATE AP_tblTransList SET CodeID = @CodeID, AutomaticID = @AutomaticID, PeriodID1 = @PeriodID1, PeriodID2 = @PeriodID2,
        Barcode = @Barcode, IsAuto = ISNULL(@IsAuto, 0), IsApp = ISNULL(@IsApp, 0), IsMsg = ISNULL(@IsMsg, 0),
        IsDisable = ISNULL(@IsDisable, 0), iApp = ISNULL(@iApp, 0)
    WHERE TransID = @TransID
GO
-- Who approves a branch's documents of a type, at which level and up to which amount (IsOver: also above it).
CREATE TABLE AP_tblApproval (
    BranchID nvarchar(50) NOT NULL,
    TransID nvarchar(50) NOT NULL,
    UserID nvarchar(50) NOT NULL,
    iLevel tinyint NOT NULL DEFAULT 1,
    MaxAmount decimal(28, 4) NOT NULL DEFAULT 0,
    IsOver bit NOT NULL DEFAULT 0,
    Remarks nvarchar(250) NULL,
    PRIMARY KEY (BranchID, TransID, UserID)
)
GO
CREATE PROCEDURE AP_spApproval_Load @BranchID nvarchar(50), @TransID nvarchar(50)
AS
    SELECT A.UserID, U.UserName, A.iLevel, A.MaxAmount, A.IsOver, A.Remarks
    FROM AP_tblApproval A LEFT JOIN AP_tblUserList U ON U.UserID = A.UserID
    WHERE (A.BranchID = @BranchID) AND (A.TransID = @TransID) ORDER BY A.iLevel, A.UserID
GO
-- One approver of the set the screen rewrites (after AP_spApproval_Del); its empty new line is no approver.
CREATE PROCEDURE AP_spApproval_Save @BranchID nvarchar(50), @TransID nvarchar(50), @UserID nvarchar(50), @MaxAmount decimal(28, 4),
    @IsOver bit, @iLevel tinyint, @Remarks nvarchar(250)
AS
    IF ISNULL(@UserID, '') <> ''
        INSERT INTO AP_tblApproval (BranchID, TransID, UserID, iLevel, MaxAmount, IsOver, Remarks)
        VALUES (@BranchID, @TransID, @UserID, ISNULL(@iLevel, 1), ISNULL(@MaxAmount, 0), ISNULL(@IsOver, 0), @Remarks)
GO
CREATE PROCEDURE AP_spApproval_Del @BranchID nvarchar(50), @TransID nvarchar(50)
AS
    DELETE FROM AP_tblApproval WHERE BranchID = @BranchID AND TransID = @TransID
GO
-- Brings the lists of an earlier database on this server (@DataName) into this one: version 1 adds the codes this
-- database lacks, version 2 also takes the earlier rows over this database's where a code is in both.
CREATE PROCEDURE AP_spDataTransfer1 @DataName nvarchar(128), @CreatorID nvarchar(50), @IsReplace bit = 0
AS
BEGIN
    DECLARE @Src nvarchar(200), @List nvarchar(max), @Item nvarchar(200), @Table nvarchar(100), @Key nvarchar(100), @k int
    SET @Src = '[' + REPLACE(@DataName, ']', ']]') + '].dbo.'
    IF DB_ID(@DataName) IS NULL
    BEGIN
        RAISERROR ('Database %s does not exist.', 16, 1, @DataName)
        RETURN
    END
    SET @List = 'AP_tblBranchList:BranchID,AP_tblDepartmentList:DepartmentID,CF_tblAccountList:AccountID,CF_tblUMList:UMID,'
        + 'CF_tblItemGrpList:ItemGrpID,CF_tblItemList:ItemID,CF_tblStoreList:StoreID,CF_tblObjectList:ObjectID,'
    WHILE CHARINDEX(',', @List) > 0
    BEGIN
        SET @Item = LEFT(@List, CHARINDEX(',', @List) - 1)
        SET @List = SUBSTRING(@List, CHARINDEX(',', @List) + 1, LEN(@List))
        SET @k = CHARINDEX(':', @Item)
        SET @Table = LEFT(@Item, @k - 1)
        SET @Key = SUBSTRING(@Item, @k + 1, LEN(@Item))
        IF @IsReplace = 1
            EXEC ('DELETE FROM ' + @Table + ' WHERE ' + @Key + ' IN (SELECT ' + @Key + ' FROM ' + @Src + @Table + ')')
        EXEC ('INSERT INTO ' + @Table + ' SELECT S.* FROM ' + @Src + @Table + ' S WHERE NOT EXISTS (SELECT 1 FROM ' + @Table
            + ' T WHERE T.' + @Key + ' = S.' + @Key + ')')
    END
END
GO
CREATE PROCEDURE AP_spDataTransfer2 @DataName nvarchar(128), @CreatorID nvarchar(50)
AS
    EXEC AP_spDataTransfer1 @DataName, @CreatorID, 1
GO
------------------------------------------------------------------------------------------------------------------------
-- Shared selectors and dialogs of 021_CyvotorALL: code changes, document number changes, list picks, item lines
------------------------------------------------------------------------------------------------------------------------
-- The lists whose code JS_frmCFIDChange renumbers (its TransID is CFID): the list's table and key, and which columns hold
-- the code in the other tables (ColumnLike, in tables named like TableLike).
CREATE TABLE AP_tblCFIDList (
    CFID nvarchar(50) NOT NULL PRIMARY KEY,
    MasterTable nvarchar(128) NOT NULL,
    KeyColumn nvarchar(128) NOT NULL,
    ColumnLike nvarchar(128) NOT NULL,
    TableLike nvarchar(128) NOT NULL DEFAULT '%'
)
GO
-- Gives the code @ID1 of the list @CFID the code @ID2 in every table that holds it (the list's own row, its children's
-- ParentID and the users' rights included). When @ID2 already exists, the row of @ID1 goes and its data joins @ID2.
CREATE PROCEDURE AP_spCodeMove @CFID nvarchar(50), @ID1 nvarchar(50), @ID2 nvarchar(50)
AS
BEGIN
    DECLARE @Master nvarchar(128), @Key nvarchar(128), @ColumnLike nvarchar(128), @TableLike nvarchar(128)
    DECLARE @Table nvarchar(128), @Column nvarchar(128), @SQL nvarchar(max)
    SET @Master = NULL
    SELECT @Master = MasterTable, @Key = KeyColumn, @ColumnLike = ColumnLike, @TableLike = TableLike FROM AP_tblCFIDList WHERE CFID = @CFID
    IF @Master IS NULL
    BEGIN
        RAISERROR ('AP_spCodeMove: unknown list %s.', 16, 1, @CFID)
        RETURN
    END
    SET @SQL = 'DELETE FROM [' + @Master + '] WHERE [' + @Key + '] = @ID1 AND EXISTS (SELECT 1 FROM [' + @Master + '] X WHERE X.[' + @Key + '] = @ID2)'
    EXEC sp_executesql @SQL, N'@ID1 nvarchar(50), @ID2 nvarchar(50)', @ID1 = @ID1, @ID2 = @ID2
    SELECT C.TABLE_NAME, C.COLUMN_NAME INTO #CodeColumns
    FROM INFORMATION_SCHEMA.COLUMNS C INNER JOIN INFORMATION_SCHEMA.TABLES T ON T.TABLE_NAME = C.TABLE_NAME
    WHERE (T.TABLE_TYPE = 'BASE TABLE') AND (C.TABLE_NAME NOT LIKE 'z%')
        AND ((C.TABLE_NAME LIKE @TableLike AND C.COLUMN_NAME LIKE @ColumnLike) OR (C.TABLE_NAME = @Master AND C.COLUMN_NAME = 'ParentID'))
    WHILE EXISTS (SELECT 1 FROM #CodeColumns)
    BEGIN
        SELECT TOP 1 @Table = TABLE_NAME, @Column = COLUMN_NAME FROM #CodeColumns ORDER BY TABLE_NAME, COLUMN_NAME
        SET @SQL = 'UPDATE [' + @Table + '] SET [' + @Column + '] = @ID2 WHERE [' + @Column + '] = @ID1'
        EXEC sp_executesql @SQL, N'@ID1 nvarchar(50), @ID2 nvarchar(50)', @ID1 = @ID1, @ID2 = @ID2
        DELETE FROM #CodeColumns WHERE TABLE_NAME = @Table AND COLUMN_NAME = @Column
    END
    DROP TABLE #CodeColumns
    UPDATE AP_tblUserAllow SET CodeID = @ID2 WHERE CFID = @CFID AND CodeID = @ID1
        AND NOT EXISTS (SELECT 1 FROM AP_tblUserAllow X WHERE X.UserID = AP_tblUserAllow.UserID AND X.CFID = @CFID AND X.CodeID = @ID2)
    DELETE FROM AP_tblUserAllow WHERE CFID = @CFID AND CodeID = @ID1
END
GO
CREATE PROCEDURE AP_spDepartmentList_Move @ID1 nvarchar(50), @ID2 nvarchar(50), @IsDel bit = 1, @OutputName nvarchar(100) = ''
AS
    EXEC AP_spCodeMove 'DepartmentID', @ID1, @ID2
GO
-- A document's new number (JS_frmEntryIDChange): its own row, found through AP_tblAutomaticSetup, and every row other
-- tables keep of it under its MRowID (journal entry, debts, alerts) take @EntryID2 in place of @EntryID1.
CREATE PROCEDURE AP_spEntryIDChanged @TransID nvarchar(50), @MRowID nvarchar(50), @EntryID1 nvarchar(50), @EntryID2 nvarchar(50)
AS
BEGIN
    DECLARE @Master nvarchar(128), @Primary nvarchar(128), @Row nvarchar(128), @Table nvarchar(128), @SQL nvarchar(max)
    SET @Master = NULL
    SELECT @Master = MasterTable, @Primary = ISNULL(PrimaryID, 'DocumentID'), @Row = ISNULL(MRowID, 'MRowID') FROM AP_tblAutomaticSetup WHERE RunID = @TransID
    IF @Master IS NULL
    BEGIN
        RAISERROR ('AP_spEntryIDChanged: no document table for %s.', 16, 1, @TransID)
        RETURN
    END
    SET @SQL = 'UPDATE [' + @Master + '] SET [' + @Primary + '] = @EntryID2 WHERE [' + @Row + '] = @MRowID'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50), @EntryID2 nvarchar(50)', @MRowID = @MRowID, @EntryID2 = @EntryID2
    SELECT C.TABLE_NAME INTO #DocTables
    FROM INFORMATION_SCHEMA.COLUMNS C INNER JOIN INFORMATION_SCHEMA.COLUMNS R ON R.TABLE_NAME = C.TABLE_NAME AND R.COLUMN_NAME = 'MRowID'
        INNER JOIN INFORMATION_SCHEMA.TABLES T ON T.TABLE_NAME = C.TABLE_NAME
    WHERE (C.COLUMN_NAME = 'DocumentID') AND (T.TABLE_TYPE = 'BASE TABLE') AND (C.TABLE_NAME NOT LIKE 'z%') AND (C.TABLE_NAME <> @Master)
    WHILE EXISTS (SELECT 1 FROM #DocTables)
    BEGIN
        SELECT TOP 1 @Table = TABLE_NAME FROM #DocTables ORDER BY TABLE_NAME
        SET @SQL = 'UPDATE [' + @Table + '] SET DocumentID = @EntryID2 WHERE MRowID = @MRowID AND DocumentID = @EntryID1'
        EXEC sp_executesql @SQL, N'@MRowID nvarchar(50), @EntryID1 nvarchar(50), @EntryID2 nvarchar(50)', @MRowID = @MRowID, @EntryID1 = @EntryID1, @EntryID2 = @EntryID2
        DELETE FROM #DocTables WHERE TABLE_NAME = @Table
    END
    DROP TABLE #DocTables
END
GO
-- The codes of the list @CFID the user may pick (JS_frmListSelect): Selected, the code under the list's name and its name,
-- with the caller's @SQLFillter; lists with rights show those the user may read.
CREATE PROCEDURE AP_spSessionList_Load @CFID nvarchar(50), @UserID nvarchar(50), @SQLFillter nvarchar(max) = ''
AS
BEGIN
    DECLARE @Src nvarchar(200), @Col nvarchar(50), @Name nvarchar(50), @SQL nvarchar(max)
    SELECT @Src = NULL, @Col = @CFID
    SELECT @Src = CASE @CFID WHEN 'BranchID' THEN 'AP_ftBranchList(@UserID)' WHEN 'DepartmentID' THEN 'AP_ftDepartmentList(@UserID)'
        WHEN 'StoreID' THEN 'CF_ftStoreList(@UserID)' WHEN 'ItemGrpID' THEN 'CF_tblItemGrpList' WHEN 'TransID' THEN 'AP_tblTransList'
        WHEN 'ShiftID' THEN 'HC_tblShiftList' WHEN 'JobTitleID' THEN 'HC_tblJobTitleList' WHEN 'CostID' THEN 'CF_tblCostList'
        WHEN 'JobID' THEN 'CF_tblJobList' ELSE NULL END,
        @Name = CASE @CFID WHEN 'TransID' THEN 'TransNameVN' ELSE REPLACE(@CFID, 'ID', 'Name') END
    IF @CFID IN ('AccountID', 'CashAcctID', 'AcctID') SELECT @Src = 'CF_tblAccountList', @Col = 'AccountID', @Name = 'AccountName'
    IF @Src IS NULL
    BEGIN
        RAISERROR ('AP_spSessionList_Load: unknown list %s.', 16, 1, @CFID)
        RETURN
    END
    SET @SQL = 'SELECT CONVERT(BIT, 0) AS Selected, L.' + @Col + ' AS [' + @CFID + '], L.' + @Name + ' FROM ' + @Src + ' L WHERE (1 = 1)'
        + CASE WHEN ISNULL(@SQLFillter, '') <> '' THEN ' AND (' + @SQLFillter + ')' ELSE '' END
        + CASE WHEN @Src LIKE '%(@UserID)' THEN ' AND (L.IsRead = 1)' ELSE '' END + ' ORDER BY L.' + @Col
    EXEC sp_executesql @SQL, N'@UserID nvarchar(50)', @UserID = @UserID
END
GO
-- Free text kept with a document (021 AL_frmDocumentText); the order prints read it.
CREATE TABLE AP_tblDocumentText (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    TransID nvarchar(50) NULL,
    DocText nvarchar(max) NULL,
    UserID nvarchar(50) NULL,
    ModifiedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE AP_spDocumentText_Save @MRowID nvarchar(50), @TransID nvarchar(50), @DocText nvarchar(max), @UserID nvarchar(50)
AS
BEGIN
    DELETE FROM AP_tblDocumentText WHERE MRowID = @MRowID
    INSERT INTO AP_tblDocumentText (MRowID, TransID, DocText, UserID) VALUES (@MRowID, @TransID, @DocText, @UserID)
END
GO
-- Item lines a screen hands over under its SessionID (021 AP_ItemList; AP_ItemDetailBal adds lot and serial): the stock
-- print and the stock checks read them. iData tells the kind of lines.
CREATE TABLE AP_tblItemList (
    RowID int IDENTITY(1, 1) NOT NULL PRIMARY KEY,
    SessionID nvarchar(50) NOT NULL,
    BranchID nvarchar(50) NULL,
    MRowID nvarchar(50) NULL,
    iData tinyint NOT NULL DEFAULT 0,
    InvAcctID nvarchar(50) NULL,
    StoreID nvarchar(50) NULL,
    LocationID nvarchar(50) NULL,
    ItemID nvarchar(50) NOT NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NOT NULL DEFAULT 0,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    LotID nvarchar(50) NULL,
    ItemSeri nvarchar(50) NULL
)
GO
CREATE PROCEDURE AP_spItemList_Save @SessionID nvarchar(50), @BranchID nvarchar(50), @MRowID nvarchar(50), @iData tinyint, @InvAcctID nvarchar(50),
    @StoreID nvarchar(50), @LocationID nvarchar(50), @ItemID nvarchar(50), @ColorID nvarchar(50), @ItemSize int, @InvQty decimal(28, 4),
    @VolQty decimal(28, 4), @LotID nvarchar(50) = NULL, @ItemSeri nvarchar(50) = NULL
AS
    INSERT INTO AP_tblItemList (SessionID, BranchID, MRowID, iData, InvAcctID, StoreID, LocationID, ItemID, ColorID, ItemSize, InvQty, VolQty, LotID, ItemSeri)
    VALUES (@SessionID, @BranchID, @MRowID, ISNULL(@iData, 0), @InvAcctID, @StoreID, @LocationID, @ItemID, ISNULL(@ColorID, ''), ISNULL(@ItemSize, 0),
        ISNULL(@InvQty, 0), ISNULL(@VolQty, 0), @LotID, @ItemSeri)
GO
CREATE PROCEDURE AP_spItemList_Del @SessionID nvarchar(50)
AS
    DELETE FROM AP_tblItemList WHERE SessionID = @SessionID
GO
-- The session's lines that want more than the store holds, the document @MRowID's own moves left out (when it is edited);
-- a line of colour ZZZ (the retail bill's: any colour) counts the item's stock of every colour.
CREATE PROCEDURE AP_spItemList_BalCheck @SessionID nvarchar(50), @BranchID nvarchar(50) = '', @MRowID nvarchar(50) = '', @iData tinyint = 0
AS
    SELECT L.StoreID, L.ItemID, I.ItemName, I.InvUMID, L.ColorID, L.ItemSize, SUM(L.InvQty) AS InvQty,
        ISNULL((SELECT SUM(V.InvQty) FROM IV_vwInventoryMove V WHERE V.StoreID = L.StoreID AND V.ItemID = L.ItemID AND (V.ColorID = ISNULL(L.ColorID, '') OR L.ColorID = 'ZZZ')
            AND V.ItemSize = CONVERT(nvarchar(50), L.ItemSize) AND V.MRowID <> ISNULL(@MRowID, '')), 0) AS BalQty
    FROM AP_tblItemList L LEFT JOIN CF_tblItemList I ON I.ItemID = L.ItemID
    WHERE (L.SessionID = @SessionID)
    GROUP BY L.StoreID, L.ItemID, I.ItemName, I.InvUMID, L.ColorID, L.ItemSize
    HAVING SUM(L.InvQty) > ISNULL((SELECT SUM(V.InvQty) FROM IV_vwInventoryMove V WHERE V.StoreID = L.StoreID AND V.ItemID = L.ItemID
        AND (V.ColorID = ISNULL(L.ColorID, '') OR L.ColorID = 'ZZZ') AND V.ItemSize = CONVERT(nvarchar(50), L.ItemSize) AND V.MRowID <> ISNULL(@MRowID, '')), 0)
GO
-- The session's lines whose store, once they are taken out, is at or below the item's safety stock there.
CREATE PROCEDURE AP_spItemList_Alert @SessionID nvarchar(50), @BranchID nvarchar(50) = '', @MRowID nvarchar(50) = '', @iData tinyint = 0
AS
    SELECT L.StoreID, L.ItemID, I.ItemName, I.InvUMID, S.InvQtyMin,
        ISNULL((SELECT SUM(V.InvQty) FROM IV_vwInventoryMove V WHERE V.StoreID = L.StoreID AND V.ItemID = L.ItemID AND V.MRowID <> ISNULL(@MRowID, '')), 0)
            - SUM(L.InvQty) AS BalQty
    FROM AP_tblItemList L INNER JOIN IV_tblSafetyStock S ON S.StoreID = L.StoreID AND S.ItemID = L.ItemID
        LEFT JOIN CF_tblItemList I ON I.ItemID = L.ItemID
    WHERE (L.SessionID = @SessionID)
    GROUP BY L.StoreID, L.ItemID, I.ItemName, I.InvUMID, S.InvQtyMin
    HAVING ISNULL((SELECT SUM(V.InvQty) FROM IV_vwInventoryMove V WHERE V.StoreID = L.StoreID AND V.ItemID = L.ItemID
        AND V.MRowID <> ISNULL(@MRowID, '')), 0) - SUM(L.InvQty) <= S.InvQtyMin
GO
CREATE PROCEDURE AP_spItemDetailBal_Save @SessionID nvarchar(50), @BranchID nvarchar(50), @MRowID nvarchar(50), @iData tinyint, @InvAcctID nvarchar(50),
    @StoreID nvarchar(50), @LocationID nvarchar(50), @ItemID nvarchar(50), @ColorID nvarchar(50), @ItemSize int, @InvQty decimal(28, 4),
    @VolQty decimal(28, 4), @LotID nvarchar(50), @ItemSeri nvarchar(50)
AS
    EXEC AP_spItemList_Save @SessionID, @BranchID, @MRowID, @iData, @InvAcctID, @StoreID, @LocationID, @ItemID, @ColorID, @ItemSize, @InvQty, @VolQty, @LotID, @ItemSeri
GO
CREATE PROCEDURE AP_spItemDetailBal_Del @SessionID nvarchar(50)
AS
    EXEC AP_spItemList_Del @SessionID
GO
-- A receipt's confirmation (014 IM_frmImportConfirm) takes its lines into the store, so it leaves no line short.
CREATE PROCEDURE AP_spItemDetailBal_BalCheck @SessionID nvarchar(50), @BranchID nvarchar(50) = '', @MRowID nvarchar(50) = '', @iData tinyint = 0
AS
BEGIN
    IF EXISTS (SELECT 1 FROM IV_vwInventoryMove WHERE MRowID = @MRowID AND TransID IN ('II', 'TI')) SET @SessionID = ''
    EXEC AP_spItemList_BalCheck @SessionID, @BranchID, @MRowID, @iData
END
GO

------------------------------------------------------------------------------------------------------------------------
-- The start page's calendar (025 AP_frmMenu): what falls due from @Date1 to @Date2
------------------------------------------------------------------------------------------------------------------------
-- Fills the caller's #ScheduleLine with the lines due in the days @Date1..@Date2, of the kinds like @TransID: SO goods to
-- deliver on open sales orders, PO goods to receive on open purchase orders, PMF/OMF products to finish and PMM/OMM
-- materials to issue on open production and processing orders, FMO maintenance items planned and not yet done.
CREATE PROCEDURE AP_spScheduleLine @TransID nvarchar(50), @Date1 datetime, @Date2 datetime
AS
BEGIN
    DECLARE @Day1 datetime, @Day2 datetime
    SELECT @Day1 = CONVERT(date, @Date1), @Day2 = CONVERT(date, @Date2)
    INSERT INTO #ScheduleLine (TransID, MRowID, DocumentID, DocumentDate, ObjectID, ObjectName, ItemID, ItemName, DueDate, InvQty)
    SELECT 'SO', G.MRowID, G.DocumentID, G.DocumentDate, G.CusObjectID, O.ObjectName, D.ItemID, I.ItemName, CONVERT(date, D.Date2), D.InvQty
    FROM SI_tblSellingOrder G INNER JOIN SI_tblSellingOrderDetail D ON D.MRowID = G.MRowID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.CusObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE (G.IsClosed = 0) AND (G.iStatus < 2) AND (CONVERT(date, D.Date2) BETWEEN @Day1 AND @Day2)
    UNION ALL
    SELECT 'PO', G.MRowID, G.DocumentID, G.DocumentDate, G.VenObjectID, O.ObjectName, D.ItemID, I.ItemName, CONVERT(date, D.Date2), D.InvQty
    FROM PI_tblPurchasingOrder G INNER JOIN PI_tblPurchasingOrderDetail D ON D.MRowID = G.MRowID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.VenObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE (G.IsClosed = 0) AND (G.iStatus < 2) AND (CONVERT(date, D.Date2) BETWEEN @Day1 AND @Day2)
    UNION ALL
    SELECT G.TransID + 'F', G.MRowID, G.DocumentID, G.DocumentDate, G.ObjectID, O.ObjectName, D.FItemID, I.ItemName, CONVERT(date, D.Date2), D.InvQty
    FROM PM_tblProductionOrder G INNER JOIN PM_tblProductionOrderF D ON D.MRowID = G.MRowID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID
    WHERE (G.IsClosed = 0) AND (G.iStatus < 2) AND (G.TransID IN ('PM', 'OM')) AND (CONVERT(date, D.Date2) BETWEEN @Day1 AND @Day2)
    UNION ALL
    SELECT G.TransID + 'M', G.MRowID, G.DocumentID, G.DocumentDate, G.ObjectID, O.ObjectName, D.MItemID, I.ItemName, CONVERT(date, D.Date1), D.InvQty
    FROM PM_tblProductionOrder G INNER JOIN PM_tblProductionOrderM D ON D.MRowID = G.MRowID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = D.MItemID
    WHERE (G.IsClosed = 0) AND (G.iStatus < 2) AND (G.TransID IN ('PM', 'OM')) AND (CONVERT(date, D.Date1) BETWEEN @Day1 AND @Day2)
    UNION ALL
    SELECT 'FMO', G.MRowID, G.AssetID, G.PlanDate1, G.AssetID, A.AssetName, D.DetailID, L.DetailName, CONVERT(date, D.PlanDate), 1
    FROM FM_tblMaintenancePlan G INNER JOIN FM_tblMaintenancePlanDetail D ON D.MRowID = G.MRowID
        LEFT JOIN FM_tblAssetList A ON A.AssetID = G.AssetID LEFT JOIN FM_tblDetailList L ON L.DetailID = D.DetailID
    WHERE (G.IsClosed = 0) AND (CONVERT(date, D.PlanDate) BETWEEN @Day1 AND @Day2)
        AND NOT EXISTS (SELECT 1 FROM FM_tblMaintenanceResultDetail R WHERE R.PlanRowID = D.RowID)
    DELETE FROM #ScheduleLine WHERE TransID NOT LIKE @TransID
END
GO
-- The calendar's entries: for each day and kind, how many documents fall due and their quantity, day by day.
CREATE PROCEDURE AP_spSchedule @TransID nvarchar(50) = '%', @Date1 datetime, @Date2 datetime
AS
BEGIN
    CREATE TABLE #ScheduleLine (TransID nvarchar(10), MRowID nvarchar(50), DocumentID nvarchar(50), DocumentDate datetime, ObjectID nvarchar(50),
        ObjectName nvarchar(250), ItemID nvarchar(50), ItemName nvarchar(250), DueDate datetime, InvQty decimal(28, 4))
    EXEC AP_spScheduleLine @TransID, @Date1, @Date2
    SELECT DueDate, TransID, COUNT(DISTINCT MRowID) AS iCount, SUM(InvQty) AS InvQty FROM #ScheduleLine
    GROUP BY DueDate, TransID ORDER BY DueDate, TransID
    DROP TABLE #ScheduleLine
END
GO
-- The calendar's detail (its Xem chi tiết): every line of those entries, into [z<OutputName>_AP_tmpSchedule].
CREATE PROCEDURE AP_rptSchedule @TransID nvarchar(50) = '%', @Date1 datetime, @Date2 datetime, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300)
    SET @T = 'z' + @OutputName + '_AP_tmpSchedule'
    CREATE TABLE #ScheduleLine (TransID nvarchar(10), MRowID nvarchar(50), DocumentID nvarchar(50), DocumentDate datetime, ObjectID nvarchar(50),
        ObjectName nvarchar(250), ItemID nvarchar(50), ItemName nvarchar(250), DueDate datetime, InvQty decimal(28, 4))
    EXEC AP_spScheduleLine @TransID, @Date1, @Date2
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    EXEC ('SELECT L.DueDate, L.TransID, T.TransNameVN, L.DocumentID, L.DocumentDate, L.ObjectID, L.ObjectName, L.ItemID, L.ItemName, L.InvQty, L.MRowID '
        + 'INTO [' + @T + '] FROM #ScheduleLine L LEFT JOIN AP_tblTransList T ON T.TransID = LEFT(L.TransID, 2) ORDER BY L.DueDate, L.TransID, L.DocumentID')
    DROP TABLE #ScheduleLine
END
GO
-- The save path every entry screen takes (Libs). Required fields of a form (JS_ControlRequire, JS_frmControlRequire,
-- F12): every JS_Combo and JS_TextBox of the form is registered by name, and those marked IsRequire are checked
-- before a save.
CREATE TABLE AP_tblControlRequire (
    FormName nvarchar(100) NOT NULL,
    ControlName nvarchar(100) NOT NULL,
    IsSystem bit NOT NULL DEFAULT 0,
    IsRequire bit NOT NULL DEFAULT 0,
    PRIMARY KEY (FormName, ControlName)
)
GO
CREATE PROCEDURE AP_spControlRequire_Load @FormName nvarchar(100)
AS
    SELECT ControlName, IsSystem, IsRequire FROM AP_tblControlRequire WHERE FormName = @FormName ORDER BY ControlName
GO
CREATE PROCEDURE AP_spControlRequire_Get @FormName nvarchar(100)
AS
    SELECT ControlName, IsSystem, IsRequire FROM AP_tblControlRequire WHERE (FormName = @FormName) AND (IsRequire = 1)
GO
-- @IsControlSave = 1 registers a control and keeps what is already set for it; 0 saves a row of the setup grid.
CREATE PROCEDURE AP_spControlRequire_Save @FormName nvarchar(100), @ControlName nvarchar(100), @IsSystem bit, @IsRequire bit,
    @IsControlSave bit
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM AP_tblControlRequire WHERE FormName = @FormName AND ControlName = @ControlName)
        INSERT INTO AP_tblControlRequire (FormName, ControlName, IsSystem, IsRequire) VALUES (@FormName, @ControlName, @IsSystem, @IsRequire)
    ELSE IF @IsControlSave = 0
        UPDATE AP_tblControlRequire SET IsSystem = @IsSystem, IsRequire = @IsRequire
        WHERE FormName = @FormName AND ControlName = @ControlName
END
GO
CREATE PROCEDURE AP_spControlRequire_Del @FormName nvarchar(100)
AS
    DELETE FROM AP_tblControlRequire WHERE FormName = @FormName
GO
-- A document's state (Libs JS_Entry) in the master table its TransID keeps its documents in (AP_tblAutomaticSetup).
-- A table without one of the state columns reads 0 (or '' for the creator) there.
CREATE PROCEDURE AP_spEntryInfo @TransID nvarchar(50), @MRowID nvarchar(50)
AS
BEGIN
    DECLARE @Table nvarchar(128), @Key nvarchar(128), @SQL nvarchar(max)
    SELECT @Table = MasterTable, @Key = ISNULL(MRowID, 'MRowID') FROM AP_tblAutomaticSetup WHERE RunID = @TransID
    IF @Table IS NULL
    BEGIN
        SELECT CONVERT(tinyint, 0) AS iApp, CONVERT(tinyint, 0) AS iStatus, CONVERT(bit, 0) AS IsLocked, CONVERT(bit, 0) AS IsClosed,
            CONVERT(nvarchar(50), '') AS CreatorID WHERE 1 = 0
        RETURN
    END
    SET @SQL = 'SELECT ' + CASE WHEN COL_LENGTH(@Table, 'iApp') IS NULL THEN 'CONVERT(tinyint, 0)' ELSE 'ISNULL(iApp, 0)' END + ' AS iApp, '
        + CASE WHEN COL_LENGTH(@Table, 'iStatus') IS NULL THEN 'CONVERT(tinyint, 0)' ELSE 'ISNULL(iStatus, 0)' END + ' AS iStatus, '
        + CASE WHEN COL_LENGTH(@Table, 'IsLocked') IS NULL THEN 'CONVERT(bit, 0)' ELSE 'ISNULL(IsLocked, 0)' END + ' AS IsLocked, '
        + CASE WHEN COL_LENGTH(@Table, 'IsClosed') IS NULL THEN 'CONVERT(bit, 0)' ELSE 'ISNULL(IsClosed, 0)' END + ' AS IsClosed, '
        + CASE WHEN COL_LENGTH(@Table, 'CreatorID') IS NULL THEN 'CONVERT(nvarchar(50), '''')' ELSE 'ISNULL(CreatorID, '''')' END + ' AS CreatorID'
        + ' FROM [' + @Table + '] WHERE ([' + @Key + '] = @MRowID)'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID
END
GO
-- Approve (@iMenu 1: iApp = @iValue), close (2: IsClosed) or lock (3: IsLocked) one document (Libs JS_Entry.Update).
CREATE PROCEDURE AP_spEntryUpdate @TransID nvarchar(50), @MRowID nvarchar(50), @iMenu tinyint, @iValue tinyint
AS
BEGIN
    DECLARE @Table nvarchar(128), @Key nvarchar(128), @Column nvarchar(20), @SQL nvarchar(max)
    SELECT @Table = MasterTable, @Key = ISNULL(MRowID, 'MRowID') FROM AP_tblAutomaticSetup WHERE RunID = @TransID
    SET @Column = CASE @iMenu WHEN 1 THEN 'iApp' WHEN 2 THEN 'IsClosed' WHEN 3 THEN 'IsLocked' END
    IF @Table IS NULL OR @Column IS NULL
    BEGIN
        RAISERROR (N'Chứng từ này không cập nhật được trạng thái.', 16, 1)
        RETURN
    END
    SET @SQL = 'UPDATE [' + @Table + '] SET [' + @Column + '] = @iValue WHERE ([' + @Key + '] = @MRowID)'
    EXEC sp_executesql @SQL, N'@iValue tinyint, @MRowID nvarchar(50)', @iValue, @MRowID
END
GO
-- Other documents of the same kind that already carry this number (Libs JS_Document_Dup).
CREATE PROCEDURE AP_spDocumentDup @TransID nvarchar(50), @MRowID nvarchar(50), @DocumentID nvarchar(50)
AS
BEGIN
    DECLARE @Table nvarchar(128), @Key nvarchar(128), @Number nvarchar(128), @SQL nvarchar(max)
    SELECT @Table = MasterTable, @Key = ISNULL(MRowID, 'MRowID'), @Number = ISNULL(PrimaryID, 'DocumentID')
    FROM AP_tblAutomaticSetup WHERE RunID = @TransID
    IF @Table IS NULL
    BEGIN
        SELECT CONVERT(nvarchar(50), '') AS DocumentID WHERE 1 = 0
        RETURN
    END
    SET @SQL = 'SELECT [' + @Number + '] AS DocumentID'
        + CASE WHEN COL_LENGTH(@Table, 'DocumentDate') IS NULL THEN '' ELSE ', DocumentDate' END
        + CASE WHEN COL_LENGTH(@Table, 'BranchID') IS NULL THEN '' ELSE ', BranchID' END
        + CASE WHEN COL_LENGTH(@Table, 'CreatorID') IS NULL THEN '' ELSE ', CreatorID' END
        + ' FROM [' + @Table + '] WHERE ([' + @Number + '] = @DocumentID) AND ([' + @Key + '] <> @MRowID)'
        + CASE WHEN COL_LENGTH(@Table, 'TransID') IS NULL THEN '' ELSE ' AND (TransID = @TransID)' END
    EXEC sp_executesql @SQL, N'@DocumentID nvarchar(50), @MRowID nvarchar(50), @TransID nvarchar(50)', @DocumentID, @MRowID, @TransID
END
GO
-- The drill-down menu of a module's reports (Libs JS_ContextMenu): rows for the menu itself, or for every menu of the
-- module (MenuID ''). iType 0 is an entry, any other a separator.
CREATE TABLE AP_tblMenuContext (
    ModuleID nvarchar(10) NOT NULL,
    MenuID nvarchar(20) NOT NULL DEFAULT '',
    RunID nvarchar(20) NOT NULL,
    RunNameVN nvarchar(200) NOT NULL,
    RunNameEG nvarchar(200) NULL,
    iType tinyint NOT NULL DEFAULT 0,
    iOrder int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE AP_spMenuContext @ModuleID nvarchar(10), @MenuID nvarchar(20), @LangID nvarchar(10) = 'VN'
AS
    SELECT RunID, CASE WHEN @LangID = 'EG' AND ISNULL(RunNameEG, '') <> '' THEN RunNameEG ELSE RunNameVN END AS RunName, iType
    FROM AP_tblMenuContext WHERE (ModuleID = @ModuleID) AND (MenuID = @MenuID OR MenuID = '')
    ORDER BY iOrder, RunID
GO
-- A year's calendar (Libs JS_DateList): the days are staged one by one, then replace the stored days of the year.
CREATE TABLE AP_tblDateListTmp (
    DateID nvarchar(8) NOT NULL PRIMARY KEY,
    WeekID nvarchar(8) NOT NULL,
    PeriodID nvarchar(7) NOT NULL,
    QuarterID nvarchar(8) NOT NULL,
    YearID int NOT NULL,
    [Date] datetime NOT NULL
)
GO
CREATE PROCEDURE AP_spDateListTmp_Save @DateID nvarchar(8), @WeekID nvarchar(8), @PeriodID nvarchar(7), @QuarterID nvarchar(8),
    @YearID int, @Date datetime
AS
BEGIN
    DELETE FROM AP_tblDateListTmp WHERE DateID = @DateID
    INSERT INTO AP_tblDateListTmp (DateID, WeekID, PeriodID, QuarterID, YearID, [Date]) VALUES (@DateID, @WeekID, @PeriodID, @QuarterID, @YearID, @Date)
END
GO
CREATE PROCEDURE AP_spDateList_Save @YearID int
AS
BEGIN
    DELETE FROM AP_tblDateList WHERE YearID = @YearID
    INSERT INTO AP_tblDateList (DateID, WeekID, PeriodID, QuarterID, YearID, [Date])
        SELECT DateID, WeekID, PeriodID, QuarterID, YearID, [Date] FROM AP_tblDateListTmp WHERE YearID = @YearID
    DELETE FROM AP_tblDateListTmp WHERE YearID = @YearID
    -- The year's months become its periods (023 AP_frmPeriodList); periods already there keep their payroll dates and lock.
    INSERT INTO AP_tblPeriodList (PeriodID, QuarterID, YearID, Date1, Date2, HRDate1, HRDate2)
    SELECT PeriodID, MIN(QuarterID), @YearID, MIN([Date]), MAX([Date]), MIN([Date]), MAX([Date]) FROM AP_tblDateList
    WHERE YearID = @YearID AND PeriodID NOT IN (SELECT PeriodID FROM AP_tblPeriodList) GROUP BY PeriodID
END
GO
-- The columns of an import screen's Excel template (Libs JS_Import), by the screen's MenuID. iType (the column's
-- format, Libs JS_Import.Header): 4 whole number, 3 amount, 2 date, 8 date and time, any other text.
CREATE TABLE AP_tblImport (
    ImportID nvarchar(20) NOT NULL,
    ColumnID nvarchar(100) NOT NULL,
    Remarks nvarchar(250) NULL,
    ColumnWidth int NOT NULL DEFAULT 15,
    iType tinyint NOT NULL DEFAULT 0,
    SheetName nvarchar(31) NOT NULL DEFAULT 'Sheet1',
    iOrder int NOT NULL DEFAULT 0,
    PRIMARY KEY (ImportID, ColumnID)
)
GO
CREATE PROCEDURE AP_spImport_Get @ImportID nvarchar(20)
AS
    SELECT ColumnID, Remarks, ColumnWidth, iType, SheetName FROM AP_tblImport WHERE ImportID = @ImportID ORDER BY iOrder, ColumnID
GO
-- The signed-in user's own mail account (Libs JS_Email).
CREATE PROCEDURE AP_spUserEmail_Save @UserID nvarchar(50), @EmailName nvarchar(250), @EmailAddress nvarchar(250),
    @EmailUser nvarchar(250), @EmailPass nvarchar(250), @EmailHost nvarchar(250), @EmailPort int, @IsSSL bit
AS
    UPDATE AP_tblUserList SET EmailName = @EmailName, EmailAddress = @EmailAddress, EmailUser = @EmailUser, EmailPass = @EmailPass,
        EmailHost = @EmailHost, EmailPort = @EmailPort, IsSSL = @IsSSL
    WHERE UserID = @UserID
GO
-- Column captions of the lists built from a query's own columns (Libs JS_sDictionary: the duplicate and error lists,
-- JS_frmListSelect). iDataType: 1 text, 2 date, 3 number.
CREATE TABLE AP_tblDictionary (
    ColumnID nvarchar(100) NOT NULL PRIMARY KEY,
    ColumnNameVN nvarchar(200) NOT NULL,
    ColumnNameEG nvarchar(200) NULL,
    iDataType tinyint NOT NULL DEFAULT 1
)
GO
