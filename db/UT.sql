-- UT: messages between users, the marquee proverbs, the audit log, the to-do notes (start page, 013 Note) and the alert
-- centre (033 UT_frmAlertList).

CREATE TABLE UT_tblMessage (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    PRowID nvarchar(50) NULL,
    CRowID nvarchar(50) NULL,
    SenderID nvarchar(50) NOT NULL,
    MenuID nvarchar(20) NULL,
    EntryID nvarchar(50) NULL,
    DocID nvarchar(50) NULL,
    [Subject] nvarchar(250) NULL,
    Messages nvarchar(max) NULL,
    SendDate datetime NOT NULL DEFAULT GETDATE(),
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- One row per recipient; IsLocked marks a message the recipient has dealt with.
CREATE TABLE UT_tblMessageDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NOT NULL,
    RecipientID nvarchar(50) NOT NULL,
    IsReaded bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    ReadDate datetime NULL
)
GO
CREATE TABLE UT_tblProverb (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MarqueeText nvarchar(500) NOT NULL,
    CreatorID nvarchar(50) NULL,
    IsLocked bit NOT NULL DEFAULT 0
)
GO
CREATE TABLE UT_tblAuditLog (
    RowID int IDENTITY(1, 1) NOT NULL PRIMARY KEY,
    MenuID nvarchar(20) NULL,
    WorkStation nvarchar(100) NULL,
    UserID nvarchar(50) NULL,
    ActionID nvarchar(20) NULL,
    EntryID nvarchar(50) NULL,
    EntryValue decimal(28, 4) NOT NULL DEFAULT 0,
    LogDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE UT_tblToDoList (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    [Subject] nvarchar(200) NULL,
    Memo nvarchar(max) NULL,
    ToDoDate datetime NOT NULL,
    ToDoID nvarchar(50) NULL,
    CreatorID nvarchar(50) NULL,
    CreateDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- The user's messages not dealt with yet, newest first, grouped on the start page by the menu they came from.
CREATE PROCEDURE UT_spMessage_Get @UserID nvarchar(50), @LangID nvarchar(10) = 'VN'
AS
    SELECT ISNULL(CASE WHEN @LangID = 'EG' AND L.MenuNameEG <> '' THEN L.MenuNameEG ELSE L.MenuNameVN END, '') AS MenuName,
        ISNULL(M.MenuID, '') AS MenuID, M.SenderID, M.SendDate, M.DocID, M.[Subject], M.Messages, D.RowID, D.IsReaded,
        ISNULL(M.EntryID, '') AS EntryID
    FROM UT_tblMessageDetail D INNER JOIN UT_tblMessage M ON M.MRowID = D.MRowID
        LEFT JOIN AP_tblMenuList L ON L.MenuID = M.MenuID
    WHERE (D.RecipientID = @UserID) AND (D.IsLocked = 0)
    ORDER BY M.SendDate DESC
GO
-- Sets the flag @ColName (IsReaded or IsLocked) of one received message.
CREATE PROCEDURE UT_spMessage_Set @ColName nvarchar(50), @RowID nvarchar(50)
AS
BEGIN
    IF @ColName = 'IsReaded'
        UPDATE UT_tblMessageDetail SET IsReaded = 1, ReadDate = GETDATE() WHERE RowID = @RowID
    ELSE IF @ColName = 'IsLocked'
        UPDATE UT_tblMessageDetail SET IsLocked = 1 WHERE RowID = @RowID
    ELSE
        RAISERROR ('UT_spMessage_Set: unknown column %s.', 16, 1, @ColName)
END
GO
CREATE PROCEDURE UT_spAuditLog_Save @MenuID nvarchar(20), @WorkStation nvarchar(100), @UserID nvarchar(50), @ActionID nvarchar(20),
    @EntryID nvarchar(50), @EntryValue decimal(28, 4) = 0
AS
    INSERT INTO UT_tblAuditLog (MenuID, WorkStation, UserID, ActionID, EntryID, EntryValue)
    VALUES (@MenuID, @WorkStation, @UserID, @ActionID, @EntryID, ISNULL(@EntryValue, 0))
GO
CREATE PROCEDURE UT_spToDoList_Load @RowID nvarchar(50)
AS
    SELECT RowID, [Subject], Memo, ToDoDate, ToDoID, CreatorID FROM UT_tblToDoList WHERE RowID = @RowID
GO
CREATE PROCEDURE UT_spToDoList_Save @RowID nvarchar(50), @Subject nvarchar(200), @Memo nvarchar(max), @ToDoDate datetime,
    @ToDoID nvarchar(50), @CreatorID nvarchar(50)
AS
    IF EXISTS (SELECT 1 FROM UT_tblToDoList WHERE RowID = @RowID)
        UPDATE UT_tblToDoList SET [Subject] = @Subject, Memo = @Memo, ToDoDate = @ToDoDate, ToDoID = @ToDoID WHERE RowID = @RowID
    ELSE
        INSERT INTO UT_tblToDoList (RowID, [Subject], Memo, ToDoDate, ToDoID, CreatorID)
        VALUES (@RowID, @Subject, @Memo, @ToDoDate, @ToDoID, @CreatorID)
GO
CREATE PROCEDURE UT_spToDoList_Del @RowID nvarchar(50)
AS
    DELETE FROM UT_tblToDoList WHERE RowID = @RowID
GO
CREATE PROCEDURE UT_spMessage_Del @RowID nvarchar(50)
AS
    DELETE FROM UT_tblMessageDetail WHERE RowID = @RowID
GO
-- The alerts the server's ALERT step logs (kind AlertID: SO, PO, PM, PP, OM, DP, PN; iLevel 1..4), for one user or all ('').
CREATE TABLE UT_tblAlertLog (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    AlertID nvarchar(10) NOT NULL,
    iLevel tinyint NOT NULL DEFAULT 1,
    UserID nvarchar(50) NULL,
    TransID nvarchar(50) NULL,
    MRowID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    LogDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- The report a user mails automatically when saving a document of TransID (011 UT_clsAutoMail, 021 UT_frmAutoMail).
CREATE TABLE UT_tblAutoMail (
    TransID nvarchar(50) NOT NULL,
    UserID nvarchar(50) NOT NULL,
    RptRowID nvarchar(50) NOT NULL,
    IsAuto bit NOT NULL DEFAULT 0,
    PRIMARY KEY (TransID, UserID)
)
GO
CREATE PROCEDURE UT_spAutoMail_Get @TransID nvarchar(50), @UserID nvarchar(50)
AS
    SELECT A.IsAuto, ISNULL(R.ReportID, '') AS ReportID, A.RptRowID
    FROM UT_tblAutoMail A LEFT JOIN AP_tblFastReportList R ON R.RowID = A.RptRowID
    WHERE (A.TransID = @TransID) AND (A.UserID = @UserID)
GO
CREATE PROCEDURE UT_spAutoMail_Save @TransID nvarchar(50), @UserID nvarchar(50), @RptRowID nvarchar(50), @IsAuto bit
AS
    IF EXISTS (SELECT 1 FROM UT_tblAutoMail WHERE TransID = @TransID AND UserID = @UserID)
        UPDATE UT_tblAutoMail SET RptRowID = @RptRowID, IsAuto = @IsAuto WHERE TransID = @TransID AND UserID = @UserID
    ELSE
        INSERT INTO UT_tblAutoMail (TransID, UserID, RptRowID, IsAuto) VALUES (@TransID, @UserID, @RptRowID, @IsAuto)
GO
-- The kinds of alerts (CodeID SO, PO, PM, OM, PN) and, under each, its levels (SO1 .. SO4, PM8 ...): the tree of
-- 033 UT_frmAlertList; a level's last digit is the iLevel of UT_tblAlertLog.
CREATE TABLE UT_tblAlertList (
    CodeID nvarchar(10) NOT NULL PRIMARY KEY,
    CodeName nvarchar(200) NOT NULL,
    ParentID nvarchar(10) NOT NULL DEFAULT '',
    iRow int NOT NULL DEFAULT 0
)
GO
-- The kinds (@IsParent = 1) or the levels of the kind @ParentID.
CREATE PROCEDURE UT_spAlertList_Get @ParentID nvarchar(10) = '', @IsParent bit = 1
AS
    SELECT CodeID, CodeName FROM UT_tblAlertList
    WHERE ((@IsParent = 1 AND ParentID = '') OR (@IsParent = 0 AND ParentID = @ParentID)) ORDER BY iRow, CodeID
GO
-- The alerts of a kind for a user (alerts logged for everyone included) at level @iDue (9: every level).
CREATE PROCEDURE UT_spAlertList_Load @UserID nvarchar(50), @AlertID nvarchar(10), @iDue tinyint = 9
AS
    SELECT MRowID, TransID, DocumentID, AlertID, iLevel, LogDate, UserID FROM UT_tblAlertLog
    WHERE (AlertID = @AlertID) AND (ISNULL(UserID, '') IN ('', @UserID)) AND (@iDue = 9 OR iLevel = @iDue)
    ORDER BY LogDate DESC
GO
-- The lines of the document an alert is about.
CREATE PROCEDURE UT_spAlertList_Detail @TransID nvarchar(50), @MRowID nvarchar(50)
AS
BEGIN
    IF @TransID = 'SO'
        EXEC SI_spSellingOrderDetail_Load @MRowID
    ELSE IF @TransID = 'PO'
        EXEC PI_spPurchasingOrderDetail_Load @MRowID
    ELSE IF @TransID IN ('PM', 'OM')
        EXEC PM_spProductionOrderF_Load @MRowID
    ELSE
        EXEC PM_spProductionNormMaterial_Load @MRowID
END
GO
-- Messages with their recipients (033 UT_frmMessageList): aliases U (message) and M (recipient row).
CREATE PROCEDURE UT_spMessage_Find @Where nvarchar(max) = '', @LangID nvarchar(10) = 'VN'
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT M.RowID, U.MRowID, U.SenderID, M.RecipientID, U.SendDate, U.[Subject], U.Messages, U.MenuID, '
        + 'ISNULL(CASE WHEN @LangID = ''EG'' AND L.MenuNameEG <> '''' THEN L.MenuNameEG ELSE L.MenuNameVN END, '''') AS MenuName, U.EntryID, U.DocID, '
        + 'M.IsReaded, M.IsLocked, M.ReadDate FROM UT_tblMessageDetail M INNER JOIN UT_tblMessage U ON U.MRowID = M.MRowID '
        + 'LEFT JOIN AP_tblMenuList L ON L.MenuID = U.MenuID' + ISNULL(@Where, '') + ' ORDER BY U.SendDate DESC'
    EXEC sp_executesql @SQL, N'@LangID nvarchar(10)', @LangID = @LangID
END
GO
