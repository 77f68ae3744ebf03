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
-- The workstations registered for this company (from the licence server), staged for one read of 023 AP_frmClient.
CREATE TABLE UT_tblClientTmp (
    SessionID nvarchar(50) NOT NULL,
    ClientID nvarchar(50) NOT NULL,
    CompanyID nvarchar(50) NULL,
    SiteKeyID nvarchar(50) NULL,
    DataName nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    iCount int NOT NULL DEFAULT 0,
    Net_AddressIP nvarchar(50) NULL,
    Net_AddressID nvarchar(50) NULL,
    ClientName nvarchar(50) NULL,
    LastUsedDate datetime NULL,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NULL
)
GO
CREATE PROCEDURE UT_spClientTmp_Save @SessionID nvarchar(50), @ClientID nvarchar(50), @CompanyID nvarchar(50), @SiteKeyID nvarchar(50),
    @DataName nvarchar(50), @BranchID nvarchar(50), @iCount int, @Net_AddressIP nvarchar(50), @Net_AddressID nvarchar(50),
    @ClientName nvarchar(50), @LastUsedDate datetime, @IsLocked bit, @CreatorID nvarchar(50), @CreatedDate datetime
AS
    INSERT INTO UT_tblClientTmp (SessionID, ClientID, CompanyID, SiteKeyID, DataName, BranchID, iCount, Net_AddressIP, Net_AddressID,
        ClientName, LastUsedDate, IsLocked, CreatorID, CreatedDate)
    VALUES (@SessionID, @ClientID, @CompanyID, @SiteKeyID, @DataName, @BranchID, ISNULL(@iCount, 0), @Net_AddressIP, @Net_AddressID,
        @ClientName, @LastUsedDate, ISNULL(@IsLocked, 0), @CreatorID, @CreatedDate)
GO
-- The staged workstations of database @DataName: Online while one of them holds a connection to it on this server.
CREATE PROCEDURE UT_spClientTmp @SessionID nvarchar(50), @DataName nvarchar(50)
AS
BEGIN
    SELECT CASE WHEN EXISTS (SELECT 1 FROM master.dbo.sysprocesses P WHERE P.hostname = C.ClientName AND DB_NAME(P.dbid) = @DataName)
            THEN 'Online' ELSE 'Offline' END AS StatusName, C.ClientID, C.IsLocked, C.ClientName, C.Net_AddressIP, C.BranchID,
        C.iCount, C.LastUsedDate, C.CompanyID, C.DataName
    FROM UT_tblClientTmp C WHERE (C.SessionID = @SessionID) AND (C.DataName = @DataName) ORDER BY C.ClientName
    DELETE FROM UT_tblClientTmp WHERE SessionID = @SessionID
