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
