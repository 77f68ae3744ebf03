Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Subs

' The assets of FM_frmAssetList (FM_tblAssetList), on the pattern of FM_clsAssetGrpList.
Public Class FM_clsAssetList
    ''' <summary>
    ''' DataPrint reads it for the report ID and the print right, so it must be set before printing.
    ''' </summary>
    Public Property MenuAllow As JS_MenuAllow
    ''' <summary>
    ''' The form fills these properties before DataSave. AssetID alone is the key for DataDel.
    ''' </summary>
    Public Property AssetID As String
    Public Property AssetName As String
    Public Property Barcode As String
    Public Property UMID As String
    Public Property ModelID As String
    Public Property ObjectID As String
    Public Property MadeInID As String
    Public Property BuyDate As Date
    Public Property ModelYear As Decimal
    Public Property FMLife As Decimal
    Public Property Remarks As String
    Public Property IsLocked As Boolean
    ''' <summary>
    ''' Each DataLoad replaces DataList, while BindSource stays the same object and is only pointed
    ''' at the new table, so controls bound to BindSource show the new rows.
    ''' </summary>
    Public Property DataList As New DataTable
    Public Property BindSource As New BindingSource

    Public Sub DataLoad(ByVal _Where As String)
        ' _Where is SQL text passed to the procedure; DataExists shows the form such a clause
        ' takes.
        DataList = JS_fReturnDataTable("FM_spAssetList_Find", {"@Where"}, {_Where}, True)
        BindSource.DataSource = DataList
    End Sub

    Public Function DataSave() As Boolean
        ' Sends every property, plus the current user as CreatorID, and returns the helper's
        ' success flag.
        Return JS_fExecuteNonQuery("FM_spAssetList_Save", _
            {"@AssetID", "@AssetName", "@Barcode", "@UMID", "@ModelID", "@ObjectID", "@MadeInID", "@BuyDate", "@ModelYear", "@FMLife", "@Remarks", "@IsLocked", "@CreatorID"}, _
            {AssetID, AssetName, Barcode, UMID, ModelID, ObjectID, MadeInID, BuyDate, ModelYear, FMLife, Remarks, IsLocked, JS_UserID}, True)
    End Function

    Public Function DataDel() As Boolean
        Return JS_fExecuteNonQuery("FM_spAssetList_Del", {"@AssetID"}, {AssetID}, True)
    End Function

    Public Function DataExists(ByVal _ID As String) As Boolean
        ' Single quotes in the ID are doubled: O'Neil becomes 'O''Neil'. The clause uses the alias
        ' F that the procedure's query must define. True when at least one row matches.
        Return JS_fReturnDataTable("FM_spAssetList_Find", {"@Where"}, {" WHERE (F.AssetID='" & Replace(_ID, "'", "''") & "')"}, True).Rows.Count > 0
    End Function

    ''' <summary>
    ''' The report query covers every row of FM_tblAssetList, whatever filter DataList was loaded
    ''' with.
    ''' </summary>
    Public Sub DataPrint()
        Dim _MenuRun As New JS_MenuRun
        With _MenuRun
            .ReportID = MenuAllow.MenuID
            .ModuleID = "FM"
            .SQL = "SELECT * FROM FM_tblAssetList"
            .CanPrt = MenuAllow.CanPrt
        End With
        FR.MenuFR.JS_MenuFR(_MenuRun)
    End Sub
End Class

' The lines of the asset's tabs on FM_frmAssetList: maintenance plan, spare parts and machine details.
Public Class FM_clsAssetPlan
    ''' <summary>
    ''' FM_clsAssetPlan, FM_clsAssetPart and FM_clsAssetConfig each load one tab's rows for AssetID,
    ''' and each load replaces DataList.
    ''' </summary>
    Public Property AssetID As String
    Public Property DataList As New DataTable
    Public Sub DataLoad()
        DataList = JS_fReturnDataTable("FM_spAssetPlan_Load", {"@AssetID"}, {AssetID}, True)
    End Sub
End Class

