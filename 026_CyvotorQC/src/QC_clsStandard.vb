' Loads, saves, deletes, checks and prints quality-control standard records through stored
' procedures. The properties hold one record's fields. DataGet fills them from the first row found
' by ID, and DataSave and DataDel send them back. DataLoad replaces DataList and rebinds
' BindSource, so bound controls follow the latest search. Save, delete and print each open their
' own connection and transaction, roll back and show the message on error, and return whether the
' commit ran.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data
Imports Cyvotor.FR

Public Class QC_clsStandard
#Region " Khai bao bien "

    'Các bien dung chung
    Public Property MenuAllow As JS_MenuAllow
    ''' <summary>
    ''' Generated once per instance and sent with every save, so all saves made through one instance
    ''' carry the same value.
    ''' </summary>
    Public Property SessionID As String = JS_NewID()
    Public Property StandardID As String
    Public Property StandardName1 As String
    Public Property StandardName2 As String
    Public Property iApp As Byte
    Public Property IsLocked As Boolean

    Public Property iSave As Byte
    Public Property DataList As DataTable
    Public Property BindSource As New BindingSource

#End Region

#Region " Procedure DataBase Functions "

    Public Sub DataLoad(ByVal _Where As String)
        Dim _Key(0 To 0) As String
        Dim _Val(0 To 0) As Object
        _Key(0) = "@Where"
        _Val(0) = _Where

        If DataList Is Nothing Then DataList = New DataTable
        ' The whole condition string is passed as a single @Where value, and the returned table
        ' replaces whatever DataList held before.
        DataList = JS_fReturnDataTable("QC_spStandard_Find", _Key, _Val, True)
        ' Rebinding makes controls bound to BindSource show the new rows without being rebound
        ' themselves.
        BindSource.DataSource = DataList
    End Sub

    Public Sub DataGet(ByVal _ID As String)
        StandardID = _ID

        ' Single quotes in the ID are doubled, so an ID of AB'C becomes 'AB''C' inside the
        ' literal.
        Dim _Where As String = " WHERE (StandardID='" & Replace(StandardID, "'", "''") & "')"
        DataLoad(_Where)
        ' When no row matches, the names, iApp and IsLocked keep their previous values, while
        ' StandardID already holds the new ID.
        If DataList.Rows.Count > 0 Then
            StandardName1 = JS_fIsNull(DataList.Rows(0)("StandardName1"), "")
            StandardName2 = JS_fIsNull(DataList.Rows(0)("StandardName2"), "")
            ' iApp and IsLocked are converted implicitly from the row values, so a database null
            ' in either column raises a cast error here.
            iApp = DataList.Rows(0)("iApp")
            IsLocked = DataList.Rows(0)("IsLocked")
        End If
    End Sub

    Public Function DataSave() As Boolean
        'Khai bao bien su dung
        Dim _Ok As Boolean = False
        'Chay DataBase
        Dim CNN As New SqlConnection(AP_Code.CNN)
        Dim CMD As New SqlCommand
        Dim TRAN As SqlTransaction = Nothing
        Try
            CNN.Open()
            TRAN = CNN.BeginTransaction("A")
            With CMD
                .Connection = CNN
                ' A timeout of 0 lets the command run with no time limit.
                .CommandTimeout = 0
                .Transaction = TRAN
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "QC_spStandard_Save"

                ''Add cac tham so truyen cho SP
                .Parameters.AddWithValue("@StandardID", StandardID)
                .Parameters.AddWithValue("@StandardName1", StandardName1)
                .Parameters.AddWithValue("@StandardName2", StandardName2)
                .Parameters.AddWithValue("@iApp", iApp)
                .Parameters.AddWithValue("@IsLocked", IsLocked)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@iSave", iSave)
                .Parameters.AddWithValue("@SessionID", SessionID)
                .ExecuteNonQuery()
            End With

            'Chay xong
            TRAN.Commit()
            _Ok = True

        Catch ex As Exception
            Try
                ' TRAN is still Nothing if Open or BeginTransaction failed. The inner Try swallows
                ' that second error, so the original message is still shown.
                TRAN.Rollback()
            Catch ex1 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and failure alike. _Ok is True only when the commit completed.
            CNN.Close() : CNN.Dispose() : CMD.Dispose()
        End Try
        Return _Ok
    End Function

    Public Function DataDel() As Boolean
        'Khai bao bien su dung
        Dim _Ok As Boolean = False
        'Chay DataBase
        Dim CNN As New SqlConnection(AP_Code.CNN)
        Dim CMD As New SqlCommand
        Dim TRAN As SqlTransaction = Nothing
        Try
            CNN.Open()
            TRAN = CNN.BeginTransaction("A")
            With CMD
                .Connection = CNN
                .CommandTimeout = 0
                .Transaction = TRAN
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "QC_spStandard_Del"

                ''Add cac tham so truyen cho SP
                .Parameters.AddWithValue("@StandardID", StandardID)
                .ExecuteNonQuery()
            End With

            'Chay xong
            TRAN.Commit()
            _Ok = True

        Catch ex As Exception
            Try
                TRAN.Rollback()
            Catch ex1 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Close() : CNN.Dispose() : CMD.Dispose()
        End Try
        Return _Ok
    End Function

    ''' <summary>
    ''' Runs the same search as DataGet but into a local table, leaving DataList and BindSource
    ''' untouched. Returns True when at least one row has this StandardID.
    ''' </summary>
    Public Function DataExists() As Boolean
        Dim _Where As String = " WHERE (StandardID='" & Replace(StandardID, "'", "''") & "')"
        Dim tbNV As New DataTable
        Dim _Key(0 To 0) As String
        Dim _Val(0 To 0) As Object
        _Key(0) = "@Where" : _Val(0) = _Where
        tbNV = JS_fReturnDataTable("QC_spStandard_Find", _Key, _Val, True)
        If tbNV.Rows.Count > 0 Then Return True Else Return False
    End Function

    Public Sub DataPrint()
        'Lay mau bao cao
        Dim _MenuRun As New JS_MenuRun
        With _MenuRun
            .ReportID = MenuAllow.MenuID
            .CanPrt = MenuAllow.CanPrt
            .ModuleID = "QC"
            ' The table name is built from JS_OutputName, the same value Print sends as
            ' @OutputName. For example, an output name of X reads [zX_QC_tmpStandard], so both
            ' must agree.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_QC_tmpStandard]"
        End With

        'Lay bang du lieu len may khach
        If Print() Then JS_MenuFR(_MenuRun)
    End Sub

    Private Function Print() As Boolean
        'Khai bao bien su dung
        Dim _Ok As Boolean = False
        'Chay DataBase
        Dim CNN As New SqlConnection(AP_Code.CNN)
        Dim CMD As New SqlCommand
        Dim TRAN As SqlTransaction = Nothing
        Try
            CNN.Open()
            TRAN = CNN.BeginTransaction("A")
            With CMD
                .Connection = CNN
                .CommandTimeout = 0
                .Transaction = TRAN
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "QC_spStandard_Prt"

                ''Add cac tham so truyen cho SP
                .Parameters.AddWithValue("@StandardID", StandardID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With

            'Chay xong
            TRAN.Commit()
            _Ok = True

        Catch ex As Exception
            Try
                TRAN.Rollback()
            Catch ex1 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Close() : CNN.Dispose() : CMD.Dispose()
        End Try
        Return _Ok
    End Function

#End Region

End Class
