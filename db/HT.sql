-- HT: time keeping (030): the entry documents of HT_frmEntry (a header by date, branch and department; lines by
-- employee and/or item), piece-rate prices, the periods' HR dates, leave by seniority.
-- Each document's lines come back with the employee's and item's names; its Find lists the documents of the session's
-- branches and departments (JS_Session.Save12).
CREATE TABLE HT_tblItemTimeT (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    WorkDate datetime NULL,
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
    WorkDate datetime NULL,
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
    WorkDate datetime NULL,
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
    WorkDate datetime NULL,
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
    WorkDate datetime NULL,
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
    WorkDate datetime NULL,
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
    WorkDate datetime NULL,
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
    WorkDate datetime NULL,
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
    WorkDate datetime NULL,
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
    WorkDate datetime NULL,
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
    WorkDate datetime NULL,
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
    WorkDate datetime NULL,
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
    WorkDate datetime NULL,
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
    WorkDate datetime NULL,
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
    WorkDate datetime NULL,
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
    WorkDate datetime NULL,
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
------------------------------------------------------------------------------------------------------------------------
-- Saving the entry documents of HT_frmEntry: each screen stages its rows under @SessionID (SPName & "DetailTmp_Save"),
-- then SPName_Save writes the header and makes the staged rows its lines; SPName_Del removes both.
------------------------------------------------------------------------------------------------------------------------
CREATE TABLE HT_tblEntryDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    SRowID nvarchar(50) NULL,
    iRow int NOT NULL DEFAULT 0,
    EmpRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    WorkDay decimal(28, 4) NULL,
    WorkHour decimal(28, 4) NULL,
    OTHour decimal(28, 4) NULL,
    Quantity decimal(28, 4) NULL,
    SkilledRate decimal(28, 4) NULL,
    BonusRate decimal(28, 4) NULL,
    AbcRate decimal(28, 4) NULL,
    LateMinute decimal(28, 4) NULL,
    EarlyMinute decimal(28, 4) NULL,
    OffHour decimal(28, 4) NULL,
    DayAdj decimal(28, 4) NULL,
    DayYear decimal(28, 4) NULL,
    DaySeniority decimal(28, 4) NULL,
    Date1 datetime NULL,
    Date2 datetime NULL,
    ExceptionID nvarchar(50) NULL,
    ShiftID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL
)
GO
-- The document @MRowID of header table @Table (its lines in @Table + 'Detail', columns @Fields) from the rows staged under
-- @SessionID; without a period, the period of the work date.
CREATE PROCEDURE HT_spEntry_Save @Table nvarchar(100), @Fields nvarchar(500), @MRowID nvarchar(50), @WorkDate datetime, @PeriodID nvarchar(7),
    @BranchID nvarchar(50), @DepartmentID nvarchar(50), @Memo nvarchar(500), @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    IF ISNULL(@PeriodID, '') = '' SELECT TOP 1 @PeriodID = PeriodID FROM AP_tblPeriodList WHERE @WorkDate BETWEEN Date1 AND Date2
    SET @SQL = 'DELETE FROM ' + @Table + ' WHERE MRowID = @MRowID '
        + 'INSERT INTO ' + @Table + ' (MRowID, WorkDate, PeriodID, BranchID, DepartmentID, Memo, CreatorID) '
        + 'VALUES (@MRowID, @WorkDate, @PeriodID, @BranchID, @DepartmentID, @Memo, @CreatorID) '
        + 'DELETE FROM ' + @Table + 'Detail WHERE MRowID = @MRowID '
        + 'INSERT INTO ' + @Table + 'Detail (RowID, MRowID, iRow, ' + @Fields + ') '
        + 'SELECT ISNULL(NULLIF(SRowID, ''''), CONVERT(nvarchar(50), NEWID())), @MRowID, iRow, ' + @Fields
        + ' FROM HT_tblEntryDetailTmp WHERE SessionID = @SessionID'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50), @WorkDate datetime, @PeriodID nvarchar(7), @BranchID nvarchar(50), @DepartmentID nvarchar(50), @Memo nvarchar(500), @CreatorID nvarchar(50), @SessionID nvarchar(50)',
        @MRowID = @MRowID, @WorkDate = @WorkDate, @PeriodID = @PeriodID, @BranchID = @BranchID, @DepartmentID = @DepartmentID, @Memo = @Memo,
        @CreatorID = @CreatorID, @SessionID = @SessionID
    DELETE FROM HT_tblEntryDetailTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE HT_spEntry_Del @Table nvarchar(100), @MRowID nvarchar(50)
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'DELETE FROM ' + @Table + 'Detail WHERE MRowID = @MRowID DELETE FROM ' + @Table + ' WHERE MRowID = @MRowID'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @MRowID
END
GO
CREATE PROCEDURE HT_spItemTimeTDetailTmp_Save @SRowID nvarchar(50), @EmpRowID nvarchar(50), @WorkDay decimal(28, 4), @WorkHour decimal(28, 4), @Remarks nvarchar(500),
    @SessionID nvarchar(50)
AS
    INSERT INTO HT_tblEntryDetailTmp (SessionID, SRowID, iRow, EmpRowID, WorkDay, WorkHour, Remarks)
    SELECT @SessionID, @SRowID, COUNT(*) + 1, @EmpRowID, ISNULL(@WorkDay, 0), ISNULL(@WorkHour, 0), @Remarks FROM HT_tblEntryDetailTmp WHERE SessionID = @SessionID
GO
CREATE PROCEDURE HT_spItemTimeT_Save @MRowID nvarchar(50), @WorkDate datetime, @PeriodID nvarchar(7), @BranchID nvarchar(50), @DepartmentID nvarchar(50), @Memo nvarchar(500),
    @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
    EXEC HT_spEntry_Save 'HT_tblItemTimeT', 'EmpRowID, WorkDay, WorkHour, Remarks', @MRowID, @WorkDate, @PeriodID, @BranchID, @DepartmentID, @Memo, @CreatorID, @SessionID
GO
CREATE PROCEDURE HT_spItemTimeT_Del @MRowID nvarchar(50)
AS
    EXEC HT_spEntry_Del 'HT_tblItemTimeT', @MRowID
GO
CREATE PROCEDURE HT_spItemTimeSDetailTmp_Save @SRowID nvarchar(50), @EmpRowID nvarchar(50), @WorkDay decimal(28, 4), @WorkHour decimal(28, 4), @Remarks nvarchar(500),
    @SessionID nvarchar(50)
AS
    INSERT INTO HT_tblEntryDetailTmp (SessionID, SRowID, iRow, EmpRowID, WorkDay, WorkHour, Remarks)
    SELECT @SessionID, @SRowID, COUNT(*) + 1, @EmpRowID, ISNULL(@WorkDay, 0), ISNULL(@WorkHour, 0), @Remarks FROM HT_tblEntryDetailTmp WHERE SessionID = @SessionID
GO
CREATE PROCEDURE HT_spItemTimeS_Save @MRowID nvarchar(50), @WorkDate datetime, @PeriodID nvarchar(7), @BranchID nvarchar(50), @DepartmentID nvarchar(50), @Memo nvarchar(500),
    @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
    EXEC HT_spEntry_Save 'HT_tblItemTimeS', 'EmpRowID, WorkDay, WorkHour, Remarks', @MRowID, @WorkDate, @PeriodID, @BranchID, @DepartmentID, @Memo, @CreatorID, @SessionID
GO
CREATE PROCEDURE HT_spItemTimeS_Del @MRowID nvarchar(50)
AS
    EXEC HT_spEntry_Del 'HT_tblItemTimeS', @MRowID
GO
CREATE PROCEDURE HT_spItemTimeCDetailTmp_Save @SRowID nvarchar(50), @EmpRowID nvarchar(50), @WorkDay decimal(28, 4), @WorkHour decimal(28, 4), @Remarks nvarchar(500),
    @SessionID nvarchar(50)
AS
    INSERT INTO HT_tblEntryDetailTmp (SessionID, SRowID, iRow, EmpRowID, WorkDay, WorkHour, Remarks)
    SELECT @SessionID, @SRowID, COUNT(*) + 1, @EmpRowID, ISNULL(@WorkDay, 0), ISNULL(@WorkHour, 0), @Remarks FROM HT_tblEntryDetailTmp WHERE SessionID = @SessionID
GO
CREATE PROCEDURE HT_spItemTimeC_Save @MRowID nvarchar(50), @WorkDate datetime, @PeriodID nvarchar(7), @BranchID nvarchar(50), @DepartmentID nvarchar(50), @Memo nvarchar(500),
    @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
    EXEC HT_spEntry_Save 'HT_tblItemTimeC', 'EmpRowID, WorkDay, WorkHour, Remarks', @MRowID, @WorkDate, @PeriodID, @BranchID, @DepartmentID, @Memo, @CreatorID, @SessionID
GO
CREATE PROCEDURE HT_spItemTimeC_Del @MRowID nvarchar(50)
AS
    EXEC HT_spEntry_Del 'HT_tblItemTimeC', @MRowID
GO
CREATE PROCEDURE HT_spItemGroupDetailTmp_Save @SRowID nvarchar(50), @EmpRowID nvarchar(50), @ItemID nvarchar(50), @Quantity decimal(28, 4), @SkilledRate decimal(28, 4), @BonusRate decimal(28, 4), @AbcRate decimal(28, 4), @Remarks nvarchar(500),
    @SessionID nvarchar(50)
AS
    INSERT INTO HT_tblEntryDetailTmp (SessionID, SRowID, iRow, EmpRowID, ItemID, Quantity, SkilledRate, BonusRate, AbcRate, Remarks)
    SELECT @SessionID, @SRowID, COUNT(*) + 1, @EmpRowID, @ItemID, ISNULL(@Quantity, 0), ISNULL(@SkilledRate, 0), ISNULL(@BonusRate, 0), ISNULL(@AbcRate, 0), @Remarks FROM HT_tblEntryDetailTmp WHERE SessionID = @SessionID
GO
CREATE PROCEDURE HT_spItemGroup_Save @MRowID nvarchar(50), @WorkDate datetime, @PeriodID nvarchar(7), @BranchID nvarchar(50), @DepartmentID nvarchar(50), @Memo nvarchar(500),
    @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
    EXEC HT_spEntry_Save 'HT_tblItemGroup', 'EmpRowID, ItemID, Quantity, SkilledRate, BonusRate, AbcRate, Remarks', @MRowID, @WorkDate, @PeriodID, @BranchID, @DepartmentID, @Memo, @CreatorID, @SessionID
GO
CREATE PROCEDURE HT_spItemGroup_Del @MRowID nvarchar(50)
AS
    EXEC HT_spEntry_Del 'HT_tblItemGroup', @MRowID
GO
CREATE PROCEDURE HT_spItemPrivateDetailTmp_Save @SRowID nvarchar(50), @EmpRowID nvarchar(50), @ItemID nvarchar(50), @Quantity decimal(28, 4), @Remarks nvarchar(500),
    @SessionID nvarchar(50)
AS
    INSERT INTO HT_tblEntryDetailTmp (SessionID, SRowID, iRow, EmpRowID, ItemID, Quantity, Remarks)
    SELECT @SessionID, @SRowID, COUNT(*) + 1, @EmpRowID, @ItemID, ISNULL(@Quantity, 0), @Remarks FROM HT_tblEntryDetailTmp WHERE SessionID = @SessionID
GO
CREATE PROCEDURE HT_spItemPrivate_Save @MRowID nvarchar(50), @WorkDate datetime, @PeriodID nvarchar(7), @BranchID nvarchar(50), @DepartmentID nvarchar(50), @Memo nvarchar(500),
    @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
    EXEC HT_spEntry_Save 'HT_tblItemPrivate', 'EmpRowID, ItemID, Quantity, Remarks', @MRowID, @WorkDate, @PeriodID, @BranchID, @DepartmentID, @Memo, @CreatorID, @SessionID
GO
CREATE PROCEDURE HT_spItemPrivate_Del @MRowID nvarchar(50)
AS
    EXEC HT_spEntry_Del 'HT_tblItemPrivate', @MRowID
GO
CREATE PROCEDURE HT_spItemPeriodDetailTmp_Save @SRowID nvarchar(50), @ItemID nvarchar(50), @Quantity decimal(28, 4), @Remarks nvarchar(500),
    @SessionID nvarchar(50)
AS
    INSERT INTO HT_tblEntryDetailTmp (SessionID, SRowID, iRow, ItemID, Quantity, Remarks)
    SELECT @SessionID, @SRowID, COUNT(*) + 1, @ItemID, ISNULL(@Quantity, 0), @Remarks FROM HT_tblEntryDetailTmp WHERE SessionID = @SessionID
GO
CREATE PROCEDURE HT_spItemPeriod_Save @MRowID nvarchar(50), @WorkDate datetime, @PeriodID nvarchar(7), @BranchID nvarchar(50), @DepartmentID nvarchar(50), @Memo nvarchar(500),
    @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
    EXEC HT_spEntry_Save 'HT_tblItemPeriod', 'ItemID, Quantity, Remarks', @MRowID, @WorkDate, @PeriodID, @BranchID, @DepartmentID, @Memo, @CreatorID, @SessionID
GO
CREATE PROCEDURE HT_spItemPeriod_Del @MRowID nvarchar(50)
AS
    EXEC HT_spEntry_Del 'HT_tblItemPeriod', @MRowID
GO
CREATE PROCEDURE HT_spItemManagerDetailTmp_Save @SRowID nvarchar(50), @EmpRowID nvarchar(50), @ItemID nvarchar(50), @Remarks nvarchar(500),
    @SessionID nvarchar(50)
AS
    INSERT INTO HT_tblEntryDetailTmp (SessionID, SRowID, iRow, EmpRowID, ItemID, Remarks)
    SELECT @SessionID, @SRowID, COUNT(*) + 1, @EmpRowID, @ItemID, @Remarks FROM HT_tblEntryDetailTmp WHERE SessionID = @SessionID
GO
CREATE PROCEDURE HT_spItemManager_Save @MRowID nvarchar(50), @WorkDate datetime, @BranchID nvarchar(50), @DepartmentID nvarchar(50), @Memo nvarchar(500),
    @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
    EXEC HT_spEntry_Save 'HT_tblItemManager', 'EmpRowID, ItemID, Remarks', @MRowID, @WorkDate, NULL, @BranchID, @DepartmentID, @Memo, @CreatorID, @SessionID
GO
CREATE PROCEDURE HT_spItemManager_Del @MRowID nvarchar(50)
AS
    EXEC HT_spEntry_Del 'HT_tblItemManager', @MRowID
GO
CREATE PROCEDURE HT_spEmployeeRateDetailTmp_Save @SRowID nvarchar(50), @EmpRowID nvarchar(50), @SkilledRate decimal(28, 4), @BonusRate decimal(28, 4), @AbcRate decimal(28, 4), @Remarks nvarchar(500),
    @SessionID nvarchar(50)
AS
    INSERT INTO HT_tblEntryDetailTmp (SessionID, SRowID, iRow, EmpRowID, SkilledRate, BonusRate, AbcRate, Remarks)
    SELECT @SessionID, @SRowID, COUNT(*) + 1, @EmpRowID, ISNULL(@SkilledRate, 0), ISNULL(@BonusRate, 0), ISNULL(@AbcRate, 0), @Remarks FROM HT_tblEntryDetailTmp WHERE SessionID = @SessionID
GO
CREATE PROCEDURE HT_spEmployeeRate_Save @MRowID nvarchar(50), @WorkDate datetime, @PeriodID nvarchar(7), @BranchID nvarchar(50), @DepartmentID nvarchar(50), @Memo nvarchar(500),
    @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
    EXEC HT_spEntry_Save 'HT_tblEmployeeRate', 'EmpRowID, SkilledRate, BonusRate, AbcRate, Remarks', @MRowID, @WorkDate, @PeriodID, @BranchID, @DepartmentID, @Memo, @CreatorID, @SessionID
GO
CREATE PROCEDURE HT_spEmployeeRate_Del @MRowID nvarchar(50)
AS
    EXEC HT_spEntry_Del 'HT_tblEmployeeRate', @MRowID
GO
CREATE PROCEDURE HT_spTimeSheetDetailTmp_Save @SRowID nvarchar(50), @EmpRowID nvarchar(50), @WorkDay decimal(28, 4), @WorkHour decimal(28, 4), @OTHour decimal(28, 4), @Remarks nvarchar(500),
    @SessionID nvarchar(50)
AS
    INSERT INTO HT_tblEntryDetailTmp (SessionID, SRowID, iRow, EmpRowID, WorkDay, WorkHour, OTHour, Remarks)
    SELECT @SessionID, @SRowID, COUNT(*) + 1, @EmpRowID, ISNULL(@WorkDay, 0), ISNULL(@WorkHour, 0), ISNULL(@OTHour, 0), @Remarks FROM HT_tblEntryDetailTmp WHERE SessionID = @SessionID
GO
CREATE PROCEDURE HT_spTimeSheet_Save @MRowID nvarchar(50), @WorkDate datetime, @PeriodID nvarchar(7), @BranchID nvarchar(50), @DepartmentID nvarchar(50), @Memo nvarchar(500),
    @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
    EXEC HT_spEntry_Save 'HT_tblTimeSheet', 'EmpRowID, WorkDay, WorkHour, OTHour, Remarks', @MRowID, @WorkDate, @PeriodID, @BranchID, @DepartmentID, @Memo, @CreatorID, @SessionID
GO
CREATE PROCEDURE HT_spTimeSheet_Del @MRowID nvarchar(50)
AS
    EXEC HT_spEntry_Del 'HT_tblTimeSheet', @MRowID
GO
CREATE PROCEDURE HT_spTimeLateEarlyDetailTmp_Save @SRowID nvarchar(50), @EmpRowID nvarchar(50), @LateMinute decimal(28, 4), @EarlyMinute decimal(28, 4), @Remarks nvarchar(500),
    @SessionID nvarchar(50)
AS
    INSERT INTO HT_tblEntryDetailTmp (SessionID, SRowID, iRow, EmpRowID, LateMinute, EarlyMinute, Remarks)
    SELECT @SessionID, @SRowID, COUNT(*) + 1, @EmpRowID, ISNULL(@LateMinute, 0), ISNULL(@EarlyMinute, 0), @Remarks FROM HT_tblEntryDetailTmp WHERE SessionID = @SessionID
GO
CREATE PROCEDURE HT_spTimeLateEarly_Save @MRowID nvarchar(50), @WorkDate datetime, @PeriodID nvarchar(7), @BranchID nvarchar(50), @DepartmentID nvarchar(50), @Memo nvarchar(500),
    @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
    EXEC HT_spEntry_Save 'HT_tblTimeLateEarly', 'EmpRowID, LateMinute, EarlyMinute, Remarks', @MRowID, @WorkDate, @PeriodID, @BranchID, @DepartmentID, @Memo, @CreatorID, @SessionID
GO
CREATE PROCEDURE HT_spTimeLateEarly_Del @MRowID nvarchar(50)
AS
    EXEC HT_spEntry_Del 'HT_tblTimeLateEarly', @MRowID
GO
CREATE PROCEDURE HT_spTimeDayOffDetailTmp_Save @SRowID nvarchar(50), @EmpRowID nvarchar(50), @Date1 datetime, @Date2 datetime, @ExceptionID nvarchar(50), @Remarks nvarchar(500),
    @SessionID nvarchar(50)
AS
    INSERT INTO HT_tblEntryDetailTmp (SessionID, SRowID, iRow, EmpRowID, Date1, Date2, ExceptionID, Remarks)
    SELECT @SessionID, @SRowID, COUNT(*) + 1, @EmpRowID, @Date1, @Date2, @ExceptionID, @Remarks FROM HT_tblEntryDetailTmp WHERE SessionID = @SessionID
GO
CREATE PROCEDURE HT_spTimeDayOff_Save @MRowID nvarchar(50), @WorkDate datetime, @PeriodID nvarchar(7), @BranchID nvarchar(50), @DepartmentID nvarchar(50), @Memo nvarchar(500),
    @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
    EXEC HT_spEntry_Save 'HT_tblTimeDayOff', 'EmpRowID, Date1, Date2, ExceptionID, Remarks', @MRowID, @WorkDate, @PeriodID, @BranchID, @DepartmentID, @Memo, @CreatorID, @SessionID
GO
CREATE PROCEDURE HT_spTimeDayOff_Del @MRowID nvarchar(50)
AS
    EXEC HT_spEntry_Del 'HT_tblTimeDayOff', @MRowID
GO
CREATE PROCEDURE HT_spShiftDefaultDetailTmp_Save @SRowID nvarchar(50), @EmpRowID nvarchar(50), @ShiftID nvarchar(50), @Remarks nvarchar(500),
    @SessionID nvarchar(50)
AS
    INSERT INTO HT_tblEntryDetailTmp (SessionID, SRowID, iRow, EmpRowID, ShiftID, Remarks)
    SELECT @SessionID, @SRowID, COUNT(*) + 1, @EmpRowID, @ShiftID, @Remarks FROM HT_tblEntryDetailTmp WHERE SessionID = @SessionID
GO
CREATE PROCEDURE HT_spShiftDefault_Save @MRowID nvarchar(50), @WorkDate datetime, @PeriodID nvarchar(7), @BranchID nvarchar(50), @DepartmentID nvarchar(50), @Memo nvarchar(500),
    @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
    EXEC HT_spEntry_Save 'HT_tblShiftDefault', 'EmpRowID, ShiftID, Remarks', @MRowID, @WorkDate, @PeriodID, @BranchID, @DepartmentID, @Memo, @CreatorID, @SessionID
GO
CREATE PROCEDURE HT_spShiftDefault_Del @MRowID nvarchar(50)
AS
    EXEC HT_spEntry_Del 'HT_tblShiftDefault', @MRowID
GO
CREATE PROCEDURE HT_spShiftRegisterDetailTmp_Save @SRowID nvarchar(50), @EmpRowID nvarchar(50), @Date1 datetime, @Date2 datetime, @ShiftID nvarchar(50), @Remarks nvarchar(500),
    @SessionID nvarchar(50)
AS
    INSERT INTO HT_tblEntryDetailTmp (SessionID, SRowID, iRow, EmpRowID, Date1, Date2, ShiftID, Remarks)
    SELECT @SessionID, @SRowID, COUNT(*) + 1, @EmpRowID, @Date1, @Date2, @ShiftID, @Remarks FROM HT_tblEntryDetailTmp WHERE SessionID = @SessionID
GO
CREATE PROCEDURE HT_spShiftRegister_Save @MRowID nvarchar(50), @WorkDate datetime, @PeriodID nvarchar(7), @BranchID nvarchar(50), @DepartmentID nvarchar(50), @Memo nvarchar(500),
    @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
    EXEC HT_spEntry_Save 'HT_tblShiftRegister', 'EmpRowID, Date1, Date2, ShiftID, Remarks', @MRowID, @WorkDate, @PeriodID, @BranchID, @DepartmentID, @Memo, @CreatorID, @SessionID
GO
CREATE PROCEDURE HT_spShiftRegister_Del @MRowID nvarchar(50)
AS
    EXEC HT_spEntry_Del 'HT_tblShiftRegister', @MRowID
GO
CREATE PROCEDURE HT_spTimeOffRegisterDetailTmp_Save @SRowID nvarchar(50), @EmpRowID nvarchar(50), @Date1 datetime, @Date2 datetime, @OffHour decimal(28, 4), @Remarks nvarchar(500),
    @SessionID nvarchar(50)
AS
    INSERT INTO HT_tblEntryDetailTmp (SessionID, SRowID, iRow, EmpRowID, Date1, Date2, OffHour, Remarks)
    SELECT @SessionID, @SRowID, COUNT(*) + 1, @EmpRowID, @Date1, @Date2, ISNULL(@OffHour, 0), @Remarks FROM HT_tblEntryDetailTmp WHERE SessionID = @SessionID
GO
CREATE PROCEDURE HT_spTimeOffRegister_Save @MRowID nvarchar(50), @WorkDate datetime, @PeriodID nvarchar(7), @BranchID nvarchar(50), @DepartmentID nvarchar(50), @Memo nvarchar(500),
    @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
    EXEC HT_spEntry_Save 'HT_tblTimeOffRegister', 'EmpRowID, Date1, Date2, OffHour, Remarks', @MRowID, @WorkDate, @PeriodID, @BranchID, @DepartmentID, @Memo, @CreatorID, @SessionID
GO
CREATE PROCEDURE HT_spTimeOffRegister_Del @MRowID nvarchar(50)
AS
    EXEC HT_spEntry_Del 'HT_tblTimeOffRegister', @MRowID
GO
CREATE PROCEDURE HT_spVacationLicenseAdjDetailTmp_Save @SRowID nvarchar(50), @EmpRowID nvarchar(50), @DayAdj decimal(28, 4), @Remarks nvarchar(500),
    @SessionID nvarchar(50)
AS
    INSERT INTO HT_tblEntryDetailTmp (SessionID, SRowID, iRow, EmpRowID, DayAdj, Remarks)
    SELECT @SessionID, @SRowID, COUNT(*) + 1, @EmpRowID, ISNULL(@DayAdj, 0), @Remarks FROM HT_tblEntryDetailTmp WHERE SessionID = @SessionID
GO
CREATE PROCEDURE HT_spVacationLicenseAdj_Save @MRowID nvarchar(50), @WorkDate datetime, @PeriodID nvarchar(7), @BranchID nvarchar(50), @DepartmentID nvarchar(50), @Memo nvarchar(500),
    @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
    EXEC HT_spEntry_Save 'HT_tblVacationLicenseAdj', 'EmpRowID, DayAdj, Remarks', @MRowID, @WorkDate, @PeriodID, @BranchID, @DepartmentID, @Memo, @CreatorID, @SessionID
GO
CREATE PROCEDURE HT_spVacationLicenseAdj_Del @MRowID nvarchar(50)
AS
    EXEC HT_spEntry_Del 'HT_tblVacationLicenseAdj', @MRowID
GO
CREATE PROCEDURE HT_spVacationLicenseMasterDetailTmp_Save @SRowID nvarchar(50), @EmpRowID nvarchar(50), @DayYear decimal(28, 4), @DaySeniority decimal(28, 4), @Remarks nvarchar(500),
    @SessionID nvarchar(50)
AS
    INSERT INTO HT_tblEntryDetailTmp (SessionID, SRowID, iRow, EmpRowID, DayYear, DaySeniority, Remarks)
    SELECT @SessionID, @SRowID, COUNT(*) + 1, @EmpRowID, ISNULL(@DayYear, 0), ISNULL(@DaySeniority, 0), @Remarks FROM HT_tblEntryDetailTmp WHERE SessionID = @SessionID
GO
CREATE PROCEDURE HT_spVacationLicenseMaster_Save @MRowID nvarchar(50), @WorkDate datetime, @PeriodID nvarchar(7), @BranchID nvarchar(50), @DepartmentID nvarchar(50), @Memo nvarchar(500),
    @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
    EXEC HT_spEntry_Save 'HT_tblVacationLicenseMaster', 'EmpRowID, DayYear, DaySeniority, Remarks', @MRowID, @WorkDate, @PeriodID, @BranchID, @DepartmentID, @Memo, @CreatorID, @SessionID
GO
CREATE PROCEDURE HT_spVacationLicenseMaster_Del @MRowID nvarchar(50)
AS
    EXEC HT_spEntry_Del 'HT_tblVacationLicenseMaster', @MRowID
GO
------------------------------------------------------------------------------------------------------------------------
-- Pickers, periods, leave by seniority and the piece-rate price lists.
------------------------------------------------------------------------------------------------------------------------
-- The working employees that HT_frmEmployeeSelect offers (the department is filtered on the screen), as HR's picker.
CREATE PROCEDURE HT_spEmployeeSelect @DepartmentID nvarchar(50) = '%', @UserID nvarchar(50), @iFillter tinyint = 0
AS
    EXEC HR_spEmployeeSelect '%', @DepartmentID, @UserID
GO
-- The dates a period's time keeping runs (TWS).
CREATE PROCEDURE HT_spPeriodList_Save @PeriodID nvarchar(7), @HRDate1 datetime, @HRDate2 datetime, @CreatorID nvarchar(50) = NULL
AS
    UPDATE AP_tblPeriodList SET HRDate1 = @HRDate1, HRDate2 = @HRDate2 WHERE PeriodID = @PeriodID
GO
CREATE TABLE HT_tblVacationLicenseSeniorityTmp (
    SessionID nvarchar(50) NOT NULL,
    SRowID nvarchar(50) NULL,
    Seniority decimal(28, 4) NULL,
    DayAdd decimal(28, 4) NULL
)
GO
CREATE PROCEDURE HT_spVacationLicenseSeniorityTmp_Save @SRowID nvarchar(50), @Seniority decimal(28, 4), @DayAdd decimal(28, 4), @SessionID nvarchar(50)
AS
    INSERT INTO HT_tblVacationLicenseSeniorityTmp (SessionID, SRowID, Seniority, DayAdd) VALUES (@SessionID, @SRowID, @Seniority, @DayAdd)
GO
CREATE PROCEDURE HT_spVacationLicenseSeniority_Save @JobTitleID nvarchar(50), @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
BEGIN
    DELETE FROM HT_tblVacationLicenseSeniority WHERE JobTitleID = @JobTitleID
    INSERT INTO HT_tblVacationLicenseSeniority (RowID, JobTitleID, Seniority, DayAdd, CreatorID)
    SELECT ISNULL(NULLIF(SRowID, ''), CONVERT(nvarchar(50), NEWID())), @JobTitleID, ISNULL(Seniority, 0), ISNULL(DayAdd, 0), @CreatorID
    FROM HT_tblVacationLicenseSeniorityTmp WHERE SessionID = @SessionID
    DELETE FROM HT_tblVacationLicenseSeniorityTmp WHERE SessionID = @SessionID
END
GO
-- The rows of job title @JobTitleID1 replace those of @JobTitleID2.
CREATE PROCEDURE HT_spVacationLicenseSeniority_Copy @JobTitleID1 nvarchar(50), @JobTitleID2 nvarchar(50)
AS
BEGIN
    DELETE FROM HT_tblVacationLicenseSeniority WHERE JobTitleID = @JobTitleID2
    INSERT INTO HT_tblVacationLicenseSeniority (RowID, JobTitleID, Seniority, DayAdd, CreatorID)
    SELECT CONVERT(nvarchar(50), NEWID()), @JobTitleID2, Seniority, DayAdd, CreatorID FROM HT_tblVacationLicenseSeniority WHERE JobTitleID = @JobTitleID1
END
GO
CREATE TABLE HT_tblItemPriceDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    SRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    MachineID nvarchar(50) NULL,
    StageID nvarchar(50) NULL,
    AbcID nvarchar(50) NULL,
    Quantity decimal(28, 4) NULL,
    PriceOH decimal(28, 4) NULL,
    PriceOT decimal(28, 4) NULL,
    PriceON decimal(28, 4) NULL,
    PriceOW decimal(28, 4) NULL,
    PriceSN decimal(28, 4) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE HT_spItemPriceDetailTmp_Save @SRowID nvarchar(50), @ItemID nvarchar(50), @MachineID nvarchar(50), @StageID nvarchar(50),
    @AbcID nvarchar(50), @Quantity decimal(28, 4), @PriceOH decimal(28, 4), @PriceOT decimal(28, 4), @PriceON decimal(28, 4),
    @PriceOW decimal(28, 4), @PriceSN decimal(28, 4), @Remarks nvarchar(500), @SessionID nvarchar(50)
AS
    INSERT INTO HT_tblItemPriceDetailTmp (SessionID, SRowID, ItemID, MachineID, StageID, AbcID, Quantity, PriceOH, PriceOT, PriceON, PriceOW,
        PriceSN, Remarks, iRow)
    SELECT @SessionID, @SRowID, @ItemID, @MachineID, @StageID, @AbcID, @Quantity, @PriceOH, @PriceOT, @PriceON, @PriceOW, @PriceSN, @Remarks,
        COUNT(*) + 1 FROM HT_tblItemPriceDetailTmp WHERE SessionID = @SessionID
GO
CREATE PROCEDURE HT_spItemPrice_Save @MRowID nvarchar(50), @PriceDate datetime, @PriceName nvarchar(250), @PeriodID1 nvarchar(7),
    @PeriodID2 nvarchar(7), @BranchID nvarchar(50), @IsLocked bit, @iApp tinyint, @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM HT_tblItemPrice WHERE MRowID = @MRowID)
        INSERT INTO HT_tblItemPrice (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE HT_tblItemPrice SET PriceDate = @PriceDate, PriceName = @PriceName, PeriodID1 = @PeriodID1, PeriodID2 = @PeriodID2,
        BranchID = @BranchID, IsLocked = ISNULL(@IsLocked, 0), iApp = ISNULL(@iApp, 1)
    WHERE MRowID = @MRowID
    DELETE FROM HT_tblItemPriceDetail WHERE MRowID = @MRowID
    INSERT INTO HT_tblItemPriceDetail (RowID, MRowID, ItemID, MachineID, StageID, AbcID, Quantity, PriceOH, PriceOT, PriceON, PriceOW, PriceSN,
        Remarks, iRow)
    SELECT ISNULL(NULLIF(SRowID, ''), CONVERT(nvarchar(50), NEWID())), @MRowID, ItemID, MachineID, StageID, AbcID, ISNULL(Quantity, 0),
        ISNULL(PriceOH, 0), ISNULL(PriceOT, 0), ISNULL(PriceON, 0), ISNULL(PriceOW, 0), ISNULL(PriceSN, 0), Remarks, iRow
    FROM HT_tblItemPriceDetailTmp WHERE SessionID = @SessionID
    DELETE FROM HT_tblItemPriceDetailTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE HT_spItemPrice_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM HT_tblItemPriceDetail WHERE MRowID = @MRowID
    DELETE FROM HT_tblItemPrice WHERE MRowID = @MRowID
END
GO
-- The price lines of the price lists in #Price, with their items, as [z<OutputName>_HT_tmpItemPrice] (TPP's print, TY07).
CREATE PROCEDURE HT_spItemPriceOut @OutputName nvarchar(100)
AS
BEGIN
    SELECT P.MRowID, P.PriceDate, P.PriceName, P.PeriodID1, P.PeriodID2, P.BranchID, B.BranchName, P.iApp, D.iRow, D.ItemID, I.ItemName, I.InvUMID,
        D.MachineID, D.StageID, D.AbcID, D.Quantity, D.PriceOH, D.PriceOT, D.PriceON, D.PriceOW, D.PriceSN, D.Remarks
    INTO #rpt
    FROM #Price X INNER JOIN HT_tblItemPrice P ON P.MRowID = X.MRowID INNER JOIN HT_tblItemPriceDetail D ON D.MRowID = P.MRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN AP_tblBranchList B ON B.BranchID = P.BranchID
    ORDER BY P.BranchID, P.PriceDate, D.iRow
    EXEC HR_spReportOut @OutputName, '_HT_tmpItemPrice'
END
GO
CREATE PROCEDURE HT_spItemPrice_Prt @MRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT MRowID INTO #Price FROM HT_tblItemPrice WHERE MRowID = @MRowID
    EXEC HT_spItemPriceOut @OutputName
END
GO
-- TY07: the price lists of the session's branches that hold in @PeriodID.
CREATE PROCEDURE HT_rptItemPrice @SessionID nvarchar(50), @PeriodID nvarchar(7), @OutputName nvarchar(100)
AS
BEGIN
    SELECT MRowID INTO #Price FROM HT_tblItemPrice
    WHERE @PeriodID BETWEEN PeriodID1 AND PeriodID2 AND BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
    EXEC HT_spItemPriceOut @OutputName
END
GO
-- The price lines of the sheet imported as z<OutputName>_ItemPrice, as the lines of a new price list.
CREATE PROCEDURE HT_spItemPriceDetail_Imp @OutputName nvarchar(100)
AS
    EXEC ('SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, CONVERT(nvarchar(50), NULL) AS MRowID, I.ItemID, I.MachineID, I.StageID, I.AbcID, '
        + 'CONVERT(decimal(28, 4), ISNULL(I.Quantity, 0)) AS Quantity, CONVERT(decimal(28, 4), ISNULL(I.PriceOH, 0)) AS PriceOH, '
        + 'CONVERT(decimal(28, 4), ISNULL(I.PriceOT, 0)) AS PriceOT, CONVERT(decimal(28, 4), ISNULL(I.PriceON, 0)) AS PriceON, '
        + 'CONVERT(decimal(28, 4), ISNULL(I.PriceOW, 0)) AS PriceOW, CONVERT(decimal(28, 4), ISNULL(I.PriceSN, 0)) AS PriceSN, '
        + 'CONVERT(nvarchar(500), NULL) AS Remarks, 0 AS iRow, C.ItemName, C.InvUMID FROM [z' + @OutputName + '_ItemPrice] I '
        + 'LEFT JOIN CF_tblItemList C ON C.ItemID = I.ItemID WHERE ISNULL(I.ItemID, '''') <> ''''')
GO
------------------------------------------------------------------------------------------------------------------------
-- Excel imports (TZU1 ItemTime, TZU2 ItemPrivate, TPM1 ItemGroup: one row a WorkDate, EmployeeID and the line's fields):
-- the rows dated @Date1 to @Date2 become one document a day, branch and department of the employee's job, keyed by the
-- sheet's name, which a new import of those days replaces.
------------------------------------------------------------------------------------------------------------------------
CREATE PROCEDURE HT_spEntry_Imp @Table nvarchar(100), @Sheet nvarchar(50), @Fields nvarchar(500), @Values nvarchar(500), @Date1 datetime,
    @Date2 datetime, @CreatorID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT CONVERT(datetime, I.WorkDate) AS WorkDate, E.EmpRowID, J.BranchID, J.DepartmentID, ' + @Values + ' INTO #Imp FROM [z' + @OutputName
        + '_' + @Sheet + '] I INNER JOIN HR_tblEmployeeList E ON E.EmployeeID = I.EmployeeID INNER JOIN HR_tblEmployeeJob J ON J.RowID = E.JobRowID '
        + 'WHERE CONVERT(datetime, I.WorkDate) BETWEEN @Date1 AND @Date2 '
        + 'SELECT DISTINCT ''' + @Sheet + '-'' + CONVERT(nvarchar(10), WorkDate, 112) + ''-'' + BranchID + ''-'' + ISNULL(DepartmentID, '''') AS MRowID, '
        + 'WorkDate, BranchID, DepartmentID INTO #Doc FROM #Imp '
        + 'DELETE FROM ' + @Table + 'Detail WHERE MRowID IN (SELECT MRowID FROM ' + @Table + ' WHERE MRowID LIKE ''' + @Sheet + '-%'' AND WorkDate BETWEEN @Date1 AND @Date2) '
        + 'DELETE FROM ' + @Table + ' WHERE MRowID LIKE ''' + @Sheet + '-%'' AND WorkDate BETWEEN @Date1 AND @Date2 '
        + 'INSERT INTO ' + @Table + ' (MRowID, WorkDate, PeriodID, BranchID, DepartmentID, Memo, CreatorID) SELECT D.MRowID, D.WorkDate, '
        + '(SELECT TOP 1 P.PeriodID FROM AP_tblPeriodList P WHERE D.WorkDate BETWEEN P.Date1 AND P.Date2), D.BranchID, D.DepartmentID, ''Excel'', @CreatorID FROM #Doc D '
        + 'INSERT INTO ' + @Table + 'Detail (RowID, MRowID, iRow, EmpRowID, ' + @Fields + ') SELECT CONVERT(nvarchar(50), NEWID()), D.MRowID, 0, I.EmpRowID, '
        + @Fields + ' FROM #Imp I INNER JOIN #Doc D ON D.WorkDate = I.WorkDate AND D.BranchID = I.BranchID AND ISNULL(D.DepartmentID, '''') = ISNULL(I.DepartmentID, '''')'
    EXEC sp_executesql @SQL, N'@Date1 datetime, @Date2 datetime, @CreatorID nvarchar(50)', @Date1 = @Date1, @Date2 = @Date2, @CreatorID = @CreatorID