Public Class FM_clsAssetPart
    Public Property AssetID As String
    Public Property DataList As New DataTable
    Public Sub DataLoad()
        DataList = JS_fReturnDataTable("FM_spAssetPart_Load", {"@AssetID"}, {AssetID}, True)
    End Sub
End Class

Public Class FM_clsAssetConfig
    Public Property AssetID As String
    Public Property DataList As New DataTable
    Public Sub DataLoad()
        DataList = JS_fReturnDataTable("FM_spAssetConfig_Load", {"@AssetID"}, {AssetID}, True)
    End Sub
End Class

' The jobs and spare parts of one maintained item of a maintenance result (FM_frmMaintenanceResultJob).
Public Class FM_clsMaintenanceResultJob
    ''' <summary>
    ''' MRowID, PRowID and DetailID together pick the maintained item, and all three go to every
    ''' procedure call below.
    ''' </summary>
    Public Property MRowID As String
    Public Property PRowID As String
    Public Property DetailID As String
    Public Property DataList As New DataTable

    ''' <summary>
    ''' Reads the jobs already saved for the result, whereas DataGet below reads them from the plan
    ''' line.
    ''' </summary>
    Public Sub DataLoad()
        DataList = JS_fReturnDataTable("FM_spMaintenanceResultJob_Load", {"@MRowID", "@PRowID", "@DetailID"}, {MRowID, PRowID, DetailID}, True)
    End Sub

    ' The jobs the plan line holds, to start the result from.
    Public Sub DataGet()
        DataList = JS_fReturnDataTable("FM_spMaintenanceResultJob_Get", {"@MRowID", "@PRowID", "@DetailID"}, {MRowID, PRowID, DetailID}, True)
    End Sub

    ''' <summary>
    ''' Replaces the saved jobs: it deletes all jobs for the three keys, then re-inserts each row
    ''' that is not deleted, all in one transaction, so a failure keeps the old jobs. Deleted rows
    ''' are skipped because their field values can no longer be read.
    ''' </summary>
    Public Function DataSave() As Boolean
        Dim _cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim _tr As SqlClient.SqlTransaction = Nothing
        Try
            _cnn.Open()
            _tr = _cnn.BeginTransaction("A")
            Using _cmd As New SqlClient.SqlCommand("FM_spMaintenanceResultJob_Del", _cnn, _tr)
                _cmd.CommandType = CommandType.StoredProcedure
                _cmd.Parameters.AddWithValue("@MRowID", MRowID)
                _cmd.Parameters.AddWithValue("@PRowID", PRowID)
                _cmd.Parameters.AddWithValue("@DetailID", DetailID)
                _cmd.ExecuteNonQuery()
            End Using
            For Each _Row As DataRow In DataList.Rows
                If _Row.RowState = DataRowState.Deleted Then Continue For
                Using _cmd As New SqlClient.SqlCommand("FM_spMaintenanceResultJob_Save", _cnn, _tr)
                    _cmd.CommandType = CommandType.StoredProcedure
                    _cmd.Parameters.AddWithValue("@MRowID", MRowID)
                    _cmd.Parameters.AddWithValue("@PRowID", PRowID)
                    _cmd.Parameters.AddWithValue("@DetailID", DetailID)
                    For Each _Col As String In New String() {"JobName", "PartID", "PartName", "InvUMID", "InvQty", "SpotID", "IsResulted", "Remarks"}
                        ' A column that DataList lacks is sent as DBNull, so a table from either
                        ' DataLoad or DataGet can be saved.
                        _cmd.Parameters.AddWithValue("@" & _Col, If(DataList.Columns.Contains(_Col), _Row(_Col), DBNull.Value))
                    Next
                    _cmd.ExecuteNonQuery()
                End Using
            Next
            _tr.Commit()
            Return True
        Catch ex As Exception
            ' Rollback errors are swallowed, which also covers _tr still being Nothing when Open
            ' fails, so the original message is the one shown.
            Try : _tr.Rollback() : Catch ex1 As Exception : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return False
        Finally
            ' The connection is closed on every path. DataList's row states are never changed
            ' here.
            _cnn.Close() : _cnn.Dispose()
        End Try
    End Function
End Class
