-- AD: database maintenance (025 AP_frmDataMaint through Libs JS_DataMaint, and the 006 server's DMT step).

-- Rebuilds the indexes of every table (on the SQL Server stand-in DBCC does nothing: SQLite keeps its indexes itself).
CREATE PROCEDURE AD_spReIndex
AS
BEGIN
    DECLARE @Name nvarchar(300), @Last nvarchar(300)
    SET @Last = ''
    SET @Name = NULL
    SELECT TOP 1 @Name = name FROM sys.tables WHERE name > @Last ORDER BY name
    WHILE @Name IS NOT NULL
    BEGIN
        EXEC ('DBCC DBREINDEX (''' + @Name + ''')')
        SET @Last = @Name
        SET @Name = NULL
        SELECT TOP 1 @Name = name FROM sys.tables WHERE name > @Last ORDER BY name
    END
END
GO
-- The maintenance pass of the database @DataName: clear the scratch data, then rebuild the indexes.
CREATE PROCEDURE AD_spDataMaint @DataName nvarchar(128) = NULL
AS
BEGIN
    EXEC AP_spClear
    EXEC AD_spReIndex
END
GO