END
GO
-- The audit log of Date1..Date2 for the users matching @UserID (a LIKE pattern), into z<OutputName>_UT_tmpAuditLog.
CREATE PROCEDURE UT_rptAuditLog @Date1 datetime, @Date2 datetime, @UserID nvarchar(50) = '%', @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @Name nvarchar(300), @SQL nvarchar(max)
    SET @Name = 'z' + @OutputName + '_UT_tmpAuditLog'
    IF OBJECT_ID(@Name) IS NOT NULL EXEC ('DROP TABLE [' + @Name + ']')
    SET @SQL = 'SELECT L.LogDate, L.UserID, U.UserName, L.MenuID, M.MenuNameVN AS MenuName, L.WorkStation, L.ActionID, L.EntryID, L.EntryValue '
        + 'INTO [' + @Name + '] FROM UT_tblAuditLog L LEFT JOIN AP_tblUserList U ON U.UserID = L.UserID '
        + 'LEFT JOIN AP_tblMenuList M ON M.MenuID = L.MenuID '
        + 'WHERE (CONVERT(date, L.LogDate) BETWEEN CONVERT(date, @Date1) AND CONVERT(date, @Date2)) AND (ISNULL(L.UserID, '''') LIKE @UserID) '
        + 'ORDER BY L.LogDate, L.RowID'
    EXEC sp_executesql @SQL, N'@Date1 datetime, @Date2 datetime, @UserID nvarchar(50)', @Date1 = @Date1, @Date2 = @Date2, @UserID = @UserID
END
GO
-- The alerts logged in Date1..Date2 for the users matching @UserID (those logged for everyone included), with the
-- names of their kind and level, into z<OutputName>_UT_tmpAlertLog.
CREATE PROCEDURE UT_rptAlertLog @Date1 datetime, @Date2 datetime, @UserID nvarchar(50) = '%', @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @Name nvarchar(300), @SQL nvarchar(max)
    SET @Name = 'z' + @OutputName + '_UT_tmpAlertLog'
    IF OBJECT_ID(@Name) IS NOT NULL EXEC ('DROP TABLE [' + @Name + ']')
    SET @SQL = 'SELECT L.LogDate, L.AlertID, K.CodeName AS AlertName, L.iLevel, V.CodeName AS LevelName, ISNULL(L.UserID, '''') AS UserID, '
        + 'U.UserName, L.TransID, L.DocumentID, L.MRowID INTO [' + @Name + '] FROM UT_tblAlertLog L '
        + 'LEFT JOIN UT_tblAlertList K ON K.CodeID = L.AlertID '
        + 'LEFT JOIN UT_tblAlertList V ON V.ParentID = L.AlertID AND V.CodeID = L.AlertID + CONVERT(nvarchar(3), L.iLevel) '
        + 'LEFT JOIN AP_tblUserList U ON U.UserID = L.UserID '
        + 'WHERE (CONVERT(date, L.LogDate) BETWEEN CONVERT(date, @Date1) AND CONVERT(date, @Date2)) '
        + 'AND (ISNULL(L.UserID, '''') = '''' OR L.UserID LIKE @UserID) ORDER BY L.LogDate, L.AlertID'
    EXEC sp_executesql @SQL, N'@Date1 datetime, @Date2 datetime, @UserID nvarchar(50)', @Date1 = @Date1, @Date2 = @Date2, @UserID = @UserID
