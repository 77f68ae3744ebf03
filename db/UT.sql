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
-- A dialog opened without a menu (the instant stock of 021 AP_frmIVB) logs its print with no @MenuID.
CREATE PROCEDURE UT_spAuditLog_Save @MenuID nvarchar(20) = NULL, @WorkStation nvarchar(100), @UserID nvarchar(50), @ActionID nvarchar(20),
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
    -- A report left unticked does not undo the one chosen (UT_frmAutoMail sends every row it changed).
    IF @IsAuto = 0 AND EXISTS (SELECT 1 FROM UT_tblAutoMail WHERE TransID = @TransID AND UserID = @UserID AND IsAuto = 1 AND RptRowID <> @RptRowID)
        RETURN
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
-- Messages sent from a screen (021 UT_frmMessage): the recipients picked go to the staging rows under the message's
-- SessionID, then the message is saved with one row for each of them.
CREATE TABLE UT_tblMessageDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    RecipientID nvarchar(50) NOT NULL
)
GO
CREATE PROCEDURE UT_spMessageDetailTmp_Save @RecipientID nvarchar(50), @SessionID nvarchar(50)
AS
    INSERT INTO UT_tblMessageDetailTmp (SessionID, RecipientID) VALUES (@SessionID, @RecipientID)
GO
CREATE PROCEDURE UT_spMessage_Save @MRowID nvarchar(50), @PRowID nvarchar(50), @CRowID nvarchar(50), @SenderID nvarchar(50), @MenuID nvarchar(20),
    @EntryID nvarchar(50), @DocID nvarchar(50), @Subject nvarchar(250), @Messages nvarchar(max), @SendDate datetime, @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM UT_tblMessageDetailTmp WHERE SessionID = @SessionID)
    BEGIN
        RAISERROR ('UT_spMessage_Save: the message has no recipient.', 16, 1)
        RETURN
    END
    DELETE FROM UT_tblMessageDetail WHERE MRowID = @MRowID
    DELETE FROM UT_tblMessage WHERE MRowID = @MRowID
    INSERT INTO UT_tblMessage (MRowID, PRowID, CRowID, SenderID, MenuID, EntryID, DocID, [Subject], Messages, SendDate)
    VALUES (@MRowID, @PRowID, @CRowID, @SenderID, @MenuID, @EntryID, @DocID, @Subject, @Messages, ISNULL(@SendDate, GETDATE()))
    INSERT INTO UT_tblMessageDetail (RowID, MRowID, RecipientID)
    SELECT CONVERT(nvarchar(50), NEWID()), @MRowID, RecipientID FROM (SELECT DISTINCT RecipientID FROM UT_tblMessageDetailTmp WHERE SessionID = @SessionID) R
    DELETE FROM UT_tblMessageDetailTmp WHERE SessionID = @SessionID
END
GO
-- The message a received row (@RowID) belongs to, for the reply: its thread (MRowID), the row, and what it was about.
CREATE PROCEDURE UT_spMessage_Reply @RowID nvarchar(50)
AS
    SELECT ISNULL(M.MenuID, '') AS MenuID, M.MRowID, D.RowID, ISNULL(M.EntryID, '') AS EntryID, ISNULL(M.DocID, '') AS DocID,
        ISNULL(M.[Subject], '') AS [Subject], M.SenderID
    FROM UT_tblMessageDetail D INNER JOIN UT_tblMessage M ON M.MRowID = D.MRowID
    WHERE (D.RowID = @RowID)
GO
-- Whom a reply to the message @MRowID goes to: its sender.
CREATE PROCEDURE UT_spMessage_Tick @MRowID nvarchar(50)
AS
    SELECT SenderID FROM UT_tblMessage WHERE (MRowID = @MRowID)
GO
-- A user's usual recipients for the messages of a screen (UT_frmMessage: Lấy / Lưu).
CREATE TABLE UT_tblMessageSetup (
    UserID nvarchar(50) NOT NULL,
    MenuID nvarchar(20) NOT NULL,
    RecipientID nvarchar(50) NOT NULL,
    PRIMARY KEY (UserID, MenuID, RecipientID)
)
GO
CREATE PROCEDURE UT_spMessageSetup_Get @UserID nvarchar(50), @MenuID nvarchar(20)
AS
    SELECT RecipientID FROM UT_tblMessageSetup WHERE (UserID = @UserID) AND (MenuID = ISNULL(@MenuID, '')) ORDER BY RecipientID
GO
CREATE PROCEDURE UT_spMessageSetup_Save @UserID nvarchar(50), @MenuID nvarchar(20), @RecipientID nvarchar(50)
AS
    IF NOT EXISTS (SELECT 1 FROM UT_tblMessageSetup WHERE UserID = @UserID AND MenuID = ISNULL(@MenuID, '') AND RecipientID = @RecipientID)
        INSERT INTO UT_tblMessageSetup (UserID, MenuID, RecipientID) VALUES (@UserID, ISNULL(@MenuID, ''), @RecipientID)
GO
CREATE PROCEDURE UT_spMessageSetup_Del @UserID nvarchar(50), @MenuID nvarchar(20)
AS
    DELETE FROM UT_tblMessageSetup WHERE (UserID = @UserID) AND (MenuID = ISNULL(@MenuID, ''))