END
GO
CREATE PROCEDURE HT_spItemTime_Imp @Date1 datetime, @Date2 datetime, @CreatorID nvarchar(50), @OutputName nvarchar(100)
AS
    EXEC HT_spEntry_Imp 'HT_tblItemTimeT', 'ItemTime', 'WorkDay, WorkHour',
        'CONVERT(decimal(28, 4), ISNULL(I.WorkDay, 0)) AS WorkDay, CONVERT(decimal(28, 4), ISNULL(I.WorkHour, 0)) AS WorkHour', @Date1, @Date2, @CreatorID, @OutputName
GO
CREATE PROCEDURE HT_spItemPrivate_Imp @Date1 datetime, @Date2 datetime, @CreatorID nvarchar(50), @OutputName nvarchar(100)
AS
    EXEC HT_spEntry_Imp 'HT_tblItemPrivate', 'ItemPrivate', 'ItemID, Quantity',
        'I.ItemID, CONVERT(decimal(28, 4), ISNULL(I.Quantity, 0)) AS Quantity', @Date1, @Date2, @CreatorID, @OutputName
GO
-- The group's rates start at 1; the time master (TZE) sets the employees' rates.
CREATE PROCEDURE HT_spItemGroup_Imp @Date1 datetime, @Date2 datetime, @CreatorID nvarchar(50), @OutputName nvarchar(100)
AS
    EXEC HT_spEntry_Imp 'HT_tblItemGroup', 'ItemGroup', 'ItemID, Quantity, SkilledRate, BonusRate, AbcRate',
        'I.ItemID, CONVERT(decimal(28, 4), ISNULL(I.Quantity, 0)) AS Quantity, 1.0 AS SkilledRate, 1.0 AS BonusRate, 1.0 AS AbcRate', @Date1, @Date2, @CreatorID, @OutputName
