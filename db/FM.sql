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

------------------------------------------------------------------------------------------------------------------------
-- The machines and their moves (FM_frmAssetList), the plans, results and running hours saved from the lines their screens
-- stage under @SessionID, and the plans the calendar of the models' items gives (FM_frmPlanGenerate).
------------------------------------------------------------------------------------------------------------------------
CREATE PROCEDURE FM_spAssetList_Save @AssetID nvarchar(50), @AssetName nvarchar(250), @Barcode nvarchar(50), @UMID nvarchar(50),
    @ModelID nvarchar(50), @ObjectID nvarchar(50), @MadeInID nvarchar(50), @BuyDate datetime, @ModelYear int, @FMLife decimal(28, 4),
    @Remarks nvarchar(500), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM FM_tblAssetList WHERE AssetID = @AssetID)
        UPDATE FM_tblAssetList SET AssetName = @AssetName, Barcode = @Barcode, UMID = @UMID, ModelID = @ModelID, ObjectID = @ObjectID,
            MadeInID = @MadeInID, BuyDate = @BuyDate, ModelYear = @ModelYear, FMLife = @FMLife, Remarks = @Remarks, IsLocked = @IsLocked
        WHERE AssetID = @AssetID
    ELSE
        INSERT INTO FM_tblAssetList (AssetID, AssetName, Barcode, UMID, ModelID, ObjectID, MadeInID, BuyDate, ModelYear, FMLife, Remarks, IsLocked,
            CreatorID)
        VALUES (@AssetID, @AssetName, @Barcode, @UMID, @ModelID, @ObjectID, @MadeInID, @BuyDate, @ModelYear, @FMLife, @Remarks, @IsLocked,
            @CreatorID)
GO
CREATE PROCEDURE FM_spAssetList_Del @AssetID nvarchar(50)
AS
BEGIN
    DELETE FROM FM_tblAssetTranfer WHERE AssetID = @AssetID
    DELETE FROM FM_tblAssetList WHERE AssetID = @AssetID
END
GO
CREATE PROCEDURE FM_spAssetTranfer_Save @RowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @AssetID nvarchar(50),
    @ManagerID nvarchar(50), @DepartmentID nvarchar(50), @BranchID nvarchar(50), @StatusID nvarchar(50), @Remarks nvarchar(500),
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM FM_tblAssetTranfer WHERE RowID = @RowID)
        UPDATE FM_tblAssetTranfer SET DocumentID = @DocumentID, DocumentDate = @DocumentDate, AssetID = @AssetID, ManagerID = @ManagerID,
            DepartmentID = @DepartmentID, BranchID = @BranchID, StatusID = @StatusID, Remarks = @Remarks
        WHERE RowID = @RowID
    ELSE
        INSERT INTO FM_tblAssetTranfer (RowID, DocumentID, DocumentDate, AssetID, ManagerID, DepartmentID, BranchID, StatusID, Remarks, CreatorID)
        VALUES (@RowID, @DocumentID, @DocumentDate, @AssetID, @ManagerID, @DepartmentID, @BranchID, @StatusID, @Remarks, @CreatorID)
GO
CREATE PROCEDURE FM_spAssetTranfer_Del @RowID nvarchar(50)
AS
    DELETE FROM FM_tblAssetTranfer WHERE RowID = @RowID
GO
-- Where each machine is now: its latest move (branch, department, manager, status).
CREATE FUNCTION FM_ftAssetPlace ()
RETURNS TABLE
AS
RETURN (SELECT T.AssetID, T.BranchID, T.DepartmentID, T.ManagerID, T.StatusID, T.DocumentDate FROM FM_tblAssetTranfer T
    WHERE T.RowID = (SELECT TOP 1 X.RowID FROM FM_tblAssetTranfer X WHERE X.AssetID = T.AssetID ORDER BY X.DocumentDate DESC, X.CreatedDate DESC))
GO

-- Plans: the lines staged under @SessionID replace the plan's; the same item twice on one day is refused (_Dup lists them).
CREATE TABLE FM_tblMaintenancePlanTmp (
    SessionID nvarchar(50) NOT NULL,
    RowID nvarchar(50) NULL,
    DetailID nvarchar(50) NULL,
    ExecutorID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    PlanDate datetime NULL,
    PlanHour decimal(28, 4) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NULL
)
GO
CREATE PROCEDURE FM_spMaintenancePlanTmp_Save @DRowID nvarchar(50), @DetailID nvarchar(50), @ExecutorID nvarchar(50), @DepartmentID nvarchar(50),
    @PlanDate datetime, @PlanHour decimal(28, 4), @Remarks nvarchar(500), @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO FM_tblMaintenancePlanTmp (SessionID, RowID, DetailID, ExecutorID, DepartmentID, PlanDate, PlanHour, Remarks, iRow)
    VALUES (@SessionID, @DRowID, @DetailID, @ExecutorID, @DepartmentID, @PlanDate, @PlanHour, @Remarks, @iRow)
