-- HT: time keeping (030): the entry documents of HT_frmEntry (a header by date, branch and department; lines by
-- employee and/or item), piece-rate prices, the periods' HR dates, leave by seniority.
-- Each document's lines come back with the employee's and item's names; its Find lists the documents of the session's
-- branches and departments (JS_Session.Save12).
CREATE TABLE HT_tblItemTimeT (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    WorkDate nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    Memo nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HT_tblItemTimeTDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    EmpRowID nvarchar(50) NULL,
    WorkDay decimal(28, 4) NOT NULL DEFAULT 0,
    WorkHour decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE HT_spItemTimeT_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM HT_tblItemTimeT P' + dbo.AP_fWhere(@Where, '',
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'') AND (ISNULL(P.DepartmentID, '''') = '''' OR P.DepartmentID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''DepartmentID''))')
        + ' ORDER BY P.WorkDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HT_spItemTimeTDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName FROM HT_tblItemTimeTDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE HT_tblItemTimeS (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    WorkDate nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    Memo nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HT_tblItemTimeSDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    EmpRowID nvarchar(50) NULL,
    WorkDay decimal(28, 4) NOT NULL DEFAULT 0,
    WorkHour decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE HT_spItemTimeS_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM HT_tblItemTimeS P' + dbo.AP_fWhere(@Where, '',
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'') AND (ISNULL(P.DepartmentID, '''') = '''' OR P.DepartmentID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''DepartmentID''))')
        + ' ORDER BY P.WorkDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HT_spItemTimeSDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName FROM HT_tblItemTimeSDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE HT_tblItemTimeC (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    WorkDate nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    Memo nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HT_tblItemTimeCDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    EmpRowID nvarchar(50) NULL,
    WorkDay decimal(28, 4) NOT NULL DEFAULT 0,
    WorkHour decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE HT_spItemTimeC_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM HT_tblItemTimeC P' + dbo.AP_fWhere(@Where, '',
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'') AND (ISNULL(P.DepartmentID, '''') = '''' OR P.DepartmentID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''DepartmentID''))')
        + ' ORDER BY P.WorkDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HT_spItemTimeCDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName FROM HT_tblItemTimeCDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE HT_tblItemGroup (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    WorkDate nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    Memo nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HT_tblItemGroupDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    EmpRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    Quantity decimal(28, 4) NOT NULL DEFAULT 0,
    SkilledRate decimal(28, 4) NOT NULL DEFAULT 0,
    BonusRate decimal(28, 4) NOT NULL DEFAULT 0,
    AbcRate decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE HT_spItemGroup_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM HT_tblItemGroup P' + dbo.AP_fWhere(@Where, '',
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'') AND (ISNULL(P.DepartmentID, '''') = '''' OR P.DepartmentID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''DepartmentID''))')
        + ' ORDER BY P.WorkDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HT_spItemGroupDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName, I.ItemName, I.InvUMID FROM HT_tblItemGroupDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE HT_tblItemPrivate (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    WorkDate nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    Memo nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HT_tblItemPrivateDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    EmpRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    Quantity decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE HT_spItemPrivate_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM HT_tblItemPrivate P' + dbo.AP_fWhere(@Where, '',
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'') AND (ISNULL(P.DepartmentID, '''') = '''' OR P.DepartmentID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''DepartmentID''))')
        + ' ORDER BY P.WorkDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HT_spItemPrivateDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName, I.ItemName, I.InvUMID FROM HT_tblItemPrivateDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE HT_tblItemPeriod (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    WorkDate nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    Memo nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HT_tblItemPeriodDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    Quantity decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE HT_spItemPeriod_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM HT_tblItemPeriod P' + dbo.AP_fWhere(@Where, '',
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'') AND (ISNULL(P.DepartmentID, '''') = '''' OR P.DepartmentID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''DepartmentID''))')
        + ' ORDER BY P.WorkDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HT_spItemPeriodDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID FROM HT_tblItemPeriodDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE HT_tblItemManager (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    WorkDate nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    Memo nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HT_tblItemManagerDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    EmpRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE HT_spItemManager_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM HT_tblItemManager P' + dbo.AP_fWhere(@Where, '',
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'') AND (ISNULL(P.DepartmentID, '''') = '''' OR P.DepartmentID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''DepartmentID''))')
        + ' ORDER BY P.WorkDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HT_spItemManagerDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName, I.ItemName, I.InvUMID FROM HT_tblItemManagerDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE HT_tblEmployeeRate (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    WorkDate nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    Memo nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HT_tblEmployeeRateDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    EmpRowID nvarchar(50) NULL,
    SkilledRate decimal(28, 4) NOT NULL DEFAULT 0,
    BonusRate decimal(28, 4) NOT NULL DEFAULT 0,
    AbcRate decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE HT_spEmployeeRate_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM HT_tblEmployeeRate P' + dbo.AP_fWhere(@Where, '',
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'') AND (ISNULL(P.DepartmentID, '''') = '''' OR P.DepartmentID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''DepartmentID''))')
        + ' ORDER BY P.WorkDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HT_spEmployeeRateDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName FROM HT_tblEmployeeRateDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE HT_tblTimeSheet (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    WorkDate nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    Memo nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HT_tblTimeSheetDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    EmpRowID nvarchar(50) NULL,
    WorkDay decimal(28, 4) NOT NULL DEFAULT 0,
    WorkHour decimal(28, 4) NOT NULL DEFAULT 0,
    OTHour decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE HT_spTimeSheet_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM HT_tblTimeSheet P' + dbo.AP_fWhere(@Where, '',
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'') AND (ISNULL(P.DepartmentID, '''') = '''' OR P.DepartmentID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''DepartmentID''))')
        + ' ORDER BY P.WorkDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HT_spTimeSheetDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName FROM HT_tblTimeSheetDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE HT_tblTimeLateEarly (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    WorkDate nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    Memo nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HT_tblTimeLateEarlyDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    EmpRowID nvarchar(50) NULL,
    LateMinute decimal(28, 4) NOT NULL DEFAULT 0,
    EarlyMinute decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE HT_spTimeLateEarly_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM HT_tblTimeLateEarly P' + dbo.AP_fWhere(@Where, '',
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'') AND (ISNULL(P.DepartmentID, '''') = '''' OR P.DepartmentID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''DepartmentID''))')
        + ' ORDER BY P.WorkDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HT_spTimeLateEarlyDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName FROM HT_tblTimeLateEarlyDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE HT_tblTimeDayOff (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    WorkDate nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    Memo nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HT_tblTimeDayOffDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    EmpRowID nvarchar(50) NULL,
    Date1 datetime NULL,
    Date2 datetime NULL,
    ExceptionID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE HT_spTimeDayOff_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM HT_tblTimeDayOff P' + dbo.AP_fWhere(@Where, '',
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'') AND (ISNULL(P.DepartmentID, '''') = '''' OR P.DepartmentID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''DepartmentID''))')
        + ' ORDER BY P.WorkDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HT_spTimeDayOffDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName FROM HT_tblTimeDayOffDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE HT_tblShiftDefault (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    WorkDate nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    Memo nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HT_tblShiftDefaultDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    EmpRowID nvarchar(50) NULL,
    ShiftID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE HT_spShiftDefault_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM HT_tblShiftDefault P' + dbo.AP_fWhere(@Where, '',
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'') AND (ISNULL(P.DepartmentID, '''') = '''' OR P.DepartmentID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''DepartmentID''))')
        + ' ORDER BY P.WorkDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HT_spShiftDefaultDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName FROM HT_tblShiftDefaultDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE HT_tblShiftRegister (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    WorkDate nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    Memo nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HT_tblShiftRegisterDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    EmpRowID nvarchar(50) NULL,
    Date1 datetime NULL,
    Date2 datetime NULL,
    ShiftID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE HT_spShiftRegister_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM HT_tblShiftRegister P' + dbo.AP_fWhere(@Where, '',
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'') AND (ISNULL(P.DepartmentID, '''') = '''' OR P.DepartmentID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''DepartmentID''))')
        + ' ORDER BY P.WorkDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HT_spShiftRegisterDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName FROM HT_tblShiftRegisterDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE HT_tblTimeOffRegister (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    WorkDate nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    Memo nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HT_tblTimeOffRegisterDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    EmpRowID nvarchar(50) NULL,
    Date1 datetime NULL,
    Date2 datetime NULL,
    OffHour decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE HT_spTimeOffRegister_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM HT_tblTimeOffRegister P' + dbo.AP_fWhere(@Where, '',
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'') AND (ISNULL(P.DepartmentID, '''') = '''' OR P.DepartmentID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''DepartmentID''))')
        + ' ORDER BY P.WorkDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HT_spTimeOffRegisterDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName FROM HT_tblTimeOffRegisterDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE HT_tblVacationLicenseAdj (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    WorkDate nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    Memo nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HT_tblVacationLicenseAdjDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    EmpRowID nvarchar(50) NULL,
    DayAdj decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE HT_spVacationLicenseAdj_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM HT_tblVacationLicenseAdj P' + dbo.AP_fWhere(@Where, '',
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'') AND (ISNULL(P.DepartmentID, '''') = '''' OR P.DepartmentID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''DepartmentID''))')
        + ' ORDER BY P.WorkDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HT_spVacationLicenseAdjDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName FROM HT_tblVacationLicenseAdjDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE HT_tblVacationLicenseMaster (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    WorkDate nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    Memo nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HT_tblVacationLicenseMasterDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    EmpRowID nvarchar(50) NULL,
    DayYear decimal(28, 4) NOT NULL DEFAULT 0,
    DaySeniority decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE HT_spVacationLicenseMaster_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM HT_tblVacationLicenseMaster P' + dbo.AP_fWhere(@Where, '',
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'') AND (ISNULL(P.DepartmentID, '''') = '''' OR P.DepartmentID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''DepartmentID''))')
        + ' ORDER BY P.WorkDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HT_spVacationLicenseMasterDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, E.EmployeeID, E.EmployeeName FROM HT_tblVacationLicenseMasterDetail D LEFT JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Piece-rate prices (TPP) for a range of periods; aliases P (price list) and B (the session's branch rows).
CREATE TABLE HT_tblItemPrice (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    PriceDate datetime NULL,
    PriceName nvarchar(250) NULL,
    PeriodID1 nvarchar(7) NULL,
    PeriodID2 nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    IsLocked bit NOT NULL DEFAULT 0,
    iApp tinyint NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE HT_tblItemPriceDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    MachineID nvarchar(50) NULL,
    StageID nvarchar(50) NULL,
    AbcID nvarchar(50) NULL,
    Quantity decimal(28, 4) NOT NULL DEFAULT 0,
    PriceOH decimal(28, 4) NOT NULL DEFAULT 0,
    PriceOT decimal(28, 4) NOT NULL DEFAULT 0,
    PriceON decimal(28, 4) NOT NULL DEFAULT 0,
    PriceOW decimal(28, 4) NOT NULL DEFAULT 0,
    PriceSN decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE HT_spItemPrice_Find @SessionID nvarchar(50), @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.*, B.IsRead, B.IsWrite FROM HT_tblItemPrice P INNER JOIN AP_tblSessionList B ON B.SessionID = @SessionID AND B.CFID = ''BranchID'' '
        + 'AND B.CodeID = P.BranchID' + dbo.AP_fWhere(@Where1, @Where2, '') + ' ORDER BY P.PriceDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE HT_spItemPriceDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID FROM HT_tblItemPriceDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Leave days added by seniority (years) for a job title (TVS).
CREATE TABLE HT_tblVacationLicenseSeniority (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    JobTitleID nvarchar(50) NULL,
    Seniority decimal(28, 4) NOT NULL DEFAULT 0,
    DayAdd decimal(28, 4) NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE HT_spVacationLicenseSeniority_Load @JobTitleID nvarchar(50)
AS
    SELECT RowID, Seniority, DayAdd FROM HT_tblVacationLicenseSeniority WHERE (JobTitleID = @JobTitleID) ORDER BY Seniority
GO