GO
------------------------------------------------------------------------------------------------------------------------
-- Time master (TZE) and checks (TZU9, TZM): over the period, the branch and the department chosen (empty: all).
------------------------------------------------------------------------------------------------------------------------
-- The period's time sheet of each branch and department (document 'TZE-<period>-<branch>-<department>', which payroll
-- reads with the others) made again from the days and hours of the time work documents (TPT, TPS, TPC); with
-- @IsRateUpdate, the group piece work of the period takes each employee's latest rates (TSR). The payroll reads the
-- piece rates (TPP) when it calculates, so @IsPriceUpdate has nothing to write.
CREATE PROCEDURE HT_spTimeMaster_Post @PeriodID nvarchar(7), @BranchID nvarchar(50), @DepartmentID nvarchar(50), @IsPriceUpdate bit = 0,
    @IsRateUpdate bit = 0
AS
BEGIN
    SET @BranchID = ISNULL(NULLIF(@BranchID, ''), '%')
    SET @DepartmentID = ISNULL(NULLIF(@DepartmentID, ''), '%')
    CREATE TABLE #Work (BranchID nvarchar(50), DepartmentID nvarchar(50), EmpRowID nvarchar(50), WorkDay decimal(28, 4), WorkHour decimal(28, 4))
    INSERT INTO #Work SELECT T.BranchID, ISNULL(T.DepartmentID, ''), D.EmpRowID, D.WorkDay, D.WorkHour
    FROM HT_tblItemTimeT T INNER JOIN HT_tblItemTimeTDetail D ON D.MRowID = T.MRowID WHERE T.PeriodID = @PeriodID
    INSERT INTO #Work SELECT T.BranchID, ISNULL(T.DepartmentID, ''), D.EmpRowID, D.WorkDay, D.WorkHour
    FROM HT_tblItemTimeS T INNER JOIN HT_tblItemTimeSDetail D ON D.MRowID = T.MRowID WHERE T.PeriodID = @PeriodID
    INSERT INTO #Work SELECT T.BranchID, ISNULL(T.DepartmentID, ''), D.EmpRowID, D.WorkDay, D.WorkHour
    FROM HT_tblItemTimeC T INNER JOIN HT_tblItemTimeCDetail D ON D.MRowID = T.MRowID WHERE T.PeriodID = @PeriodID
    DELETE FROM #Work WHERE NOT (BranchID LIKE @BranchID AND DepartmentID LIKE @DepartmentID)
    DELETE FROM HT_tblTimeSheetDetail WHERE MRowID IN (SELECT MRowID FROM HT_tblTimeSheet WHERE MRowID LIKE 'TZE-%' AND PeriodID = @PeriodID
        AND BranchID LIKE @BranchID AND ISNULL(DepartmentID, '') LIKE @DepartmentID)
    DELETE FROM HT_tblTimeSheet WHERE MRowID LIKE 'TZE-%' AND PeriodID = @PeriodID AND BranchID LIKE @BranchID AND ISNULL(DepartmentID, '') LIKE @DepartmentID
    INSERT INTO HT_tblTimeSheet (MRowID, WorkDate, PeriodID, BranchID, DepartmentID, Memo, CreatorID)
    SELECT DISTINCT 'TZE-' + @PeriodID + '-' + W.BranchID + '-' + W.DepartmentID, P.Date2, @PeriodID, W.BranchID, W.DepartmentID, 'TZE', 'TZE'
    FROM #Work W LEFT JOIN AP_tblPeriodList P ON P.PeriodID = @PeriodID
    INSERT INTO HT_tblTimeSheetDetail (RowID, MRowID, EmpRowID, WorkDay, WorkHour, OTHour, iRow)
    SELECT CONVERT(nvarchar(50), NEWID()), 'TZE-' + @PeriodID + '-' + BranchID + '-' + DepartmentID, EmpRowID, SUM(WorkDay), SUM(WorkHour), 0, 0
    FROM #Work GROUP BY BranchID, DepartmentID, EmpRowID
    IF @IsRateUpdate = 1
        UPDATE HT_tblItemGroupDetail SET
            SkilledRate = ISNULL((SELECT TOP 1 R.SkilledRate FROM HT_tblEmployeeRateDetail R INNER JOIN HT_tblEmployeeRate M ON M.MRowID = R.MRowID
                WHERE R.EmpRowID = HT_tblItemGroupDetail.EmpRowID ORDER BY M.WorkDate DESC), SkilledRate),
            BonusRate = ISNULL((SELECT TOP 1 R.BonusRate FROM HT_tblEmployeeRateDetail R INNER JOIN HT_tblEmployeeRate M ON M.MRowID = R.MRowID
                WHERE R.EmpRowID = HT_tblItemGroupDetail.EmpRowID ORDER BY M.WorkDate DESC), BonusRate),
            AbcRate = ISNULL((SELECT TOP 1 R.AbcRate FROM HT_tblEmployeeRateDetail R INNER JOIN HT_tblEmployeeRate M ON M.MRowID = R.MRowID
                WHERE R.EmpRowID = HT_tblItemGroupDetail.EmpRowID ORDER BY M.WorkDate DESC), AbcRate)
        WHERE MRowID IN (SELECT MRowID FROM HT_tblItemGroup WHERE PeriodID = @PeriodID AND BranchID LIKE @BranchID AND ISNULL(DepartmentID, '') LIKE @DepartmentID)
