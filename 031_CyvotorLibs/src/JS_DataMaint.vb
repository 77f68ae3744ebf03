' Runs SQL Server maintenance on the current database: clearing and reindexing through stored
' procedures, shrinking log and data files, and writing a full backup. ShrinkLog switches recovery
' to SIMPLE, shrinks each log file and then restores FULL, so those three steps must stay in that
' order. DataBackup asks the server whether Path exists as a folder through FolderExists and
' otherwise falls back to DataFolder. Both folder checks run on the database server, not the
' client. The Is* flags and Path are plain settings, and of the maintenance methods only
' DataBackup reads one of them.
Imports System.IO

Public Class JS_DataMaint

    Private _Path As String = ""
    Private _IsClear As Boolean = True
    Private _IsLog As Boolean = True
    Private _IsData As Boolean = True
    Private _IsBak As Boolean = True
    Public Property Path() As String
        Get
            Return _Path
        End Get
        Set(ByVal value As String)
            _Path = value
        End Set
    End Property
    Public Property IsClear() As String
        Get
            Return _IsClear
        End Get
        Set(ByVal value As String)
            _IsClear = value
        End Set
    End Property
    Public Property IsLog() As String
        Get
            Return _IsLog
        End Get
        Set(ByVal value As String)
            _IsLog = value
        End Set
    End Property
    Public Property IsData() As String
        Get
            Return _IsData
        End Get
        Set(ByVal value As String)
            _IsData = value
        End Set
    End Property
    Public Property IsBak() As String
        Get
            Return _IsBak
        End Get
        Set(ByVal value As String)
            _IsBak = value
        End Set
    End Property
    Public Sub New()

        Data.JS_sConnectString("")
    End Sub
    Public Sub DataClean()
        ' The return value of the procedure call is ignored and any exception is swallowed, so
        ' callers get no signal whether the clear ran.
        Dim _SQL As String = "EXEC AP_spClear"
        Try
            Data.JS_fExecuteNonQueryNoTrans(_SQL)
        Catch ex As Exception

        End Try
    End Sub
    Public Sub DataIndex()
        Dim _SQL As String = "EXEC AD_spReIndex"
        Try
            Data.JS_fExecuteNonQueryNoTrans(_SQL)
        Catch ex As Exception

        End Try
    End Sub

    Public Function ShrinkLog() As Boolean
        Dim _SQL As String
        Dim _Ok As Boolean = False
        Dim _Name As String

        Try
            ' Under SIMPLE recovery the log can be truncated, which lets the shrink below release
            ' log space. The database name has any ] doubled so it stays inside the bracketed
            ' identifier.
            _SQL = "ALTER DATABASE [" & Replace(CNN.JS_SQLData, "]", "]]") & "] SET RECOVERY SIMPLE"
            If Data.JS_fExecuteNonQueryNoTrans(_SQL) Then _Ok = True
        Catch ex As Exception
        End Try

        ' sys.database_files type 1 rows are log files, and each one is shrunk to a 2 MB target. A
        ' failure on one file is caught so the remaining files and the switch back to FULL still
        ' run.
        _SQL = "SELECT [Name] FROM sys.database_files WHERE type=1"
        Dim dt As DataTable = Data.JS_fReturnDataTable(_SQL, False)
        If dt.Rows.Count > 0 Then
            For Count As Integer = 0 To dt.Rows.Count - 1
                Try
                    _Name = dt.Rows(Count)(0).ToString
                    _SQL = "DBCC SHRINKFILE([" & Replace(_Name, "]", "]]") & "], 2)"
                    If Data.JS_fExecuteNonQueryNoTrans(_SQL) Then _Ok = True
                Catch ex As Exception
                End Try

            Next
        End If

        Try
            ' Recovery is put back to FULL even if the shrink failed, so the database does not
            ' stay in SIMPLE mode.
            _SQL = "ALTER DATABASE [" & Replace(CNN.JS_SQLData, "]", "]]") & "] SET RECOVERY FULL"
            If Data.JS_fExecuteNonQueryNoTrans(_SQL) Then _Ok = True
        Catch ex As Exception
        End Try

        ' Returns True when at least one step above succeeded.
        Return _Ok
    End Function
    Public Function ShrinkData() As Boolean
        Dim _SQL As String
        Dim _Name As String
        ' Starts at True and turns False only when a shrink call returns False. A shrink that
        ' throws is caught and leaves the result unchanged.
        Dim _Ok As Boolean = True

        ' Type 0 rows are data files. With no target size, each SHRINKFILE shrinks its file as far
        ' as SQL Server allows.
        _SQL = "SELECT [Name] FROM sys.database_files WHERE type=0"
        Dim dt As DataTable = Data.JS_fReturnDataTable(_SQL, False)
        If dt.Rows.Count > 0 Then

            For Count As Integer = 0 To dt.Rows.Count - 1

                _Name = dt.Rows(Count)(0).ToString
                _SQL = "DBCC SHRINKFILE([" & Replace(_Name, "]", "]]") & "])"
                Try
                    If Not Data.JS_fExecuteNonQueryNoTrans(_SQL) Then _Ok = False
                Catch ex As Exception
                End Try
            Next
        End If
        Return _Ok
    End Function
    Public Function DataBackup() As Boolean
        Dim _Path As String
        ' Me._Path is the Path property. The local _Path shadows it and holds the full backup file
        ' name.
        If FolderExists(Me._Path) Then
            _Path = Me._Path & "\" & BackupName()
        Else
            _Path = DataFolder() & "\" & BackupName()
        End If

        ' Single quotes in the path are doubled for the T-SQL string literal. WITH INIT overwrites
        ' any backup sets already in a file of the same name.
        Dim _SQL As String = "BACKUP DATABASE [" & Replace(CNN.JS_SQLData, "]", "]]") & "] To Disk = '" & Replace(Trim(_Path), "'", "''") & "' with INIT"
        Try
            Data.JS_fExecuteNonQueryNoTrans(_SQL)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function FolderExists(ByVal _Folder As String) As Boolean
        Dim dt As DataTable
        Dim _SQL As String

        ' xp_fileexist returns one row whose second column is the "is a directory" flag, so True
        ' here means the folder exists on the server. A Nothing folder is sent as an empty string.
        _SQL = "EXEC master.dbo.xp_fileexist @Folder"
        dt = New DataTable
        dt = Data.JS_fReturnDataTable(_SQL, New String() {"@Folder"}, New Object() {If(_Folder, "")}, False)

        If dt.Rows.Count > 0 Then
            Return dt.Rows(0)(1)
        Else
            Return False
        End If

    End Function
    Public Function DataFolder() As String
        Dim _SQL As String
        Dim _Path As String
        ' The backup folder falls back to the directory of the first data file's physical path, as
        ' the server sees it.
        _SQL = "SELECT TOP 1 physical_name FROM sys.database_files WHERE type=0"
        _Path = Data.JS_fReturn1Value(_SQL, False)

        Dim dirfile As New FileInfo(_Path)
        Return dirfile.DirectoryName
    End Function
    Public Function BackupName() As String
        Dim _Result As String
        ' The name is the database name, then _, an eight-digit year-month-day, a 12-hour hour and
        ' minute, the AM/PM designator and then .Bak. Two backups in the same minute get the same
        ' name and WITH INIT overwrites the first.
        _Result = CNN.JS_SQLData & "_" & Format(Now, "yyyyMMdd") & Format(Now, "hhmmtt") & ".Bak"
        Return _Result
    End Function


End Class
