' Holds one production-machine document in its properties and moves it to and from the database
' through stored procedures. DataLoad and DataExists call PM_spProductionMachine_Find with a WHERE
' text. DataGet does the same and copies the first row into the properties, which DataSave,
' DataDel and Print then send back, keyed by MRowID. The find calls and the save all pass the
' instance's SessionID, and DataLoad and DataExists first prepare a JS_Session for it. DataPrint
' fills report tables named from JS_OutputName and opens the report only if that step succeeded.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Common
Imports DevComponents.DotNetBar
''' <summary>
''' Năng suất tổ máy
''' </summary>
Public Class PM_clsProductionMachine
    ''' <summary>
    ''' Each instance gets its own SessionID, so session-keyed work on the server is kept apart per
    ''' object. BindSource is created here, so DataLoad can set its DataSource without a null check.
    ''' </summary>
    Sub New()
        SessionID = JS_NewID()
        BindSource = New BindingSource
    End Sub
    ''' <summary>
    ''' DataPrint reads MenuID and CanPrt from MenuAllow, so it must be set before printing.
    ''' </summary>
    Public Property MenuAllow As Cyvotor.Libs.JS_MenuAllow
    Public Property SessionID As String
    ''' <summary>
    ''' MRowID is the key that DataGet loads and that DataSave, DataDel and Print send.
    ''' </summary>
    Public Property MRowID As String
    '==================================================================================================================================================================
    Public Property DocumentID As String
    Public Property DocumentDate As Date
    Public Property MemoVN As String
    Public Property MemoEG As String
    Public Property ObjectID As String
    Public Property StageID As String
    Public Property FactoryID As String
    Public Property MachineID As String
    '==================================================================================================================================================================
    Public Property BranchID As String
    Public Property PeriodID As String
    Public Property TransID As String
    ''' <summary>
    ''' DataGet fills iData, iStatus, IsLocked, IsClosed and PeriodID, but DataSave does not pass
    ''' them to the save procedure.
    ''' </summary>
    Public Property iData As Byte
    Public Property iApp As Byte
    Public Property iStatus As Byte
    Public Property IsLocked As Boolean
    Public Property IsClosed As Boolean
    ''' <summary>
    ''' iSave goes only to the save procedure, and nothing in this class assigns it, so the caller
    ''' sets it before DataSave.
    ''' </summary>
    Public Property iSave As Byte
    Public Property AutomaticText As String
    Public Property StampID As String
    '=================================
    Public Property DataList As DataTable                 'Danh sách 
    Public Property BindSource As BindingSource           'Binding nguồn 
    ''' <summary>
    ''' _Where is passed as text to the find procedure, so it must already be a valid WHERE clause.
    ''' If Save12 returns False, the method returns and leaves DataList and BindSource unchanged.
    ''' </summary>
    Sub DataLoad(ByVal _Where As String)
        Dim _TableParameters(2) As String
        Dim _ValueParameters() As Object
        Dim m_cs As New JS_Session
        With m_cs
            .CFID = "BranchID"
            .SessionID = SessionID
            .CodeID = "%"
            If Not .Save12 Then
                Exit Sub
            End If
        End With
        _TableParameters(0) = "@SessionID"
        _TableParameters(1) = "@Where"
        _TableParameters(2) = "@OutputName"
        ReDim _ValueParameters(2)
        _ValueParameters(0) = SessionID
        _ValueParameters(1) = _Where
        _ValueParameters(2) = JS_OutputName
        If DataList Is Nothing Then DataList = New DataTable
        DataList = Cyvotor.Libs.Data.JS_fReturnDataTable("PM_spProductionMachine_Find", _TableParameters, _ValueParameters, True)
        ' Setting DataSource again makes controls bound to BindSource show the new result set.
        BindSource.DataSource = DataList
    End Sub
    ''' <summary>
    ''' Apostrophes in the ID are doubled, so an ID of A'1 becomes WHERE (MRowID='A''1'). This
    ''' method does not prepare a JS_Session first. If no row matches, every property keeps its
    ''' previous value.
    ''' </summary>
    Sub DataGet(ByVal _ID As String)
        Dim _tb As New DataTable
        Dim _Where As String = " WHERE (MRowID='" & Replace(_ID, "'", "''") & "')"
        Dim _TableParameters(2) As String
        Dim _ValueParameters() As Object
        _TableParameters(0) = "@SessionID"
        _TableParameters(1) = "@Where"
        _TableParameters(2) = "@OutputName"
        ReDim _ValueParameters(2)
        _ValueParameters(0) = SessionID
        _ValueParameters(1) = _Where
        _ValueParameters(2) = JS_OutputName
        _tb = Cyvotor.Libs.Data.JS_fReturnDataTable("PM_spProductionMachine_Find", _TableParameters, _ValueParameters, True)
        If _tb.Rows.Count > 0 Then
            MRowID = _tb.Rows(0)("MRowID")
            DocumentID = _tb.Rows(0)("DocumentID")
            DocumentDate = _tb.Rows(0)("DocumentDate")
            ' The memo and ID fields go through JS_fIsNull with an empty-string default.
            MemoVN = JS_fIsNull(_tb.Rows(0)("MemoVN"), "")
            MemoEG = JS_fIsNull(_tb.Rows(0)("MemoEG"), "")
            ObjectID = JS_fIsNull(_tb.Rows(0)("ObjectID"), "")
            StageID = JS_fIsNull(_tb.Rows(0)("StageID"), "")
            FactoryID = JS_fIsNull(_tb.Rows(0)("FactoryID"), "")
            MachineID = JS_fIsNull(_tb.Rows(0)("MachineID"), "")
            '================================================================================================================================================================================
            BranchID = _tb.Rows(0)("BranchID")
            PeriodID = _tb.Rows(0)("PeriodID")
            TransID = _tb.Rows(0)("TransID")
            iData = _tb.Rows(0)("iData")
            iApp = _tb.Rows(0)("iApp")
            iStatus = _tb.Rows(0)("iStatus")
            IsLocked = _tb.Rows(0)("IsLocked")
            IsClosed = _tb.Rows(0)("IsClosed")
            AutomaticText = _tb.Rows(0)("AutomaticText")
            StampID = _tb.Rows(0)("StampID")
        End If
    End Sub
    ''' <summary>
    ''' The save uses one connection, one transaction and one procedure call, and it returns True
    ''' only after the commit. On any error it rolls back, shows the message, and returns the False
    ''' set on the first line. The Finally block closes and disposes both the connection and the
    ''' command.
    ''' </summary>
    Function DataSave() As Boolean
        DataSave = False
        Dim cnn As New SqlClient.SqlConnection(Cyvotor.Libs.Common.AP_Code.CNN)
        Dim cmd As New SqlClient.SqlCommand
        Dim tran As SqlClient.SqlTransaction = Nothing
        Try
            cnn.Open()
            tran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                .CommandTimeout = 0
                .Transaction = tran
                '=======================
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_spProductionMachine_Save"
                .Parameters.AddWithValue("@MRowID", MRowID)
                .Parameters.AddWithValue("@DocumentID", DocumentID)
                .Parameters.AddWithValue("@DocumentDate", DocumentDate)
                .Parameters.AddWithValue("@MemoVN", MemoVN)
                .Parameters.AddWithValue("@MemoEG", MemoEG)
                .Parameters.AddWithValue("@ObjectID", ObjectID)
                .Parameters.AddWithValue("@StageID", StageID)
                .Parameters.AddWithValue("@FactoryID", FactoryID)
                .Parameters.AddWithValue("@MachineID", MachineID)
                '==================================================================================================================================================================
                .Parameters.AddWithValue("@BranchID", BranchID)
                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@iApp", iApp)
                .Parameters.AddWithValue("@AutomaticText", AutomaticText)
                ' CreatorID comes from the global JS_UserID, not from a property of this class.
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                '==================================================================================================================================================================
                .Parameters.AddWithValue("@iSave", iSave)
                .Parameters.AddWithValue("@SessionID", SessionID)
                .ExecuteNonQuery()
            End With
            tran.Commit()
            Return True
        Catch ex As Exception
            Try
                ' tran is still Nothing if Open or BeginTransaction threw. The empty inner Catch
                ' absorbs the resulting rollback failure, so the original error message is still
                ' shown.
                tran.Rollback()
            Catch exRT As Exception
            End Try
            Cyvotor.Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' The delete sends only MRowID, so MRowID must be set (for example by DataGet) before calling
    ''' it. It uses the same transaction and error handling as DataSave.
    ''' </summary>
    Function DataDel() As Boolean
        DataDel = False
        Dim cnn As New SqlClient.SqlConnection(Cyvotor.Libs.Common.AP_Code.CNN)
        Dim cmd As New SqlClient.SqlCommand
        Dim tran As SqlClient.SqlTransaction = Nothing
        Try
            cnn.Open()
            tran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                .CommandTimeout = 0
                .Transaction = tran
                '=======================
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_spProductionMachine_Del"
                .Parameters.AddWithValue("@MRowID", MRowID)
                .ExecuteNonQuery()
            End With
            tran.Commit()
            Return True
        Catch ex As Exception
            Try
                tran.Rollback()
            Catch exRT As Exception
            End Try
            Cyvotor.Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' The check matches on DocumentID through the alias P used in the find procedure's query. A
    ''' record already stored with this DocumentID also counts as a match. If Save12 fails, the
    ''' function exits with the default False.
    ''' </summary>
    Function DataExists() As Boolean
        Dim _Where As String = " WHERE (P.DocumentID='" & Replace(DocumentID, "'", "''") & "')"

        Dim _tb As New DataTable
        Dim _TableParameters(2) As String
        Dim _ValueParameters() As Object
        Dim m_cs As New JS_Session
        With m_cs
            .CFID = "BranchID"
            .SessionID = SessionID
            .CodeID = "%"
            If Not .Save12 Then
                Exit Function
            End If
        End With
        _tb = New DataTable
        _TableParameters(0) = "@SessionID"
        _TableParameters(1) = "@Where"
        _TableParameters(2) = "@OutputName"
        ReDim _ValueParameters(2)
        _ValueParameters(0) = SessionID
        _ValueParameters(1) = _Where
        _ValueParameters(2) = JS_OutputName
        ' Any returned row means the DocumentID is in use, so Rows.Count alone decides the result.
        _tb = Cyvotor.Libs.Data.JS_fReturnDataTable("PM_spProductionMachine_Find", _TableParameters, _ValueParameters, True)
        If _tb.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Print runs first to fill the temporary report tables for MRowID. The four SELECTs then read
    ''' them by name: with JS_OutputName "ABC", SQL1 reads [zABC_CZ_tmpProductionMP1].
    ''' </summary>
    Sub DataPrint()
        Dim mRun As New JS_MenuRun
        With mRun
            .ModuleID = "PM"
            .ReportID = MenuAllow.MenuID
            .CanPrt = MenuAllow.CanPrt
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpProductionMP]"
            .SQL1 = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpProductionMP1]"
            .SQL2 = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpProductionMP2]"
            .SQL3 = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpProductionMP3]"
        End With
        ' The report viewer opens only when the fill procedure committed, so it never reads tables
        ' that were not filled.
        If Print() Then
            Cyvotor.FR.MenuFR.JS_MenuFR(mRun)
        End If
    End Sub
    ''' <summary>
    ''' The report procedure runs in a transaction, so a failure rolls back partial output. It
    ''' returns False after showing the error.
    ''' </summary>
    Private Function Print() As Boolean
        Print = False
        Dim cnn As New SqlClient.SqlConnection(Cyvotor.Libs.Common.AP_Code.CNN)
        Dim cmd As New SqlClient.SqlCommand
        Dim tran As SqlClient.SqlTransaction = Nothing
        Try
            cnn.Open()
            tran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                .CommandTimeout = 0
                .Transaction = tran
                '=======================
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptProductionMP"
                .Parameters.AddWithValue("@MRowID", MRowID)
                ' OutputName tells the procedure which table-name prefix to write, and it must
                ' match the names DataPrint queries.
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            tran.Commit()
            Return True
        Catch ex As Exception
            Try
                tran.Rollback()
            Catch exRT As Exception
            End Try
            Cyvotor.Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function
End Class