GO
CREATE PROCEDURE FM_spMaintenancePlanDetail_Dup @SessionID nvarchar(50)
AS
    SELECT T.DetailID, L.DetailName, T.PlanDate, COUNT(*) AS iCount FROM FM_tblMaintenancePlanTmp T LEFT JOIN FM_tblDetailList L ON L.DetailID = T.DetailID
    WHERE T.SessionID = @SessionID AND ISNULL(T.DetailID, '') <> '' GROUP BY T.DetailID, L.DetailName, T.PlanDate HAVING COUNT(*) > 1
GO
CREATE PROCEDURE FM_spMaintenancePlan_Save @MRowID nvarchar(50), @AssetID nvarchar(50), @PlanDate1 datetime, @PlanDate2 datetime,
    @MemoVN nvarchar(500), @MemoEG nvarchar(500), @BranchID nvarchar(50), @PeriodID nvarchar(7), @IsException bit, @iApp tinyint, @IsLocked bit,
    @IsClosed bit, @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM FM_tblMaintenancePlan WHERE MRowID = @MRowID)
        INSERT INTO FM_tblMaintenancePlan (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE FM_tblMaintenancePlan SET AssetID = @AssetID, PlanDate1 = @PlanDate1, PlanDate2 = @PlanDate2, MemoVN = @MemoVN, MemoEG = @MemoEG,
        BranchID = @BranchID, PeriodID = @PeriodID, IsException = @IsException, iApp = @iApp, IsLocked = @IsLocked, IsClosed = @IsClosed
    WHERE MRowID = @MRowID
    DELETE FROM FM_tblMaintenancePlanDetail WHERE MRowID = @MRowID
    INSERT INTO FM_tblMaintenancePlanDetail (RowID, MRowID, DetailID, ExecutorID, DepartmentID, PlanDate, PlanHour, Remarks, iRow)
    SELECT ISNULL(RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, DetailID, ExecutorID, DepartmentID, PlanDate, ISNULL(PlanHour, 0), Remarks,
        ISNULL(iRow, 0)
    FROM FM_tblMaintenancePlanTmp WHERE SessionID = @SessionID AND ISNULL(DetailID, '') <> ''
    DELETE FROM FM_tblMaintenancePlanTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE FM_spMaintenancePlan_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM FM_tblMaintenancePlanDetail WHERE MRowID = @MRowID
    DELETE FROM FM_tblMaintenancePlan WHERE MRowID = @MRowID
END
GO
CREATE PROCEDURE FM_spMaintenancePlanDetail_Del @RowID nvarchar(50)
AS
    DELETE FROM FM_tblMaintenancePlanDetail WHERE RowID = @RowID
GO

-- Results: the lines staged under @SessionID replace the result's; a line that names no plan line is taken as the result
-- of the machine's earliest plan line of that item still open, which is then no longer due.
CREATE TABLE FM_tblMaintenanceResultTmp (
    SessionID nvarchar(50) NOT NULL,
    RowID nvarchar(50) NULL,
    PlanRowID nvarchar(50) NULL,
    DetailID nvarchar(50) NULL,
    ExecutorID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    ResultDate datetime NULL,
    ResultHour decimal(28, 4) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NULL,
    IsSelected bit NULL
)
GO
CREATE PROCEDURE FM_spMaintenanceResultDetailTmp_Save @DRowID nvarchar(50), @PlanRowID nvarchar(50), @DetailID nvarchar(50),
    @ExecutorID nvarchar(50), @DepartmentID nvarchar(50), @ResultDate datetime, @ResultHour decimal(28, 4), @Remarks nvarchar(500), @iRow int,
    @IsSelected bit = 1, @SessionID nvarchar(50)
AS
    INSERT INTO FM_tblMaintenanceResultTmp (SessionID, RowID, PlanRowID, DetailID, ExecutorID, DepartmentID, ResultDate, ResultHour, Remarks, iRow,
        IsSelected)
    VALUES (@SessionID, @DRowID, @PlanRowID, @DetailID, @ExecutorID, @DepartmentID, @ResultDate, @ResultHour, @Remarks, @iRow, @IsSelected)
GO
CREATE PROCEDURE FM_spMaintenanceResult_Save @MRowID nvarchar(50), @AssetID nvarchar(50), @InputDate datetime, @MemoVN nvarchar(500),
    @MemoEG nvarchar(500), @BranchID nvarchar(50), @PeriodID nvarchar(7), @iApp tinyint, @IsLocked bit, @IsClosed bit, @CreatorID nvarchar(50),
    @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM FM_tblMaintenanceResult WHERE MRowID = @MRowID)
        INSERT INTO FM_tblMaintenanceResult (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE FM_tblMaintenanceResult SET AssetID = @AssetID, InputDate = @InputDate, MemoVN = @MemoVN, MemoEG = @MemoEG, BranchID = @BranchID,
        PeriodID = @PeriodID, iApp = @iApp, IsLocked = @IsLocked, IsClosed = @IsClosed
    WHERE MRowID = @MRowID
    DELETE FROM FM_tblMaintenanceResultDetail WHERE MRowID = @MRowID
    INSERT INTO FM_tblMaintenanceResultDetail (RowID, MRowID, PlanRowID, DetailID, ExecutorID, DepartmentID, ResultDate, ResultHour, Remarks, iRow)
    SELECT ISNULL(T.RowID, CONVERT(nvarchar(50), NEWID())), @MRowID,
        ISNULL(NULLIF(T.PlanRowID, ''), (SELECT TOP 1 D.RowID FROM FM_tblMaintenancePlanDetail D INNER JOIN FM_tblMaintenancePlan P ON P.MRowID = D.MRowID
            WHERE P.AssetID = @AssetID AND D.DetailID = T.DetailID
                AND NOT EXISTS (SELECT 1 FROM FM_tblMaintenanceResultDetail R WHERE R.PlanRowID = D.RowID)
            ORDER BY D.PlanDate)),
        T.DetailID, T.ExecutorID, T.DepartmentID, ISNULL(T.ResultDate, @InputDate), ISNULL(T.ResultHour, 0), T.Remarks, ISNULL(T.iRow, 0)
    FROM FM_tblMaintenanceResultTmp T WHERE T.SessionID = @SessionID AND ISNULL(T.IsSelected, 1) = 1 AND ISNULL(T.DetailID, '') <> ''
    DELETE FROM FM_tblMaintenanceResultTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE FM_spMaintenanceResult_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM FM_tblMaintenanceResultJob WHERE MRowID = @MRowID
    DELETE FROM FM_tblMaintenanceResultDetail WHERE MRowID = @MRowID
    DELETE FROM FM_tblMaintenanceResult WHERE MRowID = @MRowID
END
GO
CREATE PROCEDURE FM_spMaintenanceResultDetail_Del @RowID nvarchar(50)
AS
    DELETE FROM FM_tblMaintenanceResultDetail WHERE RowID = @RowID
GO
-- The jobs and parts of one item of a result (FM_frmMaintenanceResultJob): _Load those saved, _Get those recorded for the
-- same item on the machine's latest other result, as a start (the item itself as the one job, the first time).
CREATE PROCEDURE FM_spMaintenanceResultJob_Load @MRowID nvarchar(50), @PRowID nvarchar(50), @DetailID nvarchar(50)
AS
    SELECT JobName, PartID, PartName, InvUMID, InvQty, SpotID, IsResulted, Remarks FROM FM_tblMaintenanceResultJob
    WHERE MRowID = @MRowID AND ISNULL(PRowID, '') = ISNULL(@PRowID, '') AND DetailID = @DetailID ORDER BY RowID
GO
CREATE PROCEDURE FM_spMaintenanceResultJob_Get @MRowID nvarchar(50), @PRowID nvarchar(50), @DetailID nvarchar(50)
AS
BEGIN
    DECLARE @Last nvarchar(50)
    SELECT TOP 1 @Last = R.MRowID FROM FM_tblMaintenanceResult R
    WHERE R.MRowID <> @MRowID AND R.AssetID = (SELECT AssetID FROM FM_tblMaintenanceResult WHERE MRowID = @MRowID)
        AND EXISTS (SELECT 1 FROM FM_tblMaintenanceResultJob X WHERE X.MRowID = R.MRowID AND X.DetailID = @DetailID)
    ORDER BY R.InputDate DESC
    IF @Last IS NOT NULL
        SELECT J.JobName, J.PartID, J.PartName, J.InvUMID, J.InvQty, J.SpotID, CONVERT(BIT, 0) AS IsResulted, J.Remarks
        FROM FM_tblMaintenanceResultJob J WHERE J.MRowID = @Last AND J.DetailID = @DetailID ORDER BY J.RowID
    ELSE
        SELECT CONVERT(nvarchar(250), D.DetailName) AS JobName, CONVERT(nvarchar(50), NULL) AS PartID, CONVERT(nvarchar(250), NULL) AS PartName,
            CONVERT(nvarchar(50), NULL) AS InvUMID, CONVERT(decimal(28, 4), 0) AS InvQty, CONVERT(nvarchar(50), NULL) AS SpotID,
            CONVERT(BIT, 0) AS IsResulted, CONVERT(nvarchar(500), NULL) AS Remarks
        FROM FM_tblDetailList D WHERE D.DetailID = @DetailID
END
GO
CREATE PROCEDURE FM_spMaintenanceResultJob_Del @MRowID nvarchar(50), @PRowID nvarchar(50), @DetailID nvarchar(50)
AS
    DELETE FROM FM_tblMaintenanceResultJob WHERE MRowID = @MRowID AND ISNULL(PRowID, '') = ISNULL(@PRowID, '') AND DetailID = @DetailID
GO
CREATE PROCEDURE FM_spMaintenanceResultJob_Save @MRowID nvarchar(50), @PRowID nvarchar(50), @DetailID nvarchar(50), @JobName nvarchar(250),
    @PartID nvarchar(50), @PartName nvarchar(250), @InvUMID nvarchar(50), @InvQty decimal(28, 4), @SpotID nvarchar(50), @IsResulted bit,
    @Remarks nvarchar(500)
AS
    INSERT INTO FM_tblMaintenanceResultJob (MRowID, PRowID, DetailID, JobName, PartID, PartName, InvUMID, InvQty, SpotID, IsResulted, Remarks)
    VALUES (@MRowID, @PRowID, @DetailID, @JobName, @PartID, @PartName, @InvUMID, ISNULL(@InvQty, 0), @SpotID, ISNULL(@IsResulted, 0), @Remarks)
GO

-- Running hours: the machines' hours of a day, staged under @SessionID; one machine twice is refused (_Dup lists it).
CREATE TABLE FM_tblRunningHourTmp (
    SessionID nvarchar(50) NOT NULL,
    AssetID nvarchar(50) NULL,
    RunHour decimal(28, 4) NULL,
    Remark nvarchar(500) NULL
)
GO
CREATE PROCEDURE FM_spRunningHourTmp_Save @AssetID nvarchar(50), @RunHour decimal(28, 4), @Remark nvarchar(500), @SessionID nvarchar(50)
AS
    INSERT INTO FM_tblRunningHourTmp (SessionID, AssetID, RunHour, Remark) VALUES (@SessionID, @AssetID, @RunHour, @Remark)
GO
CREATE PROCEDURE FM_spRunningHourDetail_Dup @SessionID nvarchar(50)
AS
    SELECT T.AssetID, A.AssetName, COUNT(*) AS iCount FROM FM_tblRunningHourTmp T LEFT JOIN FM_tblAssetList A ON A.AssetID = T.AssetID
    WHERE T.SessionID = @SessionID AND ISNULL(T.AssetID, '') <> '' GROUP BY T.AssetID, A.AssetName HAVING COUNT(*) > 1
GO
CREATE PROCEDURE FM_spRunningHour_Save @MRowID nvarchar(50), @RunDate datetime, @MemoVN nvarchar(500), @MemoEG nvarchar(500),
    @BranchID nvarchar(50), @PeriodID nvarchar(7), @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM FM_tblRunningHour WHERE MRowID = @MRowID)
        INSERT INTO FM_tblRunningHour (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE FM_tblRunningHour SET RunDate = @RunDate, MemoVN = @MemoVN, MemoEG = @MemoEG, BranchID = @BranchID, PeriodID = @PeriodID
    WHERE MRowID = @MRowID
    DELETE FROM FM_tblRunningHourDetail WHERE MRowID = @MRowID
    INSERT INTO FM_tblRunningHourDetail (RowID, MRowID, AssetID, RunHour, Remark)
    SELECT CONVERT(nvarchar(50), NEWID()), @MRowID, AssetID, ISNULL(RunHour, 0), Remark
    FROM FM_tblRunningHourTmp WHERE SessionID = @SessionID AND ISNULL(AssetID, '') <> ''
    DELETE FROM FM_tblRunningHourTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE FM_spRunningHour_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM FM_tblRunningHourDetail WHERE MRowID = @MRowID
    DELETE FROM FM_tblRunningHour WHERE MRowID = @MRowID
END
GO
CREATE PROCEDURE FM_spRunningHourDetail_Del @RowID nvarchar(50)
AS
    DELETE FROM FM_tblRunningHourDetail WHERE RowID = @RowID
GO

-- The plans of @PeriodID1..@PeriodID2: for each machine in use and each item of its model kept every CycleDay days, the
-- dates falling in the period, counted on from the item's last plan or result on the machine (else from the machine's
-- purchase, else from the period's start), go on the machine's plan of the period (made when missing, in the branch of
-- its latest move, else of @CreatorID). It returns the number of plan lines made (iCount).
CREATE PROCEDURE FM_spPlanGenerate_Calc @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @CreatorID nvarchar(50)
AS
BEGIN
    DECLARE @PeriodID nvarchar(7), @Date1 datetime, @Date2 datetime, @P nvarchar(7), @i int, @n int, @AssetID nvarchar(50),
        @DetailID nvarchar(50), @CycleDay int, @Last datetime, @Next datetime, @MRowID nvarchar(50), @BranchID nvarchar(50), @Made int
    SET @Made = 0
    SELECT A.AssetID, A.BuyDate, D.DetailID, CONVERT(int, D.CycleDay) AS CycleDay, ROW_NUMBER() OVER (ORDER BY A.AssetID, D.DetailID) AS n
    INTO #pair
    FROM FM_tblAssetList A INNER JOIN FM_tblDetailList D ON D.ModelID = A.ModelID WHERE A.IsLocked = 0 AND D.IsLocked = 0 AND D.CycleDay >= 1
    SELECT @n = COUNT(*) FROM #pair
    SELECT TOP 1 @PeriodID = PeriodID, @Date1 = Date1, @Date2 = Date2 FROM AP_tblPeriodList
    WHERE PeriodID >= @PeriodID1 AND PeriodID <= @PeriodID2 ORDER BY PeriodID
    WHILE @PeriodID IS NOT NULL
    BEGIN
        SET @i = 1
        WHILE @i <= @n
        BEGIN
            SELECT @AssetID = AssetID, @DetailID = DetailID, @CycleDay = CycleDay, @Last = BuyDate FROM #pair WHERE n = @i
            SELECT @Last = CASE WHEN MAX(X.D) IS NULL THEN @Last ELSE MAX(X.D) END FROM (
                SELECT D.PlanDate AS D FROM FM_tblMaintenancePlanDetail D INNER JOIN FM_tblMaintenancePlan P ON P.MRowID = D.MRowID
                WHERE P.AssetID = @AssetID AND D.DetailID = @DetailID
                UNION ALL SELECT R.ResultDate FROM FM_tblMaintenanceResultDetail R INNER JOIN FM_tblMaintenanceResult M ON M.MRowID = R.MRowID
                WHERE M.AssetID = @AssetID AND R.DetailID = @DetailID) X
            SET @Next = CASE WHEN @Last IS NULL THEN @Date1 ELSE DATEADD(DAY, @CycleDay, @Last) END
            WHILE @Next <= @Date2
            BEGIN
                IF @Next >= @Date1
                BEGIN
                    SET @MRowID = NULL
                    SELECT TOP 1 @MRowID = MRowID FROM FM_tblMaintenancePlan WHERE AssetID = @AssetID AND PeriodID = @PeriodID ORDER BY CreatedDate
                    IF @MRowID IS NULL
                    BEGIN
                        SET @MRowID = CONVERT(nvarchar(50), NEWID())
                        SET @BranchID = NULL
                        SELECT @BranchID = BranchID FROM dbo.FM_ftAssetPlace() WHERE AssetID = @AssetID
                        IF @BranchID IS NULL SELECT @BranchID = BranchID FROM AP_tblUserList WHERE UserID = @CreatorID
                        INSERT INTO FM_tblMaintenancePlan (MRowID, AssetID, PlanDate1, PlanDate2, MemoVN, BranchID, PeriodID, iApp, CreatorID)
                        VALUES (@MRowID, @AssetID, @Date1, @Date2, N'Kế hoạch bảo trì ' + @PeriodID, @BranchID, @PeriodID, 2, @CreatorID)
                    END
                    INSERT INTO FM_tblMaintenancePlanDetail (RowID, MRowID, DetailID, PlanDate, iRow)
                    VALUES (CONVERT(nvarchar(50), NEWID()), @MRowID, @DetailID, @Next,
                        (SELECT COUNT(*) + 1 FROM FM_tblMaintenancePlanDetail WHERE MRowID = @MRowID))
                    SET @Made = @Made + 1
                END
                SET @Next = DATEADD(DAY, @CycleDay, @Next)
            END
            SET @i = @i + 1
        END
        SET @P = NULL
        SELECT TOP 1 @P = PeriodID, @Date1 = Date1, @Date2 = Date2 FROM AP_tblPeriodList WHERE PeriodID > @PeriodID AND PeriodID <= @PeriodID2
        ORDER BY PeriodID
        SET @PeriodID = @P
    END
    SELECT @Made AS iCount
END
GO

------------------------------------------------------------------------------------------------------------------------
-- Reports. Each fills #rpt from the machines matching the group, model and machine patterns (of the session's branches,
-- AP_tblSessionList 'BranchID': where the machine now is, or the plan's or result's branch) and hands it to
-- FM_spReportOut, which keeps it as [z<OutputName>_FM_tmp...] for the screen to read.
------------------------------------------------------------------------------------------------------------------------
CREATE PROCEDURE FM_spReportOut @OutputName nvarchar(100), @TempName nvarchar(100), @Source nvarchar(50) = '#rpt'
AS
BEGIN
    DECLARE @Name nvarchar(300)
    SET @Name = 'z' + @OutputName + @TempName
    IF OBJECT_ID(@Name) IS NOT NULL EXEC ('DROP TABLE [' + @Name + ']')
    EXEC ('SELECT * INTO [' + @Name + '] FROM ' + @Source)
END
GO
-- The machines with their group, model, place and status now.
CREATE FUNCTION FM_ftAssetList (@SessionID nvarchar(50), @AssetGrpID nvarchar(50), @ModelID nvarchar(50), @AssetID nvarchar(50))
RETURNS TABLE
AS
RETURN (SELECT A.AssetID, A.AssetName, A.Barcode, A.UMID, A.ModelID, M.ModelName, M.AssetGrpID, G.AssetGrpName, A.ObjectID, A.MadeInID,
        A.BuyDate, A.ModelYear, A.FMLife, A.Remarks, T.BranchID, T.DepartmentID, T.ManagerID, T.StatusID, S.StatusName
    FROM FM_tblAssetList A LEFT JOIN FM_tblModelList M ON M.ModelID = A.ModelID LEFT JOIN FM_tblAssetGrpList G ON G.AssetGrpID = M.AssetGrpID
        LEFT JOIN dbo.FM_ftAssetPlace() T ON T.AssetID = A.AssetID LEFT JOIN FM_tblStatusList S ON S.StatusID = T.StatusID
    WHERE ISNULL(M.AssetGrpID, '') LIKE ISNULL(@AssetGrpID, '%') AND ISNULL(A.ModelID, '') LIKE ISNULL(@ModelID, '%')
        AND A.AssetID LIKE ISNULL(@AssetID, '%')
        AND (T.BranchID IS NULL OR T.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')))
GO
-- The machines (..._FM_tmpAssetList), the items their models keep (...1) and where they were moved (...2).
CREATE PROCEDURE FM_rptAssetList @SessionID nvarchar(50), @AssetGrpID nvarchar(50) = '%', @ModelID nvarchar(50) = '%', @AssetID nvarchar(50) = '%',
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT * INTO #rpt FROM dbo.FM_ftAssetList(@SessionID, @AssetGrpID, @ModelID, @AssetID) ORDER BY AssetID
    EXEC FM_spReportOut @OutputName, '_FM_tmpAssetList'
    SELECT A.AssetID, A.AssetName, D.DetailID, D.DetailName, D.CycleDay, D.CycleHour, D.AlertValue INTO #rpt1
    FROM dbo.FM_ftAssetList(@SessionID, @AssetGrpID, @ModelID, @AssetID) A INNER JOIN FM_tblDetailList D ON D.ModelID = A.ModelID
    ORDER BY A.AssetID, D.DetailID
    EXEC FM_spReportOut @OutputName, '_FM_tmpAssetList1', '#rpt1'
    SELECT A.AssetID, A.AssetName, T.DocumentID, T.DocumentDate, T.BranchID, T.DepartmentID, T.ManagerID, T.StatusID, T.Remarks INTO #rpt2
    FROM dbo.FM_ftAssetList(@SessionID, @AssetGrpID, @ModelID, @AssetID) A INNER JOIN FM_tblAssetTranfer T ON T.AssetID = A.AssetID
    ORDER BY A.AssetID, T.DocumentDate
    EXEC FM_spReportOut @OutputName, '_FM_tmpAssetList2', '#rpt2'
END
GO
-- The machines whose status now matches @StatusID.
CREATE PROCEDURE FM_rptAssetStatus @SessionID nvarchar(50), @AssetGrpID nvarchar(50) = '%', @ModelID nvarchar(50) = '%', @StatusID nvarchar(50) = '%',
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT * INTO #rpt FROM dbo.FM_ftAssetList(@SessionID, @AssetGrpID, @ModelID, '%') WHERE ISNULL(StatusID, '') LIKE ISNULL(@StatusID, '%')
    ORDER BY StatusID, AssetID
    EXEC FM_spReportOut @OutputName, '_FM_tmpAssetStatus'
END
GO
-- The items of the machines' models that fall due by @Date2 (their last plan or result, else the machine's purchase,
-- plus CycleDay) with no plan made for that date or later.
CREATE PROCEDURE FM_rptAssetOverPlan @SessionID nvarchar(50), @Date2 datetime, @AssetGrpID nvarchar(50) = '%', @ModelID nvarchar(50) = '%',
    @AssetID nvarchar(50) = '%', @OutputName nvarchar(100)
AS
BEGIN
    SELECT * INTO #rpt FROM (
        SELECT X.*, DATEADD(DAY, CONVERT(int, X.CycleDay), X.LastDate) AS DueDate,
            DATEDIFF(DAY, DATEADD(DAY, CONVERT(int, X.CycleDay), X.LastDate), @Date2) AS OverDays
        FROM (SELECT A.AssetGrpID, A.AssetGrpName, A.ModelID, A.ModelName, A.AssetID, A.AssetName, A.BranchID, A.DepartmentID, D.DetailID,
                D.DetailName, D.CycleDay,
                ISNULL((SELECT MAX(Y.D) FROM (SELECT PD.PlanDate AS D FROM FM_tblMaintenancePlanDetail PD INNER JOIN FM_tblMaintenancePlan P ON P.MRowID = PD.MRowID
                        WHERE P.AssetID = A.AssetID AND PD.DetailID = D.DetailID
                    UNION ALL SELECT RD.ResultDate FROM FM_tblMaintenanceResultDetail RD INNER JOIN FM_tblMaintenanceResult R ON R.MRowID = RD.MRowID
                        WHERE R.AssetID = A.AssetID AND RD.DetailID = D.DetailID) Y), A.BuyDate) AS LastDate
            FROM dbo.FM_ftAssetList(@SessionID, @AssetGrpID, @ModelID, @AssetID) A INNER JOIN FM_tblDetailList D ON D.ModelID = A.ModelID
            WHERE D.CycleDay >= 1 AND D.IsLocked = 0) X
        WHERE X.LastDate IS NOT NULL) Z
    WHERE Z.DueDate <= @Date2
    ORDER BY Z.DueDate, Z.AssetID
    EXEC FM_spReportOut @OutputName, '_FM_tmpAssetOverPlan'
END
GO
-- The plans of @Date1..@Date2 (..._FM_tmpMaintenancePlan), their items with the date each was done (...1), and a line a
-- machine and item: planned, done and still open (...2).
CREATE PROCEDURE FM_rptMaintenancePlan @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @AssetGrpID nvarchar(50) = '%',
    @ModelID nvarchar(50) = '%', @AssetID nvarchar(50) = '%', @OutputName nvarchar(100)
AS
BEGIN
    SELECT P.MRowID, P.AssetID, A.AssetName, A.ModelID, A.AssetGrpID, P.PeriodID, P.PlanDate1, P.PlanDate2, P.BranchID, P.MemoVN, P.IsException,
        P.iApp, P.IsClosed, D.RowID, D.DetailID, L.DetailName, D.PlanDate, D.PlanHour, D.ExecutorID, D.DepartmentID, D.Remarks,
        (SELECT MAX(R.ResultDate) FROM FM_tblMaintenanceResultDetail R WHERE R.PlanRowID = D.RowID) AS ResultDate
    INTO #lines
    FROM FM_tblMaintenancePlanDetail D INNER JOIN FM_tblMaintenancePlan P ON P.MRowID = D.MRowID
        INNER JOIN dbo.FM_ftAssetList(@SessionID, @AssetGrpID, @ModelID, @AssetID) A ON A.AssetID = P.AssetID
        LEFT JOIN FM_tblDetailList L ON L.DetailID = D.DetailID
    WHERE D.PlanDate BETWEEN @Date1 AND @Date2
        AND P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
    SELECT DISTINCT MRowID, AssetID, AssetName, ModelID, AssetGrpID, PeriodID, PlanDate1, PlanDate2, BranchID, MemoVN, IsException, iApp, IsClosed
    INTO #rpt FROM #lines ORDER BY PeriodID, AssetID
    EXEC FM_spReportOut @OutputName, '_FM_tmpMaintenancePlan'
    SELECT * INTO #rpt1 FROM #lines ORDER BY AssetID, PlanDate
    EXEC FM_spReportOut @OutputName, '_FM_tmpMaintenancePlan1', '#rpt1'
    SELECT AssetID, AssetName, DetailID, DetailName, COUNT(*) AS PlanCount, COUNT(ResultDate) AS DoneCount, COUNT(*) - COUNT(ResultDate) AS OpenCount
    INTO #rpt2 FROM #lines GROUP BY AssetID, AssetName, DetailID, DetailName ORDER BY AssetID, DetailID
    EXEC FM_spReportOut @OutputName, '_FM_tmpMaintenancePlan2', '#rpt2'
END
GO
-- The results of @Date1..@Date2 (..._FM_tmpMaintenanceResult), their items (...1) and the jobs and parts of them (...2).
CREATE PROCEDURE FM_rptMaintenanceResult @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @AssetGrpID nvarchar(50) = '%',
    @ModelID nvarchar(50) = '%', @AssetID nvarchar(50) = '%', @OutputName nvarchar(100)
AS
BEGIN
    SELECT R.MRowID, R.AssetID, A.AssetName, A.ModelID, A.AssetGrpID, R.InputDate, R.PeriodID, R.BranchID, R.MemoVN
    INTO #rpt
    FROM FM_tblMaintenanceResult R INNER JOIN dbo.FM_ftAssetList(@SessionID, @AssetGrpID, @ModelID, @AssetID) A ON A.AssetID = R.AssetID
    WHERE R.InputDate BETWEEN @Date1 AND @Date2
        AND R.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
    ORDER BY R.InputDate, R.AssetID
    SELECT MRowID INTO #doc FROM #rpt
    EXEC FM_spReportOut @OutputName, '_FM_tmpMaintenanceResult'
    SELECT R.AssetID, D.MRowID, D.RowID, D.PlanRowID, D.DetailID, L.DetailName, D.ResultDate, D.ResultHour, D.ExecutorID, D.DepartmentID, D.Remarks,
        P.PlanDate
    INTO #rpt1
    FROM FM_tblMaintenanceResultDetail D INNER JOIN FM_tblMaintenanceResult R ON R.MRowID = D.MRowID
        LEFT JOIN FM_tblDetailList L ON L.DetailID = D.DetailID LEFT JOIN FM_tblMaintenancePlanDetail P ON P.RowID = D.PlanRowID
    WHERE D.MRowID IN (SELECT MRowID FROM #doc) ORDER BY R.AssetID, D.ResultDate
    EXEC FM_spReportOut @OutputName, '_FM_tmpMaintenanceResult1', '#rpt1'
    SELECT R.AssetID, J.MRowID, J.DetailID, J.JobName, J.PartID, J.PartName, J.InvUMID, J.InvQty, J.SpotID, J.IsResulted, J.Remarks
    INTO #rpt2
    FROM FM_tblMaintenanceResultJob J INNER JOIN FM_tblMaintenanceResult R ON R.MRowID = J.MRowID
    WHERE J.MRowID IN (SELECT MRowID FROM #doc) ORDER BY R.AssetID, J.DetailID, J.RowID
    EXEC FM_spReportOut @OutputName, '_FM_tmpMaintenanceResult2', '#rpt2'
END
GO
-- The parts used on the machines by the results of @Date1..@Date2.
CREATE PROCEDURE FM_rptMaintenancePart @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @AssetGrpID nvarchar(50) = '%',
    @ModelID nvarchar(50) = '%', @AssetID nvarchar(50) = '%', @OutputName nvarchar(100)
AS
BEGIN
    SELECT R.InputDate, R.AssetID, A.AssetName, A.ModelID, J.DetailID, L.DetailName, J.JobName, J.PartID, J.PartName, J.InvUMID, J.InvQty, J.SpotID,
        J.Remarks
    INTO #rpt
    FROM FM_tblMaintenanceResultJob J INNER JOIN FM_tblMaintenanceResult R ON R.MRowID = J.MRowID
        INNER JOIN dbo.FM_ftAssetList(@SessionID, @AssetGrpID, @ModelID, @AssetID) A ON A.AssetID = R.AssetID
        LEFT JOIN FM_tblDetailList L ON L.DetailID = J.DetailID
    WHERE ISNULL(J.PartID, '') <> '' AND R.InputDate BETWEEN @Date1 AND @Date2
        AND R.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
    ORDER BY R.InputDate, R.AssetID
    EXEC FM_spReportOut @OutputName, '_FM_tmpMaintenancePart'
END
GO
-- The parts (items matching @PartID, of the picked stores and item groups) in stock at @Date2 from the stock vouchers
-- (..._FM_tmpPartBalance1), and what the machines used of them up to @Date2 (...2).
CREATE PROCEDURE FM_rptPartBalance @SessionID nvarchar(50), @Date2 datetime, @AssetGrpID nvarchar(50) = '%', @ModelID nvarchar(50) = '%',
    @AssetID nvarchar(50) = '%', @PartID nvarchar(50) = '%', @OutputName nvarchar(100)
AS
BEGIN
    SELECT D.ItemID AS PartID, I.ItemName AS PartName, I.InvUMID, D.StoreID,
        SUM(CASE WHEN G.TransID = 'II' THEN D.InvQty ELSE -D.InvQty END) AS InvQty,
        SUM(CASE WHEN G.TransID = 'II' THEN D.CostAmt ELSE -D.CostAmt END) AS CostAmt
    INTO #rpt
    FROM IV_tblIEInventoryDetail D INNER JOIN IV_tblIEInventory G ON G.MRowID = D.MRowID INNER JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE G.DocumentDate <= @Date2 AND D.ItemID LIKE ISNULL(@PartID, '%')
        AND (NOT EXISTS (SELECT 1 FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'StoreID')
            OR D.StoreID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'StoreID'))
        AND (NOT EXISTS (SELECT 1 FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ItemGrpID')
            OR I.ItemGrpID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ItemGrpID'))
    GROUP BY D.ItemID, I.ItemName, I.InvUMID, D.StoreID
    ORDER BY D.ItemID, D.StoreID
    EXEC FM_spReportOut @OutputName, '_FM_tmpPartBalance1'
    SELECT J.PartID, J.PartName, J.InvUMID, R.AssetID, A.AssetName, SUM(J.InvQty) AS InvQty, MAX(R.InputDate) AS LastDate
    INTO #rpt2
    FROM FM_tblMaintenanceResultJob J INNER JOIN FM_tblMaintenanceResult R ON R.MRowID = J.MRowID
        INNER JOIN dbo.FM_ftAssetList(@SessionID, @AssetGrpID, @ModelID, @AssetID) A ON A.AssetID = R.AssetID
    WHERE ISNULL(J.PartID, '') <> '' AND J.PartID LIKE ISNULL(@PartID, '%') AND R.InputDate <= @Date2
    GROUP BY J.PartID, J.PartName, J.InvUMID, R.AssetID, A.AssetName
    ORDER BY J.PartID, R.AssetID
    EXEC FM_spReportOut @OutputName, '_FM_tmpPartBalance2', '#rpt2'
END
GO
-- The list print of the maintenance items (FM_frmDetailList): the models with their group (..._FM_tmpDetailList1) and
-- their items (...2).
CREATE PROCEDURE FM_spDetailList_Prt @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT M.ModelID, M.ModelName, M.AssetGrpID, G.AssetGrpName INTO #rpt
    FROM FM_tblModelList M LEFT JOIN FM_tblAssetGrpList G ON G.AssetGrpID = M.AssetGrpID ORDER BY M.ModelID
    EXEC FM_spReportOut @OutputName, '_FM_tmpDetailList1'
    SELECT D.ModelID, D.DetailID, D.DetailName, D.CycleDay, D.CycleHour, D.AlertValue, D.IsLocked INTO #rpt2
    FROM FM_tblDetailList D ORDER BY D.ModelID, D.DetailID
    EXEC FM_spReportOut @OutputName, '_FM_tmpDetailList2', '#rpt2'
END
GO