END
GO
-- Excel imports (033 UT_frmImportPI, UT_frmImportSI, UT_frmImportII and its IE, IT, PN forms): JS_frmImport loads the
-- sheet U<ImportID> (UPI, USI, UII, UIE, UIT, UPN) into z<OutputName>_U<ImportID>, one row a document line. Its rows
-- are staged here in the sheet's order (iLine), each line with its own RowID and the RowID of its document's first line
-- as the document's MRowID.
CREATE TABLE UT_tblImportTmp (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    OutputName nvarchar(100) NOT NULL,
    ImportID nvarchar(10) NOT NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    ObjectID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    ItemID nvarchar(50) NULL,
    StoreID nvarchar(50) NULL,
    StoreID2 nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    Price decimal(28, 4) NOT NULL DEFAULT 0,
    VATID nvarchar(50) NULL,
    iLine int IDENTITY(1, 1) NOT NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
-- The sheet's columns by kind: purchases and sales carry a price (InvCost, InvUnit) and a VAT code, stock receipts and
-- issues a cost, transfers the store moved from and to (StoreID1, StoreID2), production norms the finished item
-- (FItemID, as the document) and its materials (MItemID).
CREATE PROCEDURE UT_spImport_Tmp @ImportID nvarchar(10), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @Cols nvarchar(500)
    SET @Cols = CASE @ImportID
        WHEN 'PI' THEN 'DocumentID, DocumentDate, ObjectID, MemoVN, ItemID, StoreID, NULL, InvQty, InvCost, VATID'
        WHEN 'SI' THEN 'DocumentID, DocumentDate, ObjectID, MemoVN, ItemID, StoreID, NULL, InvQty, InvUnit, VATID'
        WHEN 'IT' THEN 'DocumentID, DocumentDate, NULL, MemoVN, ItemID, StoreID1, StoreID2, InvQty, 0, NULL'
        WHEN 'PN' THEN 'FItemID, NULL, NULL, MemoVN, MItemID, NULL, NULL, InvQty, 0, NULL'
        ELSE 'DocumentID, DocumentDate, ObjectID, MemoVN, ItemID, StoreID, NULL, InvQty, InvCost, NULL' END
    DELETE FROM UT_tblImportTmp WHERE OutputName = @OutputName
    EXEC ('INSERT INTO UT_tblImportTmp (RowID, OutputName, ImportID, DocumentID, DocumentDate, ObjectID, MemoVN, ItemID, StoreID, StoreID2, InvQty, Price, VATID) '
        + 'SELECT NEWID(), ''' + @OutputName + ''', ''' + @ImportID + ''', S.* FROM (SELECT ' + @Cols + ' FROM [z' + @OutputName + '_U' + @ImportID
        + ']) S (DocumentID, DocumentDate, ObjectID, MemoVN, ItemID, StoreID, StoreID2, InvQty, Price, VATID) WHERE ISNULL(S.DocumentID, '''') <> ''''')
    UPDATE UT_tblImportTmp SET iRow = (SELECT COUNT(*) FROM UT_tblImportTmp X WHERE X.OutputName = UT_tblImportTmp.OutputName
        AND X.DocumentID = UT_tblImportTmp.DocumentID AND X.iLine <= UT_tblImportTmp.iLine)
    WHERE OutputName = @OutputName
    UPDATE UT_tblImportTmp SET MRowID = (SELECT X.RowID FROM UT_tblImportTmp X WHERE X.OutputName = UT_tblImportTmp.OutputName
        AND X.DocumentID = UT_tblImportTmp.DocumentID AND X.iRow = 1)
    WHERE OutputName = @OutputName
END
GO
-- The sheet read (@IsDetail 0: its documents with their amount; 1: their lines).
CREATE PROCEDURE UT_spImport_Load @ImportID nvarchar(10), @IsDetail bit, @OutputName nvarchar(100)
AS
BEGIN
    IF @IsDetail = 0
    BEGIN
        EXEC UT_spImport_Tmp @ImportID, @OutputName
        SELECT T.DocumentID, MIN(T.DocumentDate) AS DocumentDate, MIN(T.ObjectID) AS ObjectID, MIN(O.ObjectName) AS ObjectName,
            MIN(T.MemoVN) AS MemoVN, SUM(T.InvQty) AS InvQty, SUM(ROUND(T.InvQty * T.Price, 0)) AS Amount
        FROM UT_tblImportTmp T LEFT JOIN CF_tblObjectList O ON O.ObjectID = T.ObjectID
        WHERE T.OutputName = @OutputName GROUP BY T.DocumentID ORDER BY T.DocumentID
    END
    ELSE
        SELECT T.DocumentID, T.ItemID, I.ItemName, I.InvUMID, T.StoreID, T.StoreID2, T.InvQty, T.Price, ROUND(T.InvQty * T.Price, 0) AS Amount,
            T.VATID, T.iRow
        FROM UT_tblImportTmp T LEFT JOIN CF_tblItemList I ON I.ItemID = T.ItemID
        WHERE T.OutputName = @OutputName ORDER BY T.DocumentID, T.iRow
END
GO
CREATE PROCEDURE UT_spImportPI_Load @IsDetail bit, @OutputName nvarchar(100)
AS
    EXEC UT_spImport_Load 'PI', @IsDetail, @OutputName
GO
CREATE PROCEDURE UT_spImportSI_Load @IsDetail bit, @OutputName nvarchar(100)
AS
    EXEC UT_spImport_Load 'SI', @IsDetail, @OutputName
GO
CREATE PROCEDURE UT_spImportII_Load @IsDetail bit, @OutputName nvarchar(100)
AS
    EXEC UT_spImport_Load 'II', @IsDetail, @OutputName
GO
CREATE PROCEDURE UT_spImportIE_Load @IsDetail bit, @OutputName nvarchar(100)
AS
    EXEC UT_spImport_Load 'IE', @IsDetail, @OutputName
GO
CREATE PROCEDURE UT_spImportIT_Load @IsDetail bit, @OutputName nvarchar(100)
AS
    EXEC UT_spImport_Load 'IT', @IsDetail, @OutputName
GO
CREATE PROCEDURE UT_spImportPN_Load @IsDetail bit, @OutputName nvarchar(100)
AS
    EXEC UT_spImport_Load 'PN', @IsDetail, @OutputName
GO
-- The documents of the sheet that are already stored.
CREATE PROCEDURE UT_spImportPI_Dup @OutputName nvarchar(100)
AS
    SELECT DISTINCT T.DocumentID, D.DocumentDate FROM UT_tblImportTmp T INNER JOIN PI_tblPurchasingItem D ON D.DocumentID = T.DocumentID
    WHERE T.OutputName = @OutputName
GO
CREATE PROCEDURE UT_spImportSI_Dup @OutputName nvarchar(100)
AS
    SELECT DISTINCT T.DocumentID, D.DocumentDate FROM UT_tblImportTmp T INNER JOIN SI_tblSellingItem D ON D.DocumentID = T.DocumentID
    WHERE T.OutputName = @OutputName
GO
CREATE PROCEDURE UT_spImportII_Dup @OutputName nvarchar(100)
AS
    SELECT DISTINCT T.DocumentID, D.DocumentDate FROM UT_tblImportTmp T INNER JOIN IV_tblIEInventory D ON D.DocumentID = T.DocumentID
    WHERE T.OutputName = @OutputName AND D.TransID = 'II'
GO
CREATE PROCEDURE UT_spImportIE_Dup @OutputName nvarchar(100)
AS
    SELECT DISTINCT T.DocumentID, D.DocumentDate FROM UT_tblImportTmp T INNER JOIN IV_tblIEInventory D ON D.DocumentID = T.DocumentID
    WHERE T.OutputName = @OutputName AND D.TransID = 'IE'
GO
CREATE PROCEDURE UT_spImportIT_Dup @OutputName nvarchar(100)
AS
    SELECT DISTINCT T.DocumentID, D.DocumentDate FROM UT_tblImportTmp T INNER JOIN IV_tblTransferItem D ON D.DocumentID = T.DocumentID
    WHERE T.OutputName = @OutputName
GO
CREATE PROCEDURE UT_spImportPN_Dup @OutputName nvarchar(100)
AS
    SELECT DISTINCT T.DocumentID, D.CreatedDate AS DocumentDate FROM UT_tblImportTmp T INNER JOIN PM_tblProductionNorm D ON D.FItemID = T.DocumentID
    WHERE T.OutputName = @OutputName
GO
-- The branch an import's documents go to: the importing user's.
CREATE FUNCTION UT_fImportBranch (@UserID nvarchar(50))
RETURNS nvarchar(50)
AS
BEGIN
    RETURN (SELECT ISNULL(U.BranchID, (SELECT MIN(BranchID) FROM AP_tblBranchList)) FROM AP_tblUserList U WHERE U.UserID = @UserID)
END
GO
-- The staged documents dated in Date1..Date2 become purchases (the profile gives their type, currency, supplier, store
-- and accounts where the sheet leaves them out, the supplier its payable account as on the screen); amounts in that currency
-- at its current rate (the base currency's 1), into the base currency as the screens' Orgl2Base: divided by the rate where the
-- currency's IsMultiply is 0, else times it; VAT at the line's VAT rate, each line's stock quantity and cost by the item's
-- factor as the screen's lines. The purchases of Date1..Date2 are then posted, as the screen's save and
-- the re-posting do: their stock receipts, journal entries and payables.
CREATE PROCEDURE UT_spImportPI_Save @Date1 datetime, @Date2 datetime, @iData tinyint, @ProfileID nvarchar(50), @CreatorID nvarchar(50),
    @OutputName nvarchar(100)
AS
BEGIN
    INSERT INTO PI_tblPurchasingItem (MRowID, StampID, DocumentID, DocumentDate, DebtDate, PeriodID, TransID, MemoVN, ProfileID, BranchID, ObjectID,
        InvObjectID, OrglID, OrglRate, DebtAcctID, VATAcctID, iData, IsImport, CreatorID)
    SELECT T.MRowID, CONVERT(nvarchar(50), NEWID()), T.DocumentID, T.DocumentDate, T.DocumentDate, CONVERT(nvarchar(7), T.DocumentDate, 111), P.TransID, T.MemoVN, P.ProfileID,
        dbo.UT_fImportBranch(@CreatorID), ISNULL(T.ObjectID, P.ObjectID), ISNULL(T.ObjectID, P.ObjectID),
        ISNULL(NULLIF(P.OrglID, ''), (SELECT BaseID FROM AP_tblSetup WHERE IsActive = 1)), ISNULL(F.ToDayRate, 1), ISNULL(O.DebtPayAcctID, P.AcctID1), P.VATAcctID, @iData, 1, @CreatorID
    FROM UT_tblImportTmp T INNER JOIN AP_tblProfileList P ON P.ProfileID = @ProfileID LEFT JOIN CF_tblForgList F ON F.ForgID = P.OrglID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = ISNULL(T.ObjectID, P.ObjectID)
    WHERE T.OutputName = @OutputName AND T.RowID = T.MRowID AND CONVERT(date, T.DocumentDate) BETWEEN CONVERT(date, @Date1) AND CONVERT(date, @Date2)
    INSERT INTO PI_tblPurchasingItemDetail (RowID, MRowID, ItemID, StoreID, Factor, InvQty, VolQty, InvCost, VolCost, OrglAmtBefDisc, BaseAmtBefDisc, VATID,
        OrglAmtBefVAT, BaseAmtBefVAT, OrglAmtVAT, BaseAmtVAT, OrglAmtAftVAT, BaseAmtAftVAT, InvAcctID, iRow)
    SELECT T.RowID, T.MRowID, T.ItemID, ISNULL(T.StoreID, P.StoreID1), ISNULL(I.Factor1, 1), T.InvQty, T.InvQty * ISNULL(I.Factor1, 1), T.Price,
        CASE WHEN I.Factor1 = 0 THEN 0 ELSE T.Price / ISNULL(I.Factor1, 1) END, A.Amt, A.Base, T.VATID, A.Amt, A.Base, A.VAT, A.BaseVAT,
        A.Amt + A.VAT, A.Base + A.BaseVAT, I.InvAcctID, T.iRow
    FROM UT_tblImportTmp T INNER JOIN PI_tblPurchasingItem M ON M.MRowID = T.MRowID
        INNER JOIN (SELECT RowID, Amt, ROUND(Amt * VATPer / 100, 0) AS VAT, Base, ROUND(Base * VATPer / 100, 0) AS BaseVAT
            FROM (SELECT X.RowID, ROUND(X.InvQty * X.Price, 0) AS Amt, ISNULL(V.VATPer, 0) AS VATPer,
                ROUND(CASE WHEN F.IsMultiply = 0 THEN ISNULL(X.InvQty * X.Price / NULLIF(H.OrglRate, 0), 0) ELSE X.InvQty * X.Price * H.OrglRate END, 0) AS Base
                FROM UT_tblImportTmp X INNER JOIN PI_tblPurchasingItem H ON H.MRowID = X.MRowID LEFT JOIN CF_tblVATList V ON V.VATID = X.VATID
                    LEFT JOIN CF_tblForgList F ON F.ForgID = H.OrglID
                WHERE X.OutputName = @OutputName) B) A ON A.RowID = T.RowID
        LEFT JOIN AP_tblProfileList P ON P.ProfileID = @ProfileID LEFT JOIN CF_tblItemList I ON I.ItemID = T.ItemID
    WHERE T.OutputName = @OutputName
    DELETE FROM UT_tblImportTmp WHERE OutputName = @OutputName
    EXEC PI_spPurchasingItem_Post '%', @Date1, @Date2
END
GO
-- The same for sales, at the selling price InvUnit, the customer's receivable account, the profile's cost (AcctID2) and revenue
-- (AcctID3) accounts, the invoice dated as the sale and lines of no colour ('') as on the screen.
CREATE PROCEDURE UT_spImportSI_Save @Date1 datetime, @Date2 datetime, @iData tinyint, @ProfileID nvarchar(50), @CreatorID nvarchar(50),
    @OutputName nvarchar(100)
AS
BEGIN
    INSERT INTO SI_tblSellingItem (MRowID, StampID, DocumentID, DocumentDate, DebtDate, InvDate, PeriodID, TransID, MemoVN, ProfileID, BranchID, ObjectID,
        InvObjectID, OrglID, OrglRate, DebtAcctID, VATAcctID, iData, CreatorID)
    SELECT T.MRowID, CONVERT(nvarchar(50), NEWID()), T.DocumentID, T.DocumentDate, T.DocumentDate, T.DocumentDate, CONVERT(nvarchar(7), T.DocumentDate, 111), P.TransID, T.MemoVN, P.ProfileID,
        dbo.UT_fImportBranch(@CreatorID), ISNULL(T.ObjectID, P.ObjectID), ISNULL(T.ObjectID, P.ObjectID),
        ISNULL(NULLIF(P.OrglID, ''), (SELECT BaseID FROM AP_tblSetup WHERE IsActive = 1)), ISNULL(F.ToDayRate, 1), ISNULL(O.DebtRecAcctID, P.AcctID1), P.VATAcctID, @iData, @CreatorID
    FROM UT_tblImportTmp T INNER JOIN AP_tblProfileList P ON P.ProfileID = @ProfileID LEFT JOIN CF_tblForgList F ON F.ForgID = P.OrglID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = ISNULL(T.ObjectID, P.ObjectID)
    WHERE T.OutputName = @OutputName AND T.RowID = T.MRowID AND CONVERT(date, T.DocumentDate) BETWEEN CONVERT(date, @Date1) AND CONVERT(date, @Date2)
    INSERT INTO SI_tblSellingItemDetail (RowID, MRowID, ItemID, ColorID, StoreID, Factor, InvQty, VolQty, InvUnit, VolUnit, OrglAmtBefDisc, BaseAmtBefDisc, VATID,
        OrglAmtBefVAT, BaseAmtBefVAT, OrglAmtVAT, BaseAmtVAT, OrglAmtAftVAT, BaseAmtAftVAT, InvAcctID, CostAcctID, SaleAcctID, iRow)
    SELECT T.RowID, T.MRowID, T.ItemID, '', ISNULL(T.StoreID, P.StoreID1), ISNULL(I.Factor1, 1), T.InvQty, T.InvQty * ISNULL(I.Factor1, 1), T.Price,
        CASE WHEN I.Factor1 = 0 THEN 0 ELSE T.Price / ISNULL(I.Factor1, 1) END, A.Amt, A.Base, T.VATID, A.Amt, A.Base, A.VAT, A.BaseVAT,
        A.Amt + A.VAT, A.Base + A.BaseVAT, I.InvAcctID, P.AcctID2, P.AcctID3, T.iRow
    FROM UT_tblImportTmp T INNER JOIN SI_tblSellingItem M ON M.MRowID = T.MRowID
        INNER JOIN (SELECT RowID, Amt, ROUND(Amt * VATPer / 100, 0) AS VAT, Base, ROUND(Base * VATPer / 100, 0) AS BaseVAT
            FROM (SELECT X.RowID, ROUND(X.InvQty * X.Price, 0) AS Amt, ISNULL(V.VATPer, 0) AS VATPer,
                ROUND(CASE WHEN F.IsMultiply = 0 THEN ISNULL(X.InvQty * X.Price / NULLIF(H.OrglRate, 0), 0) ELSE X.InvQty * X.Price * H.OrglRate END, 0) AS Base
                FROM UT_tblImportTmp X INNER JOIN SI_tblSellingItem H ON H.MRowID = X.MRowID LEFT JOIN CF_tblVATList V ON V.VATID = X.VATID
                    LEFT JOIN CF_tblForgList F ON F.ForgID = H.OrglID
                WHERE X.OutputName = @OutputName) B) A ON A.RowID = T.RowID
        LEFT JOIN AP_tblProfileList P ON P.ProfileID = @ProfileID LEFT JOIN CF_tblItemList I ON I.ItemID = T.ItemID
    WHERE T.OutputName = @OutputName
    DELETE FROM UT_tblImportTmp WHERE OutputName = @OutputName
    EXEC SI_spSellingItem_Post '%', @Date1, @Date2
END
GO
-- Stock receipts (II) and issues (IE) at the sheet's unit cost, posted as above.
CREATE PROCEDURE UT_spImport_IEInventory @Date1 datetime, @Date2 datetime, @iData tinyint, @ProfileID nvarchar(50), @CreatorID nvarchar(50),
    @OutputName nvarchar(100)
AS
BEGIN
    INSERT INTO IV_tblIEInventory (MRowID, StampID, DocumentID, DocumentDate, PeriodID, TransID, MemoVN, OrglID, ObjectID, ProfileID, BranchID, iData, CreatorID)
    SELECT T.MRowID, CONVERT(nvarchar(50), NEWID()), T.DocumentID, T.DocumentDate, CONVERT(nvarchar(7), T.DocumentDate, 111), P.TransID, T.MemoVN,
        ISNULL(NULLIF(P.OrglID, ''), (SELECT BaseID FROM AP_tblSetup WHERE IsActive = 1)), ISNULL(T.ObjectID, P.ObjectID), P.ProfileID,
        dbo.UT_fImportBranch(@CreatorID), @iData, @CreatorID
    FROM UT_tblImportTmp T INNER JOIN AP_tblProfileList P ON P.ProfileID = @ProfileID
    WHERE T.OutputName = @OutputName AND T.RowID = T.MRowID AND CONVERT(date, T.DocumentDate) BETWEEN CONVERT(date, @Date1) AND CONVERT(date, @Date2)
    INSERT INTO IV_tblIEInventoryDetail (RowID, MRowID, ItemID, StoreID, InvQty, InvCost, CostAmt, InvAcctID, OffAcctID, iRow)
    SELECT T.RowID, T.MRowID, T.ItemID, ISNULL(T.StoreID, P.StoreID1), T.InvQty, T.Price, ROUND(T.InvQty * T.Price, 0), I.InvAcctID, P.AcctID1, T.iRow
    FROM UT_tblImportTmp T INNER JOIN IV_tblIEInventory M ON M.MRowID = T.MRowID
        LEFT JOIN AP_tblProfileList P ON P.ProfileID = @ProfileID LEFT JOIN CF_tblItemList I ON I.ItemID = T.ItemID
    WHERE T.OutputName = @OutputName
    DELETE FROM UT_tblImportTmp WHERE OutputName = @OutputName
    EXEC IV_spIEInventory_Post '%', @Date1, @Date2
END
GO
CREATE PROCEDURE UT_spImportII_Save @Date1 datetime, @Date2 datetime, @iData tinyint, @ProfileID nvarchar(50), @CreatorID nvarchar(50),
    @OutputName nvarchar(100)
AS
    EXEC UT_spImport_IEInventory @Date1, @Date2, @iData, @ProfileID, @CreatorID, @OutputName
GO
CREATE PROCEDURE UT_spImportIE_Save @Date1 datetime, @Date2 datetime, @iData tinyint, @ProfileID nvarchar(50), @CreatorID nvarchar(50),
    @OutputName nvarchar(100)
AS
    EXEC UT_spImport_IEInventory @Date1, @Date2, @iData, @ProfileID, @CreatorID, @OutputName
GO
-- Transfers from StoreID1 to StoreID2 within the user's branch, posted as above.
CREATE PROCEDURE UT_spImportIT_Save @Date1 datetime, @Date2 datetime, @iData tinyint, @ProfileID nvarchar(50), @CreatorID nvarchar(50),
    @OutputName nvarchar(100)
AS
BEGIN
    INSERT INTO IV_tblTransferItem (MRowID, StampID, DocumentID, DocumentDate, PeriodID, TransID, MemoVN, OrglID, ProfileID, BranchID, iData, CreatorID)
    SELECT T.MRowID, CONVERT(nvarchar(50), NEWID()), T.DocumentID, T.DocumentDate, CONVERT(nvarchar(7), T.DocumentDate, 111), P.TransID, T.MemoVN,
        ISNULL(NULLIF(P.OrglID, ''), (SELECT BaseID FROM AP_tblSetup WHERE IsActive = 1)), P.ProfileID, dbo.UT_fImportBranch(@CreatorID), @iData, @CreatorID
    FROM UT_tblImportTmp T INNER JOIN AP_tblProfileList P ON P.ProfileID = @ProfileID
    WHERE T.OutputName = @OutputName AND T.RowID = T.MRowID AND CONVERT(date, T.DocumentDate) BETWEEN CONVERT(date, @Date1) AND CONVERT(date, @Date2)
    INSERT INTO IV_tblTransferItemDetail (RowID, MRowID, ItemID, StoreID1, StoreID2, InvQty, InvAcctID1, InvAcctID2, iRow)
    SELECT T.RowID, T.MRowID, T.ItemID, ISNULL(T.StoreID, P.StoreID1), ISNULL(T.StoreID2, P.StoreID2), T.InvQty, I.InvAcctID, I.InvAcctID, T.iRow
    FROM UT_tblImportTmp T INNER JOIN IV_tblTransferItem M ON M.MRowID = T.MRowID
        LEFT JOIN AP_tblProfileList P ON P.ProfileID = @ProfileID LEFT JOIN CF_tblItemList I ON I.ItemID = T.ItemID
    WHERE T.OutputName = @OutputName
    DELETE FROM UT_tblImportTmp WHERE OutputName = @OutputName
    EXEC IV_spTransferItem_Post '%', @Date1, @Date2
END
GO
-- Production norms: a finished item (FItemID) and the quantity of each material (MItemID) it takes; they carry no date.
CREATE PROCEDURE UT_spImportPN_Save @Date1 datetime, @Date2 datetime, @iData tinyint, @ProfileID nvarchar(50), @CreatorID nvarchar(50),
    @OutputName nvarchar(100)
AS
BEGIN
    INSERT INTO PM_tblProductionNorm (MRowID, StampID, FItemID, TransID, MemoVN, CreatorID)
    SELECT T.MRowID, CONVERT(nvarchar(50), NEWID()), T.DocumentID, P.TransID, T.MemoVN, @CreatorID
    FROM UT_tblImportTmp T INNER JOIN AP_tblProfileList P ON P.ProfileID = @ProfileID
    WHERE T.OutputName = @OutputName AND T.RowID = T.MRowID
    INSERT INTO PM_tblProductionNormMaterial (RowID, MRowID, MItemID, InvQty, iRow)
    SELECT T.RowID, T.MRowID, T.ItemID, T.InvQty, T.iRow FROM UT_tblImportTmp T WHERE T.OutputName = @OutputName
    DELETE FROM UT_tblImportTmp WHERE OutputName = @OutputName
END
GO
