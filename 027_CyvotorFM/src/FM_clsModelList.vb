' Holds one model record's fields and a table of query results, and moves them between the
' database and the screen. DataLoad runs the find procedure with a caller-built WHERE clause and
' points BindSource at the result. DataGet reuses DataLoad for one ModelID and copies the first
' row into the properties. DataSave and DataDel each open their own connection and transaction,
' send the current properties to a stored procedure, and on failure show the message and return
' False. DataExists checks for an ID without touching DataList, and DataPrint hands a fixed joined
' query to the report runner.
Option Explicit On
Imports System.Data.SqlClient
Imports Cyvotor.Libs.Common
Public Class FM_clsModelList
    Public Property MenuAllow As Cyvotor.Libs.JS_MenuAllow
    Public Property ModelID As String
    Public Property ModelName As String
    Public Property AssetGrpID As String
    Public Property IsLocked As Boolean = False
    Public Property CreatorID As String
    Public Property CreatedDate As Date
    Public Property DataList As DataTable
    Public Property BindSource As New BindingSource
    Public Sub DataLoad(ByVal _Where As String)
        Dim _ArgName() As String = {"@Where"}
        Dim _ArgValue() As Object = {_Where}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = Libs.Data.JS_fReturnDataTable("FM_spModelList_Find", _ArgName, _ArgValue, True)
        ' Rebinding here lets any control bound to BindSource show the new rows.
        BindSource.DataSource = DataList
    End Sub
    Public Sub DataGet(ByVal _ID As String)
        ModelID = _ID
        ' Single quotes are doubled, so an ID of A'1 yields WHERE (ModelID='A''1').
        DataLoad(" WHERE (ModelID='" & Replace(ModelID, "'", "''") & "')")
        ' When nothing matches, every property except ModelID keeps its previous value.
        If DataList.Rows.Count > 0 Then
            ModelName = DataList.Rows(0).Item("ModelName")
            AssetGrpID = DataList.Rows(0).Item("AssetGrpID")
            IsLocked = DataList.Rows(0).Item("IsLocked")
            CreatorID = DataList.Rows(0).Item("CreatorID")
            CreatedDate = DataList.Rows(0).Item("CreatedDate")
        End If
    End Sub
    Public Function DataSave() As Boolean
        DataSave = False
        Dim _Cnn As New SqlConnection(AP_Code.CNN())
        Dim _Cmd As New SqlCommand
        Dim _Tnx As SqlTransaction
        Try
            _Cnn.Open()
            _Tnx = _Cnn.BeginTransaction("A")
            With _Cmd
                .Connection = _Cnn
                .CommandTimeout = 0
                .Transaction = _Tnx
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FM_spModelList_Save"

                .Parameters.AddWithValue("@ModelID", ModelID)
                .Parameters.AddWithValue("@ModelName", ModelName)
                .Parameters.AddWithValue("@AssetGrpID", AssetGrpID)
                .Parameters.AddWithValue("@IsLocked", IsLocked)
                ' The creator is taken from JS_UserID, not from the CreatorID property.
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .ExecuteNonQuery()

            End With

            _Tnx.Commit()    'Chap nhan thay doi CSDL
            DataSave = True

        Catch ex As Exception
            ' If Open or BeginTransaction failed, _Tnx is still Nothing, and the inner Catch
            ' absorbs the error that Rollback then raises.
            Try
                _Tnx.Rollback()   'Bo qua thay doi CSDL
            Catch ex2 As Exception
                'Bo qua loi rollback transaction
            End Try
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Cnn.Close()
            _Cnn.Dispose()
            _Cmd.Dispose()
        End Try
    End Function

    Public Function DataDel() As Boolean
        DataDel = False
        Dim _Cnn As New SqlConnection(AP_Code.CNN())
        Dim _Cmd As New SqlCommand
        Dim _Tnx As SqlTransaction
        Try
            _Cnn.Open()
            _Tnx = _Cnn.BeginTransaction("A")
            With _Cmd
                .Connection = _Cnn
                .CommandTimeout = 0
                .Transaction = _Tnx
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FM_spModelList_Del"
                .Parameters.AddWithValue("@ModelID", ModelID)
                .ExecuteNonQuery()
            End With
            _Tnx.Commit()    'Chap nhan thay doi CSDL
            DataDel = True
        Catch ex As Exception
            Try
                _Tnx.Rollback()   'Bo qua thay doi CSDL
            Catch ex2 As Exception
            End Try
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Cnn.Close()
            _Cnn.Dispose()
            _Cmd.Dispose()
        End Try
    End Function
    Public Function DataExists(ByVal _ID As String) As Boolean
        Dim _Where As String
        _Where = " WHERE (ModelID='" & Replace(_ID, "'", "''") & "')"
        Dim _DataList As New DataTable
        Dim _ArgName() As String = {"@Where"}
        Dim _ArgValue() As Object = {_Where}
        ' A separate table is used so that DataList and BindSource stay as they were.
        _DataList = Libs.Data.JS_fReturnDataTable("FM_spModelList_Find", _ArgName, _ArgValue, True)
        If _DataList.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Sub DataPrint()
        Dim _Menu As New Libs.JS_MenuRun
        With _Menu
            ' MenuAllow must be set before this call, since its MenuID and CanPrt are read here.
            .ReportID = MenuAllow.MenuID
            .ModuleID = "FM"
            .SQL = "SELECT M.*, G.AssetGrpName FROM FM_tblModelList M" & _
                   " INNER JOIN FM_tblAssetGrpList G ON G.AssetGrpID = M.AssetGrpID"
            .CanPrt = MenuAllow.CanPrt
        End With
        FR.MenuFR.JS_MenuFR(_Menu)
    End Sub

End Class
