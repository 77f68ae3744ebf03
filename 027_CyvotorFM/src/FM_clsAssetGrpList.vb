' Wraps one asset group record and its list, using stored procedures for all database work.
' DataLoad fills DataList from a WHERE clause and binds it to BindSource. DataGet loads one group
' by ID into the properties. DataSave and DataDel then act on those properties inside their own
' transaction. DataExists checks for an ID without touching shared state, and DataPrint needs
' MenuAllow to be set first.
Imports System.Data, Cyvotor.ALL, System.Data.SqlClient, Cyvotor.Libs
Public Class FM_clsAssetGrpList
    Public Sub New()
        MyBase.New()
        Me.IsLocked = False
        ' BindSource is created here so DataLoad can set its DataSource without a null check.
        Me.BindSource = New BindingSource
    End Sub
    Public Property MenuAllow As Cyvotor.Libs.JS_MenuAllow
    Public Property AssetGrpID() As String
    Public Property AssetGrpName() As String
    Public Property IsLocked() As Boolean
    Public Property CreatorID() As String
    Public Property CreatedDate() As Date
    Public Property DataList As DataTable
    Public Property BindSource As BindingSource

    ''' <summary>
    ''' The whole clause in _Where, including the WHERE keyword, goes to the find procedure as one
    ''' parameter. DataList is replaced by a new table and rebound, so bound controls show the
    ''' latest result.
    ''' </summary>
    Public Sub DataLoad(ByVal _Where As String)
        Dim _ParmName() As String = New String() {"@Where"}
        Dim _ParValue() As Object = New Object() {_Where}

        If (DataList Is Nothing) Then DataList = New DataTable
        DataList = Data.JS_fReturnDataTable("FM_spAssetGrpList_Find", _ParmName, _ParValue, True)

        BindSource.DataSource = DataList
    End Sub

    Public Sub DataGet(ByVal _ID As String)
        AssetGrpID = _ID

        ' Single quotes are doubled, so an ID of O'B becomes WHERE (AssetGrpID='O''B').
        Dim _Where As String = " WHERE (AssetGrpID='" & Replace(AssetGrpID, "'", "''") & "')"
        DataLoad(_Where)

        ' If no row matches, the other properties keep their earlier values and only AssetGrpID
        ' changes.
        If (DataList.Rows.Count > 0) Then
            AssetGrpName = CStr(DataList.Rows(0)("AssetGrpName"))
            IsLocked = CBool(DataList.Rows(0)("IsLocked"))
            CreatorID = CStr(DataList.Rows(0)("CreatorID"))
            CreatedDate = CDate(DataList.Rows(0)("CreatedDate"))
        End If
    End Sub

    ''' <summary>
    ''' Returns True only after the commit succeeds. On any error it shows the message and returns
    ''' False.
    ''' </summary>
    Public Function DataSave() As Boolean
        Dim _IsSave As Boolean = False

        Dim _Connect As New SqlConnection(Common.AP_Code.CNN)
        Dim _Command As New SqlCommand

        Dim _Tran As SqlTransaction = Nothing
        Try
            _Connect.Open()
            _Tran = _Connect.BeginTransaction("A")
            With _Command
                .Connection = _Connect
                ' A timeout of 0 lets the command run with no time limit.
                .CommandTimeout = 0
                .Transaction = _Tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure

                .CommandText = "FM_spAssetGrpList_Save"
                .Parameters.AddWithValue("@AssetGrpID", AssetGrpID)
                .Parameters.AddWithValue("@AssetGrpName", AssetGrpName)
                .Parameters.AddWithValue("@IsLocked", IsLocked)
                ' The creator sent is the current user from Common.JS_UserID, not the CreatorID
                ' property.
                .Parameters.AddWithValue("@CreatorID", Common.JS_UserID)

                .ExecuteNonQuery()
            End With

            _Tran.Commit()
            _IsSave = True
        Catch _err As Exception
            Try
                ' _Tran is still Nothing if Open or BeginTransaction failed; the inner Catch
                ' swallows that failure, so the original error is still shown.
                _Tran.Rollback()
            Catch ex As Exception

            End Try
            Subs.JS_sErrShow(_err.Message, "Thông báo lỗi ...")
        Finally
            _Connect.Close()
            _Connect.Dispose()
            _Command.Dispose()
        End Try

        Return _IsSave
    End Function

    ''' <summary>
    ''' Deletes by the current AssetGrpID property, so that property must be set before this call.
    ''' </summary>
    Public Function DataDel() As Boolean
        Dim _IsDel As Boolean = False

        Dim _Connect As New SqlConnection(Common.AP_Code.CNN)
        Dim _Command As New SqlCommand

        Dim _Tran As SqlTransaction = Nothing
        Try
            _Connect.Open()
            _Tran = _Connect.BeginTransaction("A")
            With _Command
                .Connection = _Connect
                .CommandTimeout = 0
                .Transaction = _Tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure

                .CommandText = "FM_spAssetGrpList_Del"
                .Parameters.AddWithValue("@AssetGrpID", AssetGrpID)

                .ExecuteNonQuery()
            End With

            _Tran.Commit()
            _IsDel = True
        Catch _err As Exception
            Try
                _Tran.Rollback()
            Catch ex As Exception

            End Try
            Subs.JS_sErrShow(_err.Message, "Thông báo lỗi ...")
        Finally
            _Connect.Close()
            _Connect.Dispose()
            _Command.Dispose()
        End Try

        Return _IsDel
    End Function

    ''' <summary>
    ''' Uses the same find procedure but fills a local table, so DataList, BindSource and the
    ''' properties are left unchanged.
    ''' </summary>
    Public Function DataExists(ByVal _ID As String) As Boolean
        Dim _Where As String = " WHERE (AssetGrpID='" & Replace(_ID, "'", "''") & "')"
        Dim _Table As New DataTable
        Dim _ParmName() As String = New String() {"@Where"}
        Dim _ParValue() As Object = New Object() {_Where}

        _Table = Data.JS_fReturnDataTable("FM_spAssetGrpList_Find", _ParmName, _ParValue, True)

        If (_Table.Rows.Count > 0) Then
            Return True
        End If

        Return False
    End Function

    Public Sub DataPrint()
        Dim _MenuRun As New JS_MenuRun

        With _MenuRun
            .ReportID = MenuAllow.MenuID
            .ModuleID = "FM"
            ' The report query reads every row of the table, whatever filter DataList was loaded
            ' with.
            .SQL = "SELECT * FROM FM_tblAssetGrpList"
            .CanPrt = MenuAllow.CanPrt
        End With

        FR.MenuFR.JS_MenuFR(_MenuRun)
    End Sub
End Class