END
GO
-- TZU9: no employee has time work on a day that a day off of theirs (TDO) covers.
CREATE PROCEDURE HT_spTimeCheck_Post @PeriodID nvarchar(7), @BranchID nvarchar(50), @DepartmentID nvarchar(50)
AS
BEGIN
    DECLARE @List nvarchar(max)
    SELECT T.WorkDate, T.BranchID, ISNULL(T.DepartmentID, '') AS DepartmentID, D.EmpRowID INTO #Work
    FROM HT_tblItemTimeT T INNER JOIN HT_tblItemTimeTDetail D ON D.MRowID = T.MRowID WHERE T.PeriodID = @PeriodID AND D.WorkDay > 0
    INSERT INTO #Work SELECT T.WorkDate, T.BranchID, ISNULL(T.DepartmentID, ''), D.EmpRowID
    FROM HT_tblItemTimeS T INNER JOIN HT_tblItemTimeSDetail D ON D.MRowID = T.MRowID WHERE T.PeriodID = @PeriodID AND D.WorkDay > 0
    INSERT INTO #Work SELECT T.WorkDate, T.BranchID, ISNULL(T.DepartmentID, ''), D.EmpRowID
    FROM HT_tblItemTimeC T INNER JOIN HT_tblItemTimeCDetail D ON D.MRowID = T.MRowID WHERE T.PeriodID = @PeriodID AND D.WorkDay > 0
    SELECT @List = STRING_AGG(X.Work, ', ') FROM (SELECT DISTINCT E.EmployeeID + ' ' + CONVERT(nvarchar(10), W.WorkDate, 103) AS Work
    FROM #Work W INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = W.EmpRowID
    WHERE W.BranchID LIKE ISNULL(NULLIF(@BranchID, ''), '%') AND W.DepartmentID LIKE ISNULL(NULLIF(@DepartmentID, ''), '%')
        AND EXISTS (SELECT 1 FROM HT_tblTimeDayOffDetail O WHERE O.EmpRowID = W.EmpRowID AND W.WorkDate BETWEEN O.Date1 AND O.Date2)) X
    IF @List IS NOT NULL RAISERROR (N'Có công trong ngày nghỉ: %s', 16, 1, @List)
