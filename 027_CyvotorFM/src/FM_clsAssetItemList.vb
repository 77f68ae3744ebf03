' Two data classes sit behind forms. FM_clsRunningHourDetail loads running-hour rows for one
' MRowID and writes every row still present to a save procedure tagged with SessionID; CheckDup
' then queries by that same SessionID. FM_clsServiceList keeps one service's fields together with
' a result table that is exposed through a BindingSource, and it finds, saves, deletes, checks and
' prints services. Every database call goes through a stored procedure on a new connection that is
' closed in Finally. On an exception, the message goes to JS_sErrShow and the method returns
' False.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Data
Imports Cyvotor.FR.MenuFR
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar.Rendering

#Region " -- FM_clsRunningHourDetail -- "
Public Class FM_clsRunningHourDetail
    Public Sub New()
        MyBase.New()
    End Sub
    Public Property MRowID As String
    Public Property SessionID As String
    Public Property DataList As DataTable
    Public Sub DataLoad()
        Dim _Params(0) As String, _Values(0) As Object
        _Params(0) = "@MRowID" : _Values(0) = Me.MRowID
        If Me.DataList Is Nothing Then Me.DataList = New DataTable
        ' Whatever table was assigned above is replaced by the rows the load procedure returns for
        ' @MRowID.
        Me.DataList = JS_fReturnDataTable("FM_spRunningHourDetail_Load", _Params, _Values, True)
    End Sub

    Public Function DataSave() As Boolean
        DataSave = False
        Dim _cmdI As New SqlCommand
        Dim _CNN As New SqlConnection(Common.AP_Code.CNN())
        Dim _cmd As New SqlCommand
        Dim _adp As New SqlDataAdapter, _dtC As DataTable
        With Me
            Try
                ' Deleted rows are skipped and Unchanged rows are marked Added, so the GetChanges
                ' filter below picks up every remaining row. For example, with 3 rows loaded, 1
                ' edited and 1 deleted, 2 rows are sent. The state check is needed because
                ' SetAdded throws on a row that is not Unchanged.
                For i As Integer = 0 To .DataList.Rows.Count - 1
                    If .DataList.Rows(i).RowState = DataRowState.Deleted Then

                    Else
                        If .DataList.Rows(i).RowState = DataRowState.Unchanged Then
                            .DataList.Rows(i).SetAdded()
                        End If
                        .DataList.Rows(i).EndEdit()
                    End If
                Next

                If _CNN.State <> ConnectionState.Open Then _CNN.Open()
                _adp.InsertCommand = _cmdI
                With _adp.InsertCommand
                    .Connection = _CNN
                    .CommandTimeout = 0
                    .CommandType = 4 'Store Type
                    .Parameters.Clear()
                    .CommandText = "FM_spRunningHourTmp_Save"
                    ' These three parameters are bound to source columns, so each row supplies its
                    ' own AssetID, RunHour and Remark, while @SessionID below is the same value
                    ' for all rows.
                    .Parameters.Add("@AssetID", SqlDbType.VarChar, 50, "AssetID")
                    .Parameters.Add("@RunHour", SqlDbType.Decimal, 18, "RunHour")
                    .Parameters.Add("@Remark", SqlDbType.NVarChar, 250, "Remark")
                    .Parameters.AddWithValue("@SessionID", Me.SessionID)
                End With

                ' Modified rows go to the same save procedure as added rows. No DeleteCommand is
                ' set, and deleted rows are kept out by the GetChanges filter.
                _adp.UpdateCommand = _adp.InsertCommand
                _dtC = .DataList.GetChanges(DataRowState.Added Or DataRowState.Modified)
                ' GetChanges returns Nothing when no row is Added or Modified. In that case
                ' nothing is sent and the method still returns True.
                If _dtC Is Nothing = False Then _adp.Update(_dtC)
                DataSave = True

            Catch ex As Exception
                JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Finally
                _CNN.Close() : _CNN.Dispose()
            End Try
        End With
    End Function

    ''' <summary>
    ''' Deletes one row by the given RowID in its own transaction. It does not touch DataList.
    ''' </summary>
    Public Function DataDel(ByVal _RowID As String) As Boolean
        DataDel = False

        Dim _cmd As SqlCommand
        Dim _CNN As New SqlConnection(Common.AP_Code.CNN())
        Dim _tnsD As SqlTransaction
        _cmd = New SqlCommand
        Try
            _CNN.Open()
            _tnsD = _CNN.BeginTransaction("A")
            With _cmd
                .Connection = _CNN
                .CommandTimeout = 0
                .Transaction = _tnsD
                .Parameters.Clear()
                .CommandType = 4
                .CommandText = "FM_spRunningHourDetail_Del"
                .Parameters.AddWithValue("@RowID", _RowID)
                .ExecuteNonQuery()
            End With
            _tnsD.Commit()
            DataDel = True
        Catch ex As Exception
            ' The nested Try means a failing rollback cannot mask the original error. For example,
            ' if Open throws, _tnsD is still Nothing.
            Try : _tnsD.Rollback() : Catch ex2 As Exception : End Try
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _CNN.Close() : _CNN.Dispose()
            _cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Any row returned for this SessionID counts as a duplicate. Those rows and the message are
    ''' handed to JS_sErrorList, and True is returned.
    ''' </summary>
    Public Function CheckDup() As Boolean
        CheckDup = False
        Dim _Params(0) As String, _Values(0) As Object, _dt As DataTable

        _Params(0) = "@SessionID" : _Values(0) = Me.SessionID

        _dt = New DataTable
        _dt = JS_fReturnDataTable("FM_spRunningHourDetail_Dup", _Params, _Values, True)
        If _dt.Rows.Count > 0 Then
            CheckDup = True
            Call JS_sErrorList(_dt, "Cùng 1 máy, 1 ngày không thể nhập >=2 dòng.")
        End If
    End Function
End Class
#End Region

#Region " -- FM_clsServiceList -- "
Public Class FM_clsServiceList
    Public Sub New()
        MyBase.New()
        ' A new object starts unlocked and gets a BindingSource at once, so DataLoad can set
        ' DataSource without a null check.
        Dim _ExistsEntity As Boolean = False : Me.IsLocked = _ExistsEntity
        Dim _BindSource As New BindingSource : Me.BindSource = _BindSource
    End Sub
    Public Property MenuAllow As JS_MenuAllow
    Public Property ServiceID As String
    Public Property ServiceName As String
    Public Property IsLocked As Boolean
    Public Property CreatorID As String
    Public Property CreatedDate As Date
    '-- Data.
    Public Property DataList As DataTable
    Public Property BindSource As BindingSource
    Public Sub DataLoad(ByVal _Where As String)
        Dim _Params(0) As String, _Values(0) As Object
        _Params(0) = "@Where" : _Values(0) = _Where
        If Me.DataList Is Nothing Then Me.DataList = New DataTable

        Me.DataList = JS_fReturnDataTable("FM_spServiceList_Find", _Params, _Values, True)
        Me.BindSource.DataSource = Me.DataList
    End Sub
    Public Sub DataGet(ByVal _ID As String)
        Dim _where As String
        Me.ServiceID = _ID
        ' Single quotes are doubled so the ID stays inside the literal; for example, A'1 becomes
        ' A''1.
        _where = " WHERE (ServiceID='" & Replace(Me.ServiceID, "'", "''") & "')"
        Me.DataLoad(_where)
        ' Fields are copied only from the first row. When nothing matches, ServiceID holds the new
        ' ID while the other properties keep their earlier values.
        If Me.DataList.Rows.Count > 0 Then
            Me.ServiceName = Me.DataList.Rows(0).Item("ServiceName")
            Me.IsLocked = Me.DataList.Rows(0).Item("IsLocked")
            Me.CreatorID = Me.DataList.Rows(0).Item("CreatorID")
            Me.CreatedDate = Me.DataList.Rows(0).Item("CreatedDate")
        End If
    End Sub
    Public Function DataSave() As Boolean
        DataSave = False
        Dim _cmd As SqlCommand
        Dim _CNN As New SqlConnection(Common.AP_Code.CNN())
        Dim _tnsT As SqlTransaction
        _cmd = New SqlCommand

        '-- Update.
        Try
            _CNN.Open()
            _tnsT = _CNN.BeginTransaction("A")
            With _cmd
                .Connection = _CNN
                .CommandTimeout = 0
                .Transaction = _tnsT
                .Parameters.Clear()
                .CommandType = 4
                .CommandText = "FM_spServiceList_Save"

                .Parameters.AddWithValue("@ServiceID", Me.ServiceID)
                .Parameters.AddWithValue("@ServiceName", Me.ServiceName)
                .Parameters.AddWithValue("@IsLocked", Me.IsLocked)
                ' The creator sent is the current JS_UserID, not the CreatorID property.
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .ExecuteNonQuery()
            End With
            _tnsT.Commit()
            DataSave = True
        Catch ex As Exception
            Try : _tnsT.Rollback() : Catch ex2 As Exception : End Try
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _CNN.Close() : _CNN.Dispose()
            _cmd.Dispose()
        End Try
    End Function
    Public Function DataDel() As Boolean
        DataDel = False
        Dim _cmd As SqlCommand
        Dim _CNN As New SqlConnection(Common.AP_Code.CNN())
        Dim _tnsT As SqlTransaction
        _cmd = New SqlCommand

        Try
            _CNN.Open()
            _tnsT = _CNN.BeginTransaction("A")
            With _cmd
                .Connection = _CNN
                .CommandTimeout = 0
                .Transaction = _tnsT
                .Parameters.Clear()
                .CommandType = 4
                .CommandText = "FM_spServiceList_Del"
                ' Deletes by the ServiceID property, so DataGet or a direct assignment must have
                ' set it first.
                .Parameters.AddWithValue("@ServiceID", Me.ServiceID)
                .ExecuteNonQuery()
            End With
            _tnsT.Commit()

            DataDel = True
        Catch ex As Exception

            Try : _tnsT.Rollback() : Catch ex2 As Exception : End Try
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _CNN.Close() : _CNN.Dispose()
            _cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Runs the same find as DataGet but leaves DataList, BindSource and the properties untouched,
    ''' returning only whether any row matched.
    ''' </summary>
    Public Function DataExists(ByVal _ID As String) As Boolean
        Dim _Where As String, _Params(0) As String, _Values(0) As Object, _dt As DataTable
        _Where = " WHERE (ServiceID='" & Replace(_ID, "'", "''") & "')"

        _dt = New DataTable
        _Params(0) = "@Where" : _Values(0) = _Where
        _dt = JS_fReturnDataTable("FM_spServiceList_Find", _Params, _Values, True)
        If _dt.Rows.Count > 0 Then Return True Else Return False
    End Function
    Public Sub DataPrint()
        Dim _MenuRun As New JS_MenuRun
        With _MenuRun
            ' MenuAllow must be set before printing. Its MenuID becomes the report ID, and its
            ' CanPrt flag is passed on with a query over the whole service table.
            .ReportID = Me.MenuAllow.MenuID : .ModuleID = "FM"
            .SQL = "SELECT * FROM FM_tblServiceList"
            .CanPrt = Me.MenuAllow.CanPrt
        End With
        Call FR.MenuFR.JS_MenuFR(_MenuRun)
    End Sub
End Class
#End Region
