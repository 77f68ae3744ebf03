-- FM: equipment maintenance (027): asset groups, models, maintenance items, services, statuses, spots, the machines,
-- their maintenance plans and results, running hours; lists' Find take the caller's " WHERE ...".
CREATE TABLE FM_tblAssetGrpList (
    AssetGrpID nvarchar(50) NOT NULL PRIMARY KEY,
    AssetGrpName nvarchar(250) NOT NULL DEFAULT '',
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE FM_spAssetGrpList_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM FM_tblAssetGrpList' + ISNULL(@Where, '') + ' ORDER BY AssetGrpID')
GO
CREATE PROCEDURE FM_spAssetGrpList_Save @AssetGrpID nvarchar(50), @AssetGrpName nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM FM_tblAssetGrpList WHERE AssetGrpID = @AssetGrpID)
        UPDATE FM_tblAssetGrpList SET AssetGrpName = @AssetGrpName, IsLocked = @IsLocked WHERE AssetGrpID = @AssetGrpID
    ELSE
        INSERT INTO FM_tblAssetGrpList (AssetGrpID, AssetGrpName, IsLocked, CreatorID)
        VALUES (@AssetGrpID, @AssetGrpName, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE FM_spAssetGrpList_Del @AssetGrpID nvarchar(50)
AS
    DELETE FROM FM_tblAssetGrpList WHERE AssetGrpID = @AssetGrpID
GO
CREATE TABLE FM_tblModelList (
    ModelID nvarchar(50) NOT NULL PRIMARY KEY,
    ModelName nvarchar(250) NOT NULL DEFAULT '',
    AssetGrpID nvarchar(50) NULL,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE FM_spModelList_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM FM_tblModelList' + ISNULL(@Where, '') + ' ORDER BY ModelID')
GO
CREATE PROCEDURE FM_spModelList_Save @ModelID nvarchar(50), @ModelName nvarchar(250), @AssetGrpID nvarchar(50), @IsLocked bit,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM FM_tblModelList WHERE ModelID = @ModelID)
        UPDATE FM_tblModelList SET ModelName = @ModelName, AssetGrpID = @AssetGrpID, IsLocked = @IsLocked WHERE ModelID = @ModelID
    ELSE
        INSERT INTO FM_tblModelList (ModelID, ModelName, AssetGrpID, IsLocked, CreatorID)
        VALUES (@ModelID, @ModelName, @AssetGrpID, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE FM_spModelList_Del @ModelID nvarchar(50)
AS
    DELETE FROM FM_tblModelList WHERE ModelID = @ModelID
GO
-- Maintenance items of a model and their cycle (days, running hours) and alert.
CREATE TABLE FM_tblDetailList (
    DetailID nvarchar(50) NOT NULL PRIMARY KEY,
    DetailName nvarchar(250) NOT NULL DEFAULT '',
    ModelID nvarchar(50) NULL,
    CycleDay decimal(28, 4) NOT NULL DEFAULT 0,
    CycleHour decimal(28, 4) NOT NULL DEFAULT 0,
    AlertValue decimal(28, 4) NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE FM_spDetailList_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM FM_tblDetailList' + ISNULL(@Where, '') + ' ORDER BY DetailID')
GO
CREATE PROCEDURE FM_spDetailList_Save @DetailID nvarchar(50), @DetailName nvarchar(250), @ModelID nvarchar(50), @CycleDay decimal(28, 4),
    @CycleHour decimal(28, 4), @AlertValue decimal(28, 4), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM FM_tblDetailList WHERE DetailID = @DetailID)
        UPDATE FM_tblDetailList SET DetailName = @DetailName, ModelID = @ModelID, CycleDay = @CycleDay, CycleHour = @CycleHour,
            AlertValue = @AlertValue, IsLocked = @IsLocked WHERE DetailID = @DetailID
    ELSE
        INSERT INTO FM_tblDetailList (DetailID, DetailName, ModelID, CycleDay, CycleHour, AlertValue, IsLocked, CreatorID)
        VALUES (@DetailID, @DetailName, @ModelID, @CycleDay, @CycleHour, @AlertValue, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE FM_spDetailList_Del @DetailID nvarchar(50)
AS
    DELETE FROM FM_tblDetailList WHERE DetailID = @DetailID
GO
CREATE TABLE FM_tblServiceList (
    ServiceID nvarchar(50) NOT NULL PRIMARY KEY,
    ServiceName nvarchar(250) NOT NULL DEFAULT '',
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE FM_spServiceList_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM FM_tblServiceList' + ISNULL(@Where, '') + ' ORDER BY ServiceID')
GO
CREATE PROCEDURE FM_spServiceList_Save @ServiceID nvarchar(50), @ServiceName nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM FM_tblServiceList WHERE ServiceID = @ServiceID)
        UPDATE FM_tblServiceList SET ServiceName = @ServiceName, IsLocked = @IsLocked WHERE ServiceID = @ServiceID
    ELSE
        INSERT INTO FM_tblServiceList (ServiceID, ServiceName, IsLocked, CreatorID)
        VALUES (@ServiceID, @ServiceName, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE FM_spServiceList_Del @ServiceID nvarchar(50)
AS
    DELETE FROM FM_tblServiceList WHERE ServiceID = @ServiceID
GO
CREATE TABLE FM_tblStatusList (
    StatusID nvarchar(50) NOT NULL PRIMARY KEY,
    StatusName nvarchar(250) NOT NULL DEFAULT '',
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE FM_spStatusList_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM FM_tblStatusList' + ISNULL(@Where, '') + ' ORDER BY StatusID')
GO
CREATE PROCEDURE FM_spStatusList_Save @StatusID nvarchar(50), @StatusName nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM FM_tblStatusList WHERE StatusID = @StatusID)
        UPDATE FM_tblStatusList SET StatusName = @StatusName, IsLocked = @IsLocked WHERE StatusID = @StatusID
    ELSE
        INSERT INTO FM_tblStatusList (StatusID, StatusName, IsLocked, CreatorID)
        VALUES (@StatusID, @StatusName, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE FM_spStatusList_Del @StatusID nvarchar(50)
AS
    DELETE FROM FM_tblStatusList WHERE StatusID = @StatusID
GO
CREATE TABLE FM_tblSpotList (
    SpotID nvarchar(50) NOT NULL PRIMARY KEY,
    SpotName1 nvarchar(250) NOT NULL DEFAULT '',
    SpotName2 nvarchar(250) NULL,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE FM_spSpotList_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM FM_tblSpotList' + ISNULL(@Where, '') + ' ORDER BY SpotID')
GO
CREATE PROCEDURE FM_spSpotList_Save @SpotID nvarchar(50), @SpotName1 nvarchar(250), @SpotName2 nvarchar(250), @IsLocked bit,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM FM_tblSpotList WHERE SpotID = @SpotID)
        UPDATE FM_tblSpotList SET SpotName1 = @SpotName1, SpotName2 = @SpotName2, IsLocked = @IsLocked WHERE SpotID = @SpotID
    ELSE
        INSERT INTO FM_tblSpotList (SpotID, SpotName1, SpotName2, IsLocked, CreatorID)
        VALUES (@SpotID, @SpotName1, @SpotName2, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE FM_spSpotList_Del @SpotID nvarchar(50)
AS
    DELETE FROM FM_tblSpotList WHERE SpotID = @SpotID
GO
CREATE TABLE FM_tblAssetList (
    AssetID nvarchar(50) NOT NULL PRIMARY KEY,
    AssetName nvarchar(250) NOT NULL,
    Barcode nvarchar(50) NULL,
    UMID nvarchar(50) NULL,
    ModelID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    MadeInID nvarchar(50) NULL,
    BuyDate datetime NULL,
    ModelYear int NOT NULL DEFAULT 0,
    FMLife decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- @Where on alias F (the machine).
CREATE PROCEDURE FM_spAssetList_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT F.* FROM FM_tblAssetList F' + ISNULL(@Where, '') + ' ORDER BY F.AssetID')
GO
-- Where a machine was moved (FM_frmAssetList, tab FMLTranfer).
CREATE TABLE FM_tblAssetTranfer (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    AssetID nvarchar(50) NOT NULL,
    ManagerID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    StatusID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE FM_spAssetTranfer_Load @AssetID nvarchar(50), @Where nvarchar(max) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT * FROM FM_tblAssetTranfer' + dbo.AP_fWhere(@Where, '', 'AssetID = @AssetID') + ' ORDER BY DocumentDate'
    EXEC sp_executesql @SQL, N'@AssetID nvarchar(50)', @AssetID = @AssetID
END
GO
-- Maintenance plans (FMP) of a machine for a period, their items; results (FMR) and running hours (FMH).
CREATE TABLE FM_tblMaintenancePlan (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    AssetID nvarchar(50) NULL,
    PlanDate1 datetime NULL,
    PlanDate2 datetime NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    BranchID nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    IsException bit NOT NULL DEFAULT 0,
    iApp tinyint NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE FM_tblMaintenancePlanDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NOT NULL,
    DetailID nvarchar(50) NULL,
    ExecutorID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    PlanDate datetime NULL,
    PlanHour decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE TABLE FM_tblMaintenanceResult (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    AssetID nvarchar(50) NULL,
    InputDate datetime NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    BranchID nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    iApp tinyint NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE FM_tblMaintenanceResultDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NOT NULL,
    PlanRowID nvarchar(50) NULL,
    DetailID nvarchar(50) NULL,
    ExecutorID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    ResultDate datetime NULL,
    ResultHour decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE TABLE FM_tblRunningHour (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    RunDate datetime NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    BranchID nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE FM_tblRunningHourDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NOT NULL,
    AssetID nvarchar(50) NULL,
    RunHour decimal(28, 4) NOT NULL DEFAULT 0,
    Remark nvarchar(500) NULL
)
GO
-- The plans, results and running hours of the session's branches; @Where on alias P.
CREATE PROCEDURE FM_spMaintenancePlan_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM FM_tblMaintenancePlan P' + dbo.AP_fWhere(@Where, '',
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')') + ' ORDER BY P.PlanDate1'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE FM_spMaintenancePlanDetail_Load @MRowID nvarchar(50)
AS
    SELECT * FROM FM_tblMaintenancePlanDetail WHERE (MRowID = @MRowID) ORDER BY iRow
GO
CREATE PROCEDURE FM_spMaintenanceResult_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM FM_tblMaintenanceResult P' + dbo.AP_fWhere(@Where, '',
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')') + ' ORDER BY P.InputDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE FM_spMaintenanceResultDetail_Load @MRowID nvarchar(50)
AS
    SELECT R.*, D.DetailName FROM FM_tblMaintenanceResultDetail R LEFT JOIN FM_tblDetailList D ON D.DetailID = R.DetailID
    WHERE (R.MRowID = @MRowID) ORDER BY R.iRow
GO
CREATE PROCEDURE FM_spRunningHour_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM FM_tblRunningHour P' + dbo.AP_fWhere(@Where, '',
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')') + ' ORDER BY P.RunDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE FM_spRunningHourDetail_Load @MRowID nvarchar(50)
AS
    SELECT AssetID, RunHour, Remark FROM FM_tblRunningHourDetail WHERE (MRowID = @MRowID) ORDER BY AssetID
GO
-- The parts a result's items used (FM_frmMaintenanceResultJob).
CREATE TABLE FM_tblMaintenanceResultJob (
    RowID int IDENTITY(1, 1) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NOT NULL,
    PRowID nvarchar(50) NULL,
    DetailID nvarchar(50) NULL,
    JobName nvarchar(250) NULL,
    PartID nvarchar(50) NULL,
    PartName nvarchar(250) NULL,
    InvUMID nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    SpotID nvarchar(50) NULL,
    IsResulted bit NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL
)
GO
-- A machine's planned maintenance, the parts used on it and its model's maintenance items (FM_frmAssetList tabs).
CREATE PROCEDURE FM_spAssetPlan_Load @AssetID nvarchar(50)
AS
    SELECT P.PeriodID, D.DetailID, L.DetailName, D.PlanDate, D.PlanHour, D.ExecutorID, D.DepartmentID, D.Remarks
    FROM FM_tblMaintenancePlanDetail D INNER JOIN FM_tblMaintenancePlan P ON P.MRowID = D.MRowID LEFT JOIN FM_tblDetailList L ON L.DetailID = D.DetailID
    WHERE (P.AssetID = @AssetID) ORDER BY D.PlanDate
GO
CREATE PROCEDURE FM_spAssetPart_Load @AssetID nvarchar(50)
AS
    SELECT R.InputDate, J.DetailID, J.JobName, J.PartID, J.PartName, J.InvUMID, J.InvQty, J.SpotID, J.Remarks
    FROM FM_tblMaintenanceResultJob J INNER JOIN FM_tblMaintenanceResult R ON R.MRowID = J.MRowID
    WHERE (R.AssetID = @AssetID) ORDER BY R.InputDate
GO
CREATE PROCEDURE FM_spAssetConfig_Load @AssetID nvarchar(50)
AS
    SELECT D.DetailID, D.DetailName, D.CycleDay, D.CycleHour, D.AlertValue
    FROM FM_tblDetailList D INNER JOIN FM_tblAssetList A ON A.ModelID = D.ModelID WHERE (A.AssetID = @AssetID) ORDER BY D.DetailID
GO
-- A maintenance item or machine code renumbered across the FM data (021 JS_frmCFIDChange, through AP_spCodeMove).
CREATE PROCEDURE FM_spDetailList_Move @ID1 nvarchar(50), @ID2 nvarchar(50), @IsDel bit = 1, @OutputName nvarchar(100) = ''
AS
    EXEC AP_spCodeMove 'DetailID', @ID1, @ID2
GO
CREATE PROCEDURE FM_spAssetList_Move @ID1 nvarchar(50), @ID2 nvarchar(50), @IsDel bit = 1, @OutputName nvarchar(100) = ''
AS
    EXEC AP_spCodeMove 'FMAssetID', @ID1, @ID2
GO
-- The maintenance items planned on or before @Date2 and not done yet, of the machines of the session's branches that
-- match the group, model and machine patterns, into [z<OutputName>_FM_tmpPlanOverDue] (027 FM_rptPlanOverDue and the
-- start page's calendar).
CREATE PROCEDURE FM_rptPlanOverDue @SessionID nvarchar(50), @Date2 datetime, @AssetGrpID nvarchar(50) = '%', @ModelID nvarchar(50) = '%',
    @AssetID nvarchar(50) = '%', @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_FM_tmpPlanOverDue'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT P.BranchID, P.PeriodID, M.AssetGrpID, G.AssetGrpName, A.ModelID, M.ModelName, P.AssetID, A.AssetName, D.DetailID, L.DetailName, '
        + 'D.PlanDate, DATEDIFF(DAY, D.PlanDate, @Date2) AS OverDays, D.PlanHour, D.ExecutorID, D.DepartmentID, D.Remarks, P.MRowID '
        + 'INTO [' + @T + '] FROM FM_tblMaintenancePlanDetail D INNER JOIN FM_tblMaintenancePlan P ON P.MRowID = D.MRowID '
        + 'LEFT JOIN FM_tblAssetList A ON A.AssetID = P.AssetID LEFT JOIN FM_tblModelList M ON M.ModelID = A.ModelID '
        + 'LEFT JOIN FM_tblAssetGrpList G ON G.AssetGrpID = M.AssetGrpID LEFT JOIN FM_tblDetailList L ON L.DetailID = D.DetailID '
        + 'WHERE (CONVERT(date, D.PlanDate) <= CONVERT(date, @Date2)) AND (P.IsClosed = 0) '
        + 'AND (P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')) '
        + 'AND (ISNULL(M.AssetGrpID, '''') LIKE @AssetGrpID) AND (ISNULL(A.ModelID, '''') LIKE @ModelID) AND (P.AssetID LIKE @AssetID) '
        + 'AND NOT EXISTS (SELECT 1 FROM FM_tblMaintenanceResultDetail R WHERE R.PlanRowID = D.RowID) ORDER BY D.PlanDate, P.AssetID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date2 datetime, @AssetGrpID nvarchar(50), @ModelID nvarchar(50), @AssetID nvarchar(50)',
        @SessionID = @SessionID, @Date2 = @Date2, @AssetGrpID = @AssetGrpID, @ModelID = @ModelID, @AssetID = @AssetID
END
GO