END
GO
-- TZM: no employee's time sheets of the period give more days than the period's time keeping dates hold.
CREATE PROCEDURE HT_spTimeSheetCheck_Post @PeriodID nvarchar(7), @BranchID nvarchar(50), @DepartmentID nvarchar(50)
AS
BEGIN
    DECLARE @List nvarchar(max), @Days int
    SELECT @Days = DATEDIFF(day, ISNULL(HRDate1, Date1), ISNULL(HRDate2, Date2)) + 1 FROM AP_tblPeriodList WHERE PeriodID = @PeriodID
    SELECT @List = STRING_AGG(X.EmployeeID + ' (' + CONVERT(nvarchar(20), X.WorkDay) + ')', ', ')
    FROM (SELECT E.EmployeeID, SUM(D.WorkDay) AS WorkDay FROM HT_tblTimeSheet T INNER JOIN HT_tblTimeSheetDetail D ON D.MRowID = T.MRowID
            INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID
        WHERE T.PeriodID = @PeriodID AND T.BranchID LIKE ISNULL(NULLIF(@BranchID, ''), '%') AND ISNULL(T.DepartmentID, '') LIKE ISNULL(NULLIF(@DepartmentID, ''), '%')
        GROUP BY E.EmployeeID) X
    WHERE X.WorkDay > @Days
    IF @List IS NOT NULL RAISERROR (N'Số công vượt số ngày của kỳ: %s', 16, 1, @List)
