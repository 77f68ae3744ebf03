-- MZ: costing (012): the period data the costing runs read (work in progress, unit norms, standard factors, planned
-- costs), each by period, branch and item (MZ_frmPeriodData); the runs and reports are filled by procedures.
CREATE TABLE MZ_tblUnFinished (
    PeriodID nvarchar(7) NOT NULL,
    BranchID nvarchar(50) NOT NULL,
    ItemID nvarchar(50) NOT NULL,
    JobID nvarchar(50) NOT NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    Ratio decimal(28, 4) NOT NULL DEFAULT 0,
    Amount decimal(28, 4) NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE(),
    PRIMARY KEY (PeriodID, BranchID, ItemID, JobID)
)
GO
CREATE TABLE MZ_tblUnitNorm (
    PeriodID nvarchar(7) NOT NULL,
    BranchID nvarchar(50) NOT NULL,
    ItemID nvarchar(50) NOT NULL,
    Amount621 decimal(28, 4) NOT NULL DEFAULT 0,
    Amount622 decimal(28, 4) NOT NULL DEFAULT 0,
    Amount627 decimal(28, 4) NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE(),
    PRIMARY KEY (PeriodID, BranchID, ItemID)
)
GO
CREATE TABLE MZ_tblStdFactor (
    PeriodID nvarchar(7) NOT NULL,
    BranchID nvarchar(50) NOT NULL,
    ItemID nvarchar(50) NOT NULL,
    JobID nvarchar(50) NOT NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE(),
    PRIMARY KEY (PeriodID, BranchID, ItemID, JobID)
)
GO
CREATE TABLE MZ_tblRatioZ (
    PeriodID nvarchar(7) NOT NULL,
    BranchID nvarchar(50) NOT NULL,
    ItemID nvarchar(50) NOT NULL,
    JobID nvarchar(50) NOT NULL,
    Amount decimal(28, 4) NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE(),
    PRIMARY KEY (PeriodID, BranchID, ItemID, JobID)
)
GO
-- The rows of a period and branch, with the item's and job's names.
CREATE PROCEDURE MZ_spUnFinished_Load @PeriodID nvarchar(7), @BranchID nvarchar(50)
AS
    SELECT U.ItemID, I.ItemName, U.JobID, J.JobName, U.InvQty, U.Ratio, U.Amount
    FROM MZ_tblUnFinished U LEFT JOIN CF_tblItemList I ON I.ItemID = U.ItemID LEFT JOIN CF_tblJobList J ON J.JobID = U.JobID
    WHERE (U.PeriodID = @PeriodID) AND (U.BranchID = @BranchID) ORDER BY U.ItemID
GO
CREATE PROCEDURE MZ_spUnitNorm_Load @PeriodID nvarchar(7), @BranchID nvarchar(50)
AS
    SELECT U.ItemID, I.ItemName, U.Amount621, U.Amount622, U.Amount627
    FROM MZ_tblUnitNorm U LEFT JOIN CF_tblItemList I ON I.ItemID = U.ItemID
    WHERE (U.PeriodID = @PeriodID) AND (U.BranchID = @BranchID) ORDER BY U.ItemID
GO
CREATE PROCEDURE MZ_spStdFactor_Load @PeriodID nvarchar(7), @BranchID nvarchar(50)
AS
    SELECT U.ItemID, I.ItemName, U.JobID, J.JobName, U.Factor
    FROM MZ_tblStdFactor U LEFT JOIN CF_tblItemList I ON I.ItemID = U.ItemID LEFT JOIN CF_tblJobList J ON J.JobID = U.JobID
    WHERE (U.PeriodID = @PeriodID) AND (U.BranchID = @BranchID) ORDER BY U.ItemID
GO
CREATE PROCEDURE MZ_spRatioZ_Load @PeriodID nvarchar(7), @BranchID nvarchar(50)
AS
    SELECT U.ItemID, I.ItemName, U.JobID, J.JobName, U.Amount
    FROM MZ_tblRatioZ U LEFT JOIN CF_tblItemList I ON I.ItemID = U.ItemID LEFT JOIN CF_tblJobList J ON J.JobID = U.JobID
    WHERE (U.PeriodID = @PeriodID) AND (U.BranchID = @BranchID) ORDER BY U.ItemID
GO
