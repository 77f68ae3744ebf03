-- BS: balanced scorecard (029): indicator groups and indicators (KPI), plans of a period with the weight of each group
-- and indicator and whom they apply to, and the results achieved.
CREATE TABLE BS_tblGroupList (
    GroupID nvarchar(50) NOT NULL PRIMARY KEY,
    GroupName nvarchar(250) NULL,
    iRow int NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE BS_spGroupList_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM BS_tblGroupList' + ISNULL(@Where, '') + ' ORDER BY iRow,+GroupID')
GO
CREATE TABLE BS_tblKPIList (
    KPIID nvarchar(50) NOT NULL PRIMARY KEY,
    KPIName nvarchar(250) NULL,
    GroupID nvarchar(50) NULL,
    UMName nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    IsMinus bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE BS_spKPIList_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM BS_tblKPIList' + ISNULL(@Where, '') + ' ORDER BY KPIID')
GO
CREATE TABLE BS_tblPlan (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    DocumentDate datetime NULL,
    BranchID nvarchar(50) NULL,
    MQHY nvarchar(50) NULL,
    MQHYID nvarchar(50) NULL,
    ApplyID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    iApp tinyint NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE BS_tblPlanGrp (
    MRowID nvarchar(50) NOT NULL,
    GroupID nvarchar(50) NOT NULL,
    Ratio decimal(28, 4) NOT NULL DEFAULT 0,
    PRIMARY KEY (MRowID, GroupID)
)
GO
CREATE TABLE BS_tblPlanKPI (
    MRowID nvarchar(50) NOT NULL,
    KPIID nvarchar(50) NOT NULL,
    Ratio decimal(28, 4) NOT NULL DEFAULT 0,
    PlanMark decimal(28, 4) NOT NULL DEFAULT 0,
    PlanValue decimal(28, 4) NOT NULL DEFAULT 0,
    PRIMARY KEY (MRowID, KPIID)
)
GO
CREATE TABLE BS_tblPlanObj (
    MRowID nvarchar(50) NOT NULL,
    ObjectID nvarchar(50) NOT NULL,
    PRIMARY KEY (MRowID, ObjectID)
)
GO
CREATE PROCEDURE BS_spPlan_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM BS_tblPlan' + ISNULL(@Where, '') + ' ORDER BY DocumentDate')
GO
CREATE PROCEDURE BS_spPlanGrp_Load @MRowID nvarchar(50)
AS
    SELECT D.GroupID, G.GroupName, D.Ratio FROM BS_tblPlanGrp D LEFT JOIN BS_tblGroupList G ON G.GroupID = D.GroupID WHERE (D.MRowID = @MRowID) ORDER BY G.iRow
GO
CREATE PROCEDURE BS_spPlanKPI_Load @MRowID nvarchar(50)
AS
    SELECT D.KPIID, K.KPIName, K.GroupID, K.UMName, D.Ratio, D.PlanMark, D.PlanValue FROM BS_tblPlanKPI D LEFT JOIN BS_tblKPIList K ON K.KPIID = D.KPIID WHERE (D.MRowID = @MRowID) ORDER BY D.KPIID
GO
CREATE PROCEDURE BS_spPlanObj_Load @MRowID nvarchar(50), @ApplyID nvarchar(50) = NULL
AS
    SELECT D.ObjectID FROM BS_tblPlanObj D WHERE (D.MRowID = @MRowID) ORDER BY D.ObjectID
GO
CREATE TABLE BS_tblResultRatio (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    PeriodID nvarchar(7) NULL,
    DepartmentID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE BS_tblResultRatioDetail (
    MRowID nvarchar(50) NOT NULL,
    KPIID nvarchar(50) NOT NULL,
    ResultValue decimal(28, 4) NOT NULL DEFAULT 0,
    Ratio decimal(28, 4) NOT NULL DEFAULT 0,
    PRIMARY KEY (MRowID, KPIID)
)
GO
CREATE PROCEDURE BS_spResultRatio_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM BS_tblResultRatio' + ISNULL(@Where, '') + ' ORDER BY PeriodID')
GO
CREATE PROCEDURE BS_spResultRatioDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.KPIID, K.KPIName, K.UMName, D.ResultValue, D.Ratio FROM BS_tblResultRatioDetail D LEFT JOIN BS_tblKPIList K ON K.KPIID = D.KPIID WHERE (D.MRowID = @MRowID) ORDER BY D.KPIID
GO
CREATE PROCEDURE BS_spGroupList_Save @GroupID nvarchar(50), @GroupName nvarchar(250), @iRow int, @IsLocked bit, @CreatorID nvarchar(50)
AS
    IF EXISTS (SELECT 1 FROM BS_tblGroupList WHERE GroupID = @GroupID)
        UPDATE BS_tblGroupList SET GroupName = @GroupName, iRow = ISNULL(@iRow, 0), IsLocked = ISNULL(@IsLocked, 0) WHERE GroupID = @GroupID
    ELSE
        INSERT INTO BS_tblGroupList (GroupID, GroupName, iRow, IsLocked, CreatorID) VALUES (@GroupID, @GroupName, ISNULL(@iRow, 0), ISNULL(@IsLocked, 0), @CreatorID)
GO
CREATE PROCEDURE BS_spGroupList_Del @GroupID nvarchar(50)
AS
    DELETE FROM BS_tblGroupList WHERE GroupID = @GroupID
GO
CREATE PROCEDURE BS_spKPIList_Save @KPIID nvarchar(50), @KPIName nvarchar(250), @GroupID nvarchar(50), @UMName nvarchar(50), @Remarks nvarchar(500),
    @IsMinus bit, @IsLocked bit, @CreatorID nvarchar(50)
AS
    IF EXISTS (SELECT 1 FROM BS_tblKPIList WHERE KPIID = @KPIID)
        UPDATE BS_tblKPIList SET KPIName = @KPIName, GroupID = @GroupID, UMName = @UMName, Remarks = @Remarks, IsMinus = ISNULL(@IsMinus, 0),
            IsLocked = ISNULL(@IsLocked, 0) WHERE KPIID = @KPIID
    ELSE
        INSERT INTO BS_tblKPIList (KPIID, KPIName, GroupID, UMName, Remarks, IsMinus, IsLocked, CreatorID)
        VALUES (@KPIID, @KPIName, @GroupID, @UMName, @Remarks, ISNULL(@IsMinus, 0), ISNULL(@IsLocked, 0), @CreatorID)
GO
CREATE PROCEDURE BS_spKPIList_Del @KPIID nvarchar(50)
AS
    DELETE FROM BS_tblKPIList WHERE KPIID = @KPIID
GO
-- A plan's groups, indicators and objects staged under the SessionID of one save (BS_clsPlanGrp, _KPI, _Obj).
CREATE TABLE BS_tblPlanGrpTmp (
    SessionID nvarchar(50) NOT NULL,
    GroupID nvarchar(50) NULL,
    Ratio decimal(28, 4) NOT NULL DEFAULT 0
)
GO
CREATE TABLE BS_tblPlanKPITmp (
    SessionID nvarchar(50) NOT NULL,
    KPIID nvarchar(50) NULL,
    Ratio decimal(28, 4) NOT NULL DEFAULT 0,
    PlanMark decimal(28, 4) NOT NULL DEFAULT 0,
    PlanValue decimal(28, 4) NOT NULL DEFAULT 0
)
GO
CREATE TABLE BS_tblPlanObjTmp (
    SessionID nvarchar(50) NOT NULL,
    ObjectID nvarchar(50) NULL
)
GO
CREATE PROCEDURE BS_spPlanGrpTmp_Save @GroupID nvarchar(50), @Ratio decimal(28, 4), @SessionID nvarchar(50)
AS
    INSERT INTO BS_tblPlanGrpTmp (SessionID, GroupID, Ratio) VALUES (@SessionID, @GroupID, ISNULL(@Ratio, 0))
GO
CREATE PROCEDURE BS_spPlanKPITmp_Save @KPIID nvarchar(50), @Ratio decimal(28, 4), @PlanMark decimal(28, 4), @PlanValue decimal(28, 4),
    @SessionID nvarchar(50)
AS
    INSERT INTO BS_tblPlanKPITmp (SessionID, KPIID, Ratio, PlanMark, PlanValue)
    VALUES (@SessionID, @KPIID, ISNULL(@Ratio, 0), ISNULL(@PlanMark, 0), ISNULL(@PlanValue, 0))
GO
CREATE PROCEDURE BS_spPlanObjTmp_Save @ObjectID nvarchar(50), @SessionID nvarchar(50)
AS
    INSERT INTO BS_tblPlanObjTmp (SessionID, ObjectID) VALUES (@SessionID, @ObjectID)
GO
-- The plan with the lines staged under @SessionID in place of its old ones (lines without a code are left out).
CREATE PROCEDURE BS_spPlan_Save @MRowID nvarchar(50), @DocumentDate datetime, @MemoVN nvarchar(500), @MemoEG nvarchar(500), @BranchID nvarchar(50),
    @MQHY nvarchar(50), @MQHYID nvarchar(50), @ApplyID nvarchar(50), @iApp tinyint, @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM BS_tblPlan WHERE MRowID = @MRowID)
        INSERT INTO BS_tblPlan (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE BS_tblPlan SET DocumentDate = @DocumentDate, MemoVN = @MemoVN, MemoEG = @MemoEG, BranchID = @BranchID, MQHY = @MQHY,
        MQHYID = @MQHYID, ApplyID = @ApplyID, iApp = ISNULL(@iApp, 0)
    WHERE MRowID = @MRowID
    DELETE FROM BS_tblPlanGrp WHERE MRowID = @MRowID
    DELETE FROM BS_tblPlanKPI WHERE MRowID = @MRowID
    DELETE FROM BS_tblPlanObj WHERE MRowID = @MRowID
    INSERT INTO BS_tblPlanGrp (MRowID, GroupID, Ratio)
    SELECT @MRowID, GroupID, MAX(Ratio) FROM BS_tblPlanGrpTmp WHERE SessionID = @SessionID AND ISNULL(GroupID, '') <> '' GROUP BY GroupID
    INSERT INTO BS_tblPlanKPI (MRowID, KPIID, Ratio, PlanMark, PlanValue)
    SELECT @MRowID, KPIID, MAX(Ratio), MAX(PlanMark), MAX(PlanValue) FROM BS_tblPlanKPITmp WHERE SessionID = @SessionID AND ISNULL(KPIID, '') <> '' GROUP BY KPIID
    INSERT INTO BS_tblPlanObj (MRowID, ObjectID)
    SELECT DISTINCT @MRowID, ObjectID FROM BS_tblPlanObjTmp WHERE SessionID = @SessionID AND ISNULL(ObjectID, '') <> ''
    DELETE FROM BS_tblPlanGrpTmp WHERE SessionID = @SessionID
    DELETE FROM BS_tblPlanKPITmp WHERE SessionID = @SessionID
    DELETE FROM BS_tblPlanObjTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE BS_spPlan_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM BS_tblPlanGrp WHERE MRowID = @MRowID
    DELETE FROM BS_tblPlanKPI WHERE MRowID = @MRowID
    DELETE FROM BS_tblPlanObj WHERE MRowID = @MRowID
    DELETE FROM BS_tblPlan WHERE MRowID = @MRowID
END
GO
CREATE TABLE BS_tblResultRatioDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    DepartmentID nvarchar(50) NULL,
    KPIID nvarchar(50) NULL,
    ResultValue decimal(28, 4) NOT NULL DEFAULT 0,
    Ratio decimal(28, 4) NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE BS_spResultRatioDetailTmp_Save @KPIID nvarchar(50), @ResultValue decimal(28, 4), @Ratio decimal(28, 4), @SessionID nvarchar(50)
AS
    INSERT INTO BS_tblResultRatioDetailTmp (SessionID, KPIID, ResultValue, Ratio) VALUES (@SessionID, @KPIID, ISNULL(@ResultValue, 0), ISNULL(@Ratio, 0))
GO
CREATE PROCEDURE BS_spResultRatio_Save @MRowID nvarchar(50), @PeriodID nvarchar(7), @DepartmentID nvarchar(50), @BranchID nvarchar(50),
    @MemoVN nvarchar(500), @MemoEG nvarchar(500), @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM BS_tblResultRatio WHERE MRowID = @MRowID)
        INSERT INTO BS_tblResultRatio (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE BS_tblResultRatio SET PeriodID = @PeriodID, DepartmentID = @DepartmentID, BranchID = @BranchID, MemoVN = @MemoVN, MemoEG = @MemoEG
    WHERE MRowID = @MRowID
    DELETE FROM BS_tblResultRatioDetail WHERE MRowID = @MRowID
    INSERT INTO BS_tblResultRatioDetail (MRowID, KPIID, ResultValue, Ratio)
    SELECT @MRowID, KPIID, SUM(ResultValue), MAX(Ratio) FROM BS_tblResultRatioDetailTmp WHERE SessionID = @SessionID AND ISNULL(KPIID, '') <> '' GROUP BY KPIID
    DELETE FROM BS_tblResultRatioDetailTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE BS_spResultRatio_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM BS_tblResultRatioDetail WHERE MRowID = @MRowID
    DELETE FROM BS_tblResultRatio WHERE MRowID = @MRowID
END
GO
-- The results read from the sheet BSZ9 (029 BS_frmResultRatioImp: DepartmentID, KPIID, ResultValue, Ratio a line), which
-- JS_frmImport loads into z<OutputName>_BSZ9.
CREATE PROCEDURE BS_spResultRatioImp_Load @OutputName nvarchar(100)
AS
    EXEC ('SELECT S.DepartmentID, D.DepartmentName, S.KPIID, K.KPIName, K.UMName, S.ResultValue, S.Ratio FROM [z' + @OutputName + '_BSZ9] S '
        + 'LEFT JOIN AP_tblDepartmentList D ON D.DepartmentID = S.DepartmentID LEFT JOIN BS_tblKPIList K ON K.KPIID = S.KPIID '
        + 'WHERE ISNULL(S.KPIID, '''') <> '''' ORDER BY S.DepartmentID, S.KPIID')
GO
-- The sheet's lines become the results of the period for each of its departments in the branch, in place of the
-- lines those results held; they are staged with their department.
CREATE PROCEDURE BS_spResultRatioImp_Save @PeriodID nvarchar(7), @BranchID nvarchar(50), @CreatorID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @SessionID nvarchar(50)
    SET @SessionID = CONVERT(nvarchar(50), NEWID())
    EXEC ('INSERT INTO BS_tblResultRatioDetailTmp (SessionID, DepartmentID, KPIID, ResultValue, Ratio) SELECT ''' + @SessionID
        + ''', S.DepartmentID, S.KPIID, ISNULL(S.ResultValue, 0), ISNULL(S.Ratio, 0) FROM [z' + @OutputName + '_BSZ9] S '
        + 'WHERE ISNULL(S.KPIID, '''') <> '''' AND ISNULL(S.DepartmentID, '''') <> ''''')
    INSERT INTO BS_tblResultRatio (MRowID, PeriodID, DepartmentID, BranchID, CreatorID)
    SELECT CONVERT(nvarchar(50), NEWID()), @PeriodID, D.DepartmentID, @BranchID, @CreatorID
    FROM (SELECT DISTINCT DepartmentID FROM BS_tblResultRatioDetailTmp WHERE SessionID = @SessionID) D
    WHERE NOT EXISTS (SELECT 1 FROM BS_tblResultRatio R WHERE R.PeriodID = @PeriodID AND R.BranchID = @BranchID AND R.DepartmentID = D.DepartmentID)
    DELETE FROM BS_tblResultRatioDetail WHERE MRowID IN (SELECT R.MRowID FROM BS_tblResultRatio R WHERE R.PeriodID = @PeriodID
        AND R.BranchID = @BranchID AND R.DepartmentID IN (SELECT DepartmentID FROM BS_tblResultRatioDetailTmp WHERE SessionID = @SessionID))
    INSERT INTO BS_tblResultRatioDetail (MRowID, KPIID, ResultValue, Ratio)
    SELECT R.MRowID, T.KPIID, SUM(T.ResultValue), MAX(T.Ratio) FROM BS_tblResultRatio R INNER JOIN BS_tblResultRatioDetailTmp T
        ON T.SessionID = @SessionID AND T.DepartmentID = R.DepartmentID WHERE R.PeriodID = @PeriodID AND R.BranchID = @BranchID GROUP BY R.MRowID, T.KPIID
    DELETE FROM BS_tblResultRatioDetailTmp WHERE SessionID = @SessionID
END
GO