END
GO
------------------------------------------------------------------------------------------------------------------------
-- Reports: the employees of the branches and departments saved under @SessionID (HR_ftSessionJob), an empty
-- @EmployeeID meaning all; each fills #rpt and keeps it as [z<OutputName>_HT_tmp...] (HR_spReportOut).
------------------------------------------------------------------------------------------------------------------------
-- TY01: each day's time sheet line of each employee from @Date1 to @Date2, and the days off that fall in it.
CREATE PROCEDURE HT_rptTimeCard @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @EmployeeID nvarchar(50) = '', @OutputName nvarchar(100)
AS
BEGIN
    SELECT J.BranchID, J.DepartmentID, J.DepartmentName, J.EmployeeID, J.EmployeeName, T.WorkDate, D.WorkDay, D.WorkHour, D.OTHour,
        CONVERT(nvarchar(50), NULL) AS ExceptionID, D.Remarks
    INTO #rpt
    FROM HT_tblTimeSheet T INNER JOIN HT_tblTimeSheetDetail D ON D.MRowID = T.MRowID INNER JOIN HR_ftSessionJob(@SessionID, NULL) J ON J.EmpRowID = D.EmpRowID
    WHERE T.WorkDate BETWEEN @Date1 AND @Date2 AND J.EmployeeID LIKE ISNULL(NULLIF(@EmployeeID, ''), '%')
    INSERT INTO #rpt SELECT J.BranchID, J.DepartmentID, J.DepartmentName, J.EmployeeID, J.EmployeeName, O.Date1, 0, 0, 0, O.ExceptionID, O.Remarks
    FROM HT_tblTimeDayOffDetail O INNER JOIN HR_ftSessionJob(@SessionID, NULL) J ON J.EmpRowID = O.EmpRowID
    WHERE O.Date1 <= @Date2 AND O.Date2 >= @Date1 AND J.EmployeeID LIKE ISNULL(NULLIF(@EmployeeID, ''), '%')
    EXEC HR_spReportOut @OutputName, '_HT_tmpTimeCard'
