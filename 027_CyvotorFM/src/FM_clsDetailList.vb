' Holds one detail record's fields and moves them between the form and the database through stored
' procedures. DataLoad runs the find procedure with a caller-built WHERE clause and rebinds the
' result, and DataGet uses it to copy the first matching row into the properties. DataSave and
' DataDel each run one procedure inside their own transaction. DataExists checks an ID without
' touching the loaded list. DataPrint fills the report tables for the session and then opens the
' report viewer.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports DevComponents.DotNetBar

Public Class FM_clsDetailList
    Public Property MenuAllow As Libs.JS_MenuAllow
    Public Property SessionID As String
    Public Property DetailID As String
    Public Property DetailName As String
    Public Property ModelID As String
    Public Property CycleDay As Decimal
    Public Property CycleHour As Decimal
    Public Property AlertValue As Decimal
    Public Property IsLocked As Boolean = False
    Public Property CreatorID As String
    Public Property CreatedDate As DateTime
    ''' <summary>
    ''' DataLoad replaces this table on every call, so callers must not keep references to an
    ''' earlier one.
    ''' </summary>
    Public Property DataList As DataTable
    Public Property BindSource As New BindingSource
    '-------------------------------------------------
    Public Sub DataLoad(ByVal _Where As String)
        ' The parameter names and values are parallel arrays paired by index; here there is one
        ' pair, the WHERE text.
        Dim _field(0) As String
        Dim _value(0) As Object
        _field(0) = "@Where" : _value(0) = _Where
        If DataList Is Nothing Then DataList = New DataTable
        DataList = Libs.Data.JS_fReturnDataTable("FM_spDetailList_Find", _field, _value, True)
        ' Rebinding the source lets controls bound to BindSource show the newly loaded rows.
        BindSource.DataSource = DataList
    End Sub
    Public Sub DataGet(ByVal _ID As String)
        DetailID = _ID
        ' Single quotes are doubled so an ID such as O'Neil becomes O''Neil inside the quoted
        ' literal.
        Dim _Where As String = String.Format(" WHERE (DetailID='{0}')", Replace(DetailID, "'", "''"))
        DataLoad(_Where)
        ' When no row matches, only DetailID changes and every other property keeps its earlier
        ' value.
        If DataList.Rows.Count > 0 Then
            DetailName = DataList.Rows(0)("DetailName")
            ModelID = DataList.Rows(0)("ModelID")
            CycleDay = DataList.Rows(0)("CycleDay")
            CycleHour = DataList.Rows(0)("CycleHour")
            AlertValue = DataList.Rows(0)("AlertValue")
            IsLocked = DataList.Rows(0)("IsLocked")
            CreatorID = DataList.Rows(0)("CreatorID")
            CreatedDate = DataList.Rows(0)("CreatedDate")
        End If
    End Sub
    ''' <summary>
    ''' Returns True only after the commit. On any error it rolls back, shows the message and
    ''' returns False. CreatedDate is not sent.
    ''' </summary>
    Public Function DataSave() As Boolean
        Dim _return = False
        Dim sqlCNN As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN())
        Dim sqlcmd As New SqlClient.SqlCommand
        Dim sqlTran As SqlTransaction = Nothing
        Try
            sqlCNN.Open()
            sqlTran = sqlCNN.BeginTransaction("A")
            With sqlcmd
                .Connection = sqlCNN
                .CommandTimeout = 0
                .Transaction = sqlTran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FM_spDetailList_Save"
                .Parameters.AddWithValue("@DetailID", DetailID)
                .Parameters.AddWithValue("@DetailName", DetailName)
                .Parameters.AddWithValue("@ModelID", ModelID)
                .Parameters.AddWithValue("@CycleDay", CycleDay)
                .Parameters.AddWithValue("@CycleHour", CycleHour)
                .Parameters.AddWithValue("@AlertValue", AlertValue)
                .Parameters.AddWithValue("@IsLocked", IsLocked)
                ' The creator is the logged-in user, not the CreatorID property loaded by DataGet.
                .Parameters.AddWithValue("@CreatorID", Libs.Common.JS_UserID)
                .ExecuteNonQuery()
            End With
            sqlTran.Commit()
            _return = True
        Catch ex As Exception
            ' If Open or BeginTransaction failed, sqlTran is still Nothing or unusable. The nested
            ' Try swallows that error so the original message is still shown.
            Try
                sqlTran.Rollback()
            Catch ex1 As Exception
            End Try
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The Finally block runs on both success and failure, so the connection and command
            ' are always released.
            sqlCNN.Close()
            sqlCNN.Dispose()
            sqlcmd.Dispose()
        End Try
        Return _return
    End Function
    ''' <summary>
    ''' Deletes by the current DetailID property, so DataGet or an assignment to DetailID must come
    ''' first. The success and failure handling is the same as in DataSave.
    ''' </summary>
    Public Function DataDel() As Boolean
        Dim _return = False
        Dim sqlCNN As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN())
        Dim sqlcmd As New SqlClient.SqlCommand
        Dim sqlTran As SqlTransaction = Nothing
        Try
            sqlCNN.Open()
            sqlTran = sqlCNN.BeginTransaction("A")
            With sqlcmd
                .Connection = sqlCNN
                .CommandTimeout = 0
                .Transaction = sqlTran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FM_spDetailList_Del"
                .Parameters.AddWithValue("@DetailID", DetailID)
                .ExecuteNonQuery()
            End With
            sqlTran.Commit()
            _return = True
        Catch ex As Exception
            Try
                sqlTran.Rollback()
            Catch ex1 As Exception
            End Try
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            sqlCNN.Close()
            sqlCNN.Dispose()
            sqlcmd.Dispose()
        End Try
        Return _return
    End Function
    ''' <summary>
    ''' Uses its own local table, so DataList, BindSource and the properties are left unchanged.
    ''' </summary>
    Public Function DataExists(ByVal _ID As String) As Boolean
        Dim _where As String = String.Format(" WHERE (DetailID='{0}')", Replace(_ID, "'", "''"))
        Dim _Data As New DataTable
        Dim _field(0) As String
        Dim _value(0) As Object
        _field(0) = "@Where" : _value(0) = _where
        _Data = Libs.Data.JS_fReturnDataTable("FM_spDetailList_Find", _field, _value, True)
        If _Data.Rows.Count > 0 Then Return True
        Return False
    End Function
    Public Sub DataPrint()
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            .SessionID = SessionID
            .ReportID = MenuAllow.MenuID
            .ModuleID = "FM"
            .CanPrt = MenuAllow.CanPrt
            ' The table name is prefixed with the output name; for example, an output name of ABC
            ' gives [zABC_FM_tmpDetailList1].
            .SQL = String.Format("SELECT * FROM [z{0}_FM_tmpDetailList1]", Libs.Common.JS_OutputName)
            .SQL1 = String.Format("SELECT * FROM [z{0}_FM_tmpDetailList2]", Libs.Common.JS_OutputName)
        End With
        ' The viewer opens only if the print procedure reports success, so it never reads tables
        ' that were not filled.
        If Print(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
    End Sub
    Private Function Print(ByVal _FR As Libs.JS_MenuRun) As Boolean
        Dim _field(1) As String
        Dim _value(1) As Object
        _field(0) = "@SessionID" : _value(0) = _FR.SessionID
        _field(1) = "@OutputName" : _value(1) = Libs.Common.JS_OutputName
        ' The session ID and output name let the procedure fill the same tables that DataPrint's
        ' two SELECT statements read.
        Return Libs.Data.JS_fExecuteNonQuery("FM_spDetailList_Prt", _field, _value, True)
    End Function
End Class