GO
-- The report layouts a user may mail automatically for the documents of @TransID (021 UT_frmAutoMail): those whose
-- ReportID is like @ReportID, IsAuto on the one chosen.
CREATE PROCEDURE UT_spAutoMail_Load @TransID nvarchar(50), @UserID nvarchar(50), @ReportID nvarchar(50)
AS
    SELECT R.RowID, R.ReportID, R.ReportName, R.ReportFile,
        CONVERT(BIT, CASE WHEN A.IsAuto = 1 AND A.RptRowID = R.RowID THEN 1 ELSE 0 END) AS IsAuto
    FROM AP_tblFastReportList R LEFT JOIN UT_tblAutoMail A ON A.TransID = @TransID AND A.UserID = @UserID
    WHERE (R.ReportID LIKE @ReportID)
    ORDER BY R.ReportID, R.iOrder, R.RowID
GO
CREATE PROCEDURE UT_spAutoMail_Del @TransID nvarchar(50), @UserID nvarchar(50)
AS
    DELETE FROM UT_tblAutoMail WHERE (TransID = @TransID) AND (UserID = @UserID)
GO
-- The alerts of the open documents (the server's ALERT step), for everyone: sales (SO) and purchase (PO) orders and the
-- production (PM) and processing (OM) orders by their earliest due date (level 1 overdue, 2 due today, 3 due within
-- three days), every one of these, production plans (PP) and payment requests (DP) waiting for approval (level 4), the
-- payment requests by their date, production and processing orders whose materials are due but not all issued (level
-- 8), and production norms waiting for approval (PN, level 1). Alerts logged without a document stay.
CREATE PROCEDURE UT_spAlertLog_Save
AS
BEGIN
    SELECT 'SO' AS AlertID, G.TransID, G.MRowID, G.DocumentID, G.iApp,
        (SELECT MIN(D.Date2) FROM SI_tblSellingOrderDetail D WHERE D.MRowID = G.MRowID) AS DueDate
    INTO #AlertDoc FROM SI_tblSellingOrder G WHERE (G.IsClosed = 0) AND (G.iStatus < 2)
    UNION ALL
    SELECT 'PO', G.TransID, G.MRowID, G.DocumentID, G.iApp, (SELECT MIN(D.Date2) FROM PI_tblPurchasingOrderDetail D WHERE D.MRowID = G.MRowID)
    FROM PI_tblPurchasingOrder G WHERE (G.IsClosed = 0) AND (G.iStatus < 2)
    UNION ALL
    SELECT G.TransID, G.TransID, G.MRowID, G.DocumentID, G.iApp, (SELECT MIN(F.Date2) FROM PM_tblProductionOrderF F WHERE F.MRowID = G.MRowID)
    FROM PM_tblProductionOrder G WHERE (G.IsClosed = 0) AND (G.iStatus < 2) AND (G.TransID IN ('PM', 'OM'))
    UNION ALL
    SELECT 'PP', G.TransID, G.MRowID, G.DocumentID, G.iApp, NULL FROM PM_tblProductionPlan G WHERE (G.IsClosed = 0)
    UNION ALL
    SELECT 'DP', G.TransID, G.MRowID, G.DocumentID, G.iApp, G.RequestDate FROM CB_tblPRRequest G WHERE (G.IsClosed = 0) AND (G.TransID = 'DP')
    DELETE FROM UT_tblAlertLog WHERE MRowID IS NOT NULL
    INSERT INTO UT_tblAlertLog (RowID, AlertID, iLevel, UserID, TransID, MRowID, DocumentID)
    SELECT CONVERT(nvarchar(50), NEWID()), AlertID, CASE WHEN DATEDIFF(DAY, GETDATE(), DueDate) < 0 THEN 1
        WHEN DATEDIFF(DAY, GETDATE(), DueDate) = 0 THEN 2 ELSE 3 END, '', TransID, MRowID, DocumentID
    FROM #AlertDoc WHERE (DueDate IS NOT NULL) AND (DATEDIFF(DAY, GETDATE(), DueDate) <= 3)
    INSERT INTO UT_tblAlertLog (RowID, AlertID, iLevel, UserID, TransID, MRowID, DocumentID)
    SELECT CONVERT(nvarchar(50), NEWID()), AlertID, 4, '', TransID, MRowID, DocumentID FROM #AlertDoc WHERE (iApp = 1)
    INSERT INTO UT_tblAlertLog (RowID, AlertID, iLevel, UserID, TransID, MRowID, DocumentID)
    SELECT CONVERT(nvarchar(50), NEWID()), G.TransID, 8, '', G.TransID, G.MRowID, G.DocumentID
    FROM PM_tblProductionOrder G
    WHERE (G.IsClosed = 0) AND (G.iStatus < 2) AND (G.TransID IN ('PM', 'OM'))
        AND (SELECT MIN(M.Date1) FROM PM_tblProductionOrderM M WHERE M.MRowID = G.MRowID) <= GETDATE()
        AND ISNULL((SELECT SUM(M.InvQty) FROM PM_tblProductionOrderM M WHERE M.MRowID = G.MRowID), 0)
            > ISNULL((SELECT SUM(E.InvQty) FROM PM_tblProductionMExportDetail E WHERE E.PMMRowID = G.MRowID), 0)
    INSERT INTO UT_tblAlertLog (RowID, AlertID, iLevel, UserID, TransID, MRowID, DocumentID)
    SELECT CONVERT(nvarchar(50), NEWID()), 'PN', 1, '', TransID, MRowID, FItemID FROM PM_tblProductionNorm WHERE (iApp = 1) AND (IsClosed = 0)
    DROP TABLE #AlertDoc
END
GO