END
GO
-- The time of the periods @PeriodID1 to @PeriodID2: paid work (WorkKind 1: the time sheets' days, hours and overtime) and
-- unpaid days (WorkKind 2: the days off, counted from Date1 to Date2), of the employees of the session, in #Time.
CREATE PROCEDURE HT_spTimeList @SessionID nvarchar(50), @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @EmployeeID nvarchar(50)
AS
BEGIN
    INSERT INTO #Time (WorkKind, PeriodID, WorkDate, BranchID, DepartmentID, EmployeeID, EmployeeName, WorkDay, WorkHour, OTHour)
    SELECT 1, T.PeriodID, T.WorkDate, J.BranchID, J.DepartmentID, J.EmployeeID, J.EmployeeName, D.WorkDay, D.WorkHour, D.OTHour
    FROM HT_tblTimeSheet T INNER JOIN HT_tblTimeSheetDetail D ON D.MRowID = T.MRowID INNER JOIN HR_ftSessionJob(@SessionID, @PeriodID2) J ON J.EmpRowID = D.EmpRowID
    WHERE T.PeriodID BETWEEN @PeriodID1 AND @PeriodID2 AND J.EmployeeID LIKE ISNULL(NULLIF(@EmployeeID, ''), '%')
    INSERT INTO #Time (WorkKind, PeriodID, WorkDate, BranchID, DepartmentID, EmployeeID, EmployeeName, WorkDay, WorkHour, OTHour)
    SELECT 2, T.PeriodID, O.Date1, J.BranchID, J.DepartmentID, J.EmployeeID, J.EmployeeName, DATEDIFF(day, O.Date1, O.Date2) + 1, 0, 0
    FROM HT_tblTimeDayOff T INNER JOIN HT_tblTimeDayOffDetail O ON O.MRowID = T.MRowID INNER JOIN HR_ftSessionJob(@SessionID, @PeriodID2) J ON J.EmpRowID = O.EmpRowID
    WHERE T.PeriodID BETWEEN @PeriodID1 AND @PeriodID2 AND J.EmployeeID LIKE ISNULL(NULLIF(@EmployeeID, ''), '%')
END
GO
-- TY02: the period's time, paid (@iOption 1), unpaid (2) or all (3); one line a day (@IsDetail) or an employee's totals.
CREATE PROCEDURE HT_rptItemTime @SessionID nvarchar(50), @PeriodID nvarchar(7), @EmployeeID nvarchar(50) = '', @iOption int = 3, @IsDetail bit = 0,
    @OutputName nvarchar(100)
AS
BEGIN
    CREATE TABLE #Time (WorkKind int, PeriodID nvarchar(7), WorkDate datetime, BranchID nvarchar(50), DepartmentID nvarchar(50), EmployeeID nvarchar(50),
        EmployeeName nvarchar(250), WorkDay decimal(28, 4), WorkHour decimal(28, 4), OTHour decimal(28, 4))
    EXEC HT_spTimeList @SessionID, @PeriodID, @PeriodID, @EmployeeID
    SELECT WorkKind, BranchID, DepartmentID, EmployeeID, EmployeeName, CASE WHEN @IsDetail = 1 THEN WorkDate END AS WorkDate,
        SUM(WorkDay) AS WorkDay, SUM(WorkHour) AS WorkHour, SUM(OTHour) AS OTHour
    INTO #rpt
    FROM #Time WHERE @iOption = 3 OR WorkKind = @iOption
    GROUP BY WorkKind, BranchID, DepartmentID, EmployeeID, EmployeeName, CASE WHEN @IsDetail = 1 THEN WorkDate END
    ORDER BY EmployeeID, WorkKind
    EXEC HR_spReportOut @OutputName, '_HT_tmpItemTime'
END
GO
-- TY06: each employee's paid days, hours and overtime and unpaid days over the periods, as TY02's @iOption.
CREATE PROCEDURE HT_rptSumTime @SessionID nvarchar(50), @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @EmployeeID nvarchar(50) = '', @iOption int = 3,
    @OutputName nvarchar(100)
AS
BEGIN
    CREATE TABLE #Time (WorkKind int, PeriodID nvarchar(7), WorkDate datetime, BranchID nvarchar(50), DepartmentID nvarchar(50), EmployeeID nvarchar(50),
        EmployeeName nvarchar(250), WorkDay decimal(28, 4), WorkHour decimal(28, 4), OTHour decimal(28, 4))
    EXEC HT_spTimeList @SessionID, @PeriodID1, @PeriodID2, @EmployeeID
    SELECT BranchID, DepartmentID, EmployeeID, EmployeeName, SUM(CASE WorkKind WHEN 1 THEN WorkDay ELSE 0 END) AS WorkDay,
        SUM(WorkHour) AS WorkHour, SUM(OTHour) AS OTHour, SUM(CASE WorkKind WHEN 2 THEN WorkDay ELSE 0 END) AS DayOff
    INTO #rpt
    FROM #Time WHERE @iOption = 3 OR WorkKind = @iOption
    GROUP BY BranchID, DepartmentID, EmployeeID, EmployeeName
    ORDER BY EmployeeID
    EXEC HR_spReportOut @OutputName, '_HT_tmpSumTime'
END
GO
-- TY03: the overtime of the time sheets from @Date1 to @Date2 by day (@iOption 1), month (2) or year (3), where it is above @WorkHourOT.
CREATE PROCEDURE HT_rptOverTime @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @EmployeeID nvarchar(50) = '', @WorkHourOT decimal(28, 4) = 0,
    @iOption int = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT J.BranchID, J.DepartmentID, J.EmployeeID, J.EmployeeName,
        CASE @iOption WHEN 1 THEN CONVERT(nvarchar(10), T.WorkDate, 120) WHEN 2 THEN CONVERT(nvarchar(7), T.WorkDate, 120) ELSE CONVERT(nvarchar(4), T.WorkDate, 120) END AS TimeID,
        D.OTHour
    INTO #OT
    FROM HT_tblTimeSheet T INNER JOIN HT_tblTimeSheetDetail D ON D.MRowID = T.MRowID INNER JOIN HR_ftSessionJob(@SessionID, NULL) J ON J.EmpRowID = D.EmpRowID
    WHERE T.WorkDate BETWEEN @Date1 AND @Date2 AND J.EmployeeID LIKE ISNULL(NULLIF(@EmployeeID, ''), '%')
    SELECT BranchID, DepartmentID, EmployeeID, EmployeeName, TimeID, SUM(OTHour) AS OTHour
    INTO #rpt
    FROM #OT GROUP BY BranchID, DepartmentID, EmployeeID, EmployeeName, TimeID HAVING SUM(OTHour) > @WorkHourOT
    ORDER BY EmployeeID, TimeID
    EXEC HR_spReportOut @OutputName, '_HT_tmpOverTime'
END
GO
-- TY05: the period's piece work of each employee (TPM2) at the approved piece rate (TPP) of its branch, as payroll counts
-- it: an employee's totals by item (@iOption 1) or each day's lines (2), into [z<OutputName>_HT_tmpItemPrivate<iOption>].
CREATE PROCEDURE HT_rptItemPrivate @SessionID nvarchar(50), @PeriodID nvarchar(7), @EmployeeID nvarchar(50) = '', @iOption int = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT J.BranchID, J.DepartmentID, J.EmployeeID, J.EmployeeName, T.WorkDate, D.ItemID, I.ItemName, I.InvUMID, D.Quantity,
        ISNULL((SELECT TOP 1 P.PriceOH FROM HT_tblItemPriceDetail P INNER JOIN HT_tblItemPrice H ON H.MRowID = P.MRowID WHERE P.ItemID = D.ItemID
            AND H.BranchID = T.BranchID AND H.iApp >= 2 AND H.PeriodID1 <= @PeriodID AND H.PeriodID2 >= @PeriodID ORDER BY H.PriceDate DESC), 0) AS Price
    INTO #Item
    FROM HT_tblItemPrivate T INNER JOIN HT_tblItemPrivateDetail D ON D.MRowID = T.MRowID INNER JOIN HR_ftSessionJob(@SessionID, @PeriodID) J ON J.EmpRowID = D.EmpRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE T.PeriodID = @PeriodID AND J.EmployeeID LIKE ISNULL(NULLIF(@EmployeeID, ''), '%')
    SELECT BranchID, DepartmentID, EmployeeID, EmployeeName, CASE WHEN @iOption = 2 THEN WorkDate END AS WorkDate, ItemID, ItemName, InvUMID, Price,
        SUM(Quantity) AS Quantity, SUM(Quantity * Price) AS Amount
    INTO #rpt
    FROM #Item GROUP BY BranchID, DepartmentID, EmployeeID, EmployeeName, CASE WHEN @iOption = 2 THEN WorkDate END, ItemID, ItemName, InvUMID, Price
    ORDER BY EmployeeID, ItemID
    DECLARE @TempName nvarchar(100)
    SET @TempName = '_HT_tmpItemPrivate' + CONVERT(nvarchar(10), @iOption)
    EXEC HR_spReportOut @OutputName, @TempName
END
GO
-- The leave of each year @Year1 to @Year2 in #Leave: granted (TVM: the year's days and those for seniority), adjusted
-- (TVAD) and taken (TDO: the days off from Date1 to Date2), dated by their documents.
CREATE PROCEDURE HT_spLeaveList @Year1 int, @Year2 int, @EmployeeID nvarchar(50), @SessionID nvarchar(50)
AS
BEGIN
    INSERT INTO #Leave (EmpRowID, WorkDate, DayGrant, DayAdj, DayTaken, Remarks)
    SELECT D.EmpRowID, M.WorkDate, D.DayYear + D.DaySeniority, 0, 0, D.Remarks
    FROM HT_tblVacationLicenseMaster M INNER JOIN HT_tblVacationLicenseMasterDetail D ON D.MRowID = M.MRowID WHERE YEAR(M.WorkDate) BETWEEN @Year1 AND @Year2
    INSERT INTO #Leave (EmpRowID, WorkDate, DayGrant, DayAdj, DayTaken, Remarks)
    SELECT D.EmpRowID, M.WorkDate, 0, D.DayAdj, 0, D.Remarks
    FROM HT_tblVacationLicenseAdj M INNER JOIN HT_tblVacationLicenseAdjDetail D ON D.MRowID = M.MRowID WHERE YEAR(M.WorkDate) BETWEEN @Year1 AND @Year2
    INSERT INTO #Leave (EmpRowID, WorkDate, DayGrant, DayAdj, DayTaken, Remarks)
    SELECT D.EmpRowID, D.Date1, 0, 0, DATEDIFF(day, D.Date1, D.Date2) + 1, ISNULL(D.ExceptionID, '') + ' ' + ISNULL(D.Remarks, '')
    FROM HT_tblTimeDayOffDetail D WHERE YEAR(D.Date1) BETWEEN @Year1 AND @Year2
    DELETE FROM #Leave WHERE EmpRowID NOT IN (SELECT EmpRowID FROM HR_ftSessionJob(@SessionID, NULL) WHERE EmployeeID LIKE ISNULL(NULLIF(@EmployeeID, ''), '%'))
END
GO
-- TY09 (layout 1): each employee's leave of each year: granted, adjusted, taken and left.
CREATE PROCEDURE HT_rptVacationLicenseMaster @Year1 int, @Year2 int, @EmployeeID nvarchar(50) = '', @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    CREATE TABLE #Leave (EmpRowID nvarchar(50), WorkDate datetime, DayGrant decimal(28, 4), DayAdj decimal(28, 4), DayTaken decimal(28, 4), Remarks nvarchar(600))
    EXEC HT_spLeaveList @Year1, @Year2, @EmployeeID, @SessionID
    SELECT YEAR(L.WorkDate) AS YearID, J.BranchID, J.DepartmentID, J.EmployeeID, J.EmployeeName, SUM(L.DayGrant) AS DayGrant, SUM(L.DayAdj) AS DayAdj,
        SUM(L.DayTaken) AS DayTaken, SUM(L.DayGrant + L.DayAdj - L.DayTaken) AS DayLeft
    INTO #rpt
    FROM #Leave L INNER JOIN HR_ftSessionJob(@SessionID, NULL) J ON J.EmpRowID = L.EmpRowID
    GROUP BY YEAR(L.WorkDate), J.BranchID, J.DepartmentID, J.EmployeeID, J.EmployeeName
    ORDER BY J.EmployeeID, YEAR(L.WorkDate)
    EXEC HR_spReportOut @OutputName, '_HT_tmpVacationLicenseMaster'
END
GO
-- TY09 (layout 2, and an employee's detail from layout 1): each grant, adjustment and leave taken, by date.
CREATE PROCEDURE HT_rptVacationLicenseDetail @Year1 int, @Year2 int, @EmployeeID nvarchar(50) = '', @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    CREATE TABLE #Leave (EmpRowID nvarchar(50), WorkDate datetime, DayGrant decimal(28, 4), DayAdj decimal(28, 4), DayTaken decimal(28, 4), Remarks nvarchar(600))
    EXEC HT_spLeaveList @Year1, @Year2, @EmployeeID, @SessionID
    SELECT J.BranchID, J.DepartmentID, J.EmployeeID, J.EmployeeName, L.WorkDate, L.DayGrant, L.DayAdj, L.DayTaken, L.Remarks
    INTO #rpt
    FROM #Leave L INNER JOIN HR_ftSessionJob(@SessionID, NULL) J ON J.EmpRowID = L.EmpRowID
    ORDER BY J.EmployeeID, L.WorkDate
    EXEC HR_spReportOut @OutputName, '_HT_tmpVacationLicenseDetail'
END
GO
