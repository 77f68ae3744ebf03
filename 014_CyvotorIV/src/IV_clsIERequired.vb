' Holds one request document's header fields as properties and moves them between the form layer
' and the database. DataLoad first stores a branch filter entry under this object's SessionID,
' then runs the find procedure and binds the resulting table. DataGet builds a filter on MRowID,
' loads it and copies the first row into the properties. DataSave and DataDel each send the
' properties to a stored procedure inside their own connection and transaction. DataExists checks
' DocumentID directly. MRowID must be set, usually through DataGet, before deleting.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Public Class IV_clsIERequired
    Property MenuAllow As JS_MenuAllow
    Public Sub New() : End Sub
#Region "PROPERTY"
    ''' <summary>
    ''' Generated once per instance, so the session entry, the find call and the save call made by
    ''' one object all share this value.
    ''' </summary>
    Property SessionID   As String = JS_NewID()

    Property MRowID   As String
    Property DocumentID   As String
    Property DocumentDate   As Date
    Property ExpectDate   As Date
    Property ObjectID   As String
    Property ExecutorID   As String
    Property BranchID   As String
    Property PeriodID   As String
    Property TransID   As String
    Property RQTransID   As String
    Property IVTransID   As String
    Property ProfileID   As String
    Property MemoVN   As String
    Property MemoEG   As String
    Property DevShipper   As String
    Property DevReceiver   As String
    Property AutomaticText   As String
    Property StampID   As String
    Property iApp   As Byte
    Property iStatus   As Byte = 0
    Property IsLocked   As Boolean
    Property IsClosed   As Boolean
    Property iSave   As Byte
#End Region
#Region "DATA"
    Property DataList  As DataTable
    Property BindSource As New BindingSource
    ''' <summary>
    ''' _Where is passed as raw text into the find procedure, so callers must double single quotes
    ''' themselves, as DataGet does.
    ''' </summary>
    Public Sub DataLoad(ByVal _Where As String)
        Dim _Session As New JS_Session
        With _Session
            .CFID = "BranchID" : .SessionID = SessionID : .CodeID = "%" : .iAllow = 1
            ' If Save12 returns False, DataLoad exits and leaves DataList and BindSource as they
            ' were.
            If Not .Save12() Then Exit Sub
        End With
        Dim _ParaList() As String = {"@SessionID", "@Where", "@OutputName"}
        Dim _ValueList() As Object = {SessionID, _Where, JS_OutputName}
        If DataList Is Nothing Then DataList = New DataTable
        ' The last argument is True here for a procedure name and False in DataExists for inline
        ' SQL text.
        DataList = JS_fReturnDataTable("IV_spIERequired_Find", _ParaList, _ValueList, True)
        ' Rebinding makes any control attached to BindSource show the new table.
        BindSource.DataSource = DataList
    End Sub
    Public Sub DataGet(ByVal _ID As String)
        MRowID = _ID
        ' An ID of A'1 becomes WHERE (V.MRowID='A''1').
        Dim _Where As String = " WHERE (V.MRowID='" & Replace(MRowID, "'", "''") & "')"
        ' Clearing first means an early exit in DataLoad leaves DataList Nothing, so the row check
        ' below skips the copy.
        DataList = Nothing
        DataLoad(_Where)
        ' With no matching row, MRowID keeps _ID and every other property keeps its earlier value.
        If (DataList IsNot Nothing AndAlso DataList.Rows.Count > 0) Then
            With DataList.Rows(0)
                ' Columns read without JS_fIsNull are converted implicitly and must hold a value;
                ' optional text columns fall back through JS_fIsNull.
                MRowID = .Item("MRowID")
                DocumentID = .Item("DocumentID")
                DocumentDate = .Item("DocumentDate")
                ExpectDate = .Item("ExpectDate")
                ObjectID = JS_fIsNull(.Item("ObjectID"), "")
                ExecutorID = JS_fIsNull(.Item("ExecutorID"), "")
                TransID = .Item("TransID")
                RQTransID = JS_fIsNull(.Item("RQTransID"), "")
                IVTransID = JS_fIsNull(.Item("IVTransID"), "")
                BranchID = .Item("BranchID")
                PeriodID = .Item("PeriodID")
                ProfileID = .Item("ProfileID")
                MemoVN = JS_fIsNull(.Item("MemoVN"), "")
                MemoEG = JS_fIsNull(.Item("MemoEG"), "")
                DevShipper = JS_fIsNull(.Item("DevShipper"), "")
                DevReceiver = JS_fIsNull(.Item("DevReceiver"), "")
                DevReceiver = JS_fIsNull(.Item("DevReceiver"), "")
                AutomaticText = JS_fIsNull(.Item("AutomaticText"), "")
                StampID = JS_fIsNull(.Item("StampID"), "")
                iApp = .Item("iApp")
                iStatus = .Item("iStatus")
                IsLocked = .Item("IsLocked")
                IsClosed = .Item("IsClosed")
            End With
        End If
    End Sub
    ''' <summary>
    ''' Returns True only after the commit; on any error it rolls back, shows the message and
    ''' returns False. PeriodID, StampID, IsLocked and IsClosed are not sent.
    ''' </summary>
    Public Function DataSave() As Boolean
        Dim _Return As Boolean = False
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Dim cmd As New SqlCommand : Dim trans As SqlTransaction = Nothing
        Try
            cnn.Open() : trans = cnn.BeginTransaction("A")
            With cmd
                ' A CommandTimeout of 0 lets the command wait without limit.
                .Connection = cnn : .CommandTimeout = 0 : .Transaction = trans : .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure : .CommandText = "IV_spIERequired_Save"
                .Parameters.AddWithValue("@MRowID", MRowID)
                .Parameters.AddWithValue("@DocumentID", DocumentID)
                .Parameters.AddWithValue("@DocumentDate", DocumentDate)
                .Parameters.AddWithValue("@ExpectDate", ExpectDate)
                .Parameters.AddWithValue("@ObjectID", ObjectID)
                .Parameters.AddWithValue("@ExecutorID", ExecutorID)
                .Parameters.AddWithValue("@ProfileID", ProfileID)
                .Parameters.AddWithValue("@BranchID", BranchID)
                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@RQTransID", RQTransID)
                .Parameters.AddWithValue("@IVTransID", IVTransID)
                .Parameters.AddWithValue("@MemoVN", MemoVN)
                .Parameters.AddWithValue("@MemoEG", MemoEG)
                .Parameters.AddWithValue("@DevShipper", DevShipper)
                .Parameters.AddWithValue("@DevReceiver", DevReceiver)
                .Parameters.AddWithValue("@AutomaticText", AutomaticText)
                .Parameters.AddWithValue("@iApp", iApp)
                .Parameters.AddWithValue("@iStatus", iStatus)
                ' The creator comes from JS_UserID, not from a property of this object.
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@SessionID", SessionID)
                .Parameters.AddWithValue("@iSave", iSave)
                .ExecuteNonQuery()
            End With
            trans.Commit() : _Return = True
        Catch ex As Exception
            ' If Open failed, trans is still Nothing, so this inner Try keeps a failing rollback
            ' from hiding the original message.
            Try
                trans.Rollback()
            Catch ex2 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
        Return _Return
    End Function
    ''' <summary>
    ''' Same connection, transaction and error pattern as DataSave, keyed only by MRowID.
    ''' </summary>
    Public Function DataDel() As Boolean
        Dim _Return As Boolean = False
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Dim cmd As New SqlCommand : Dim trans As SqlTransaction = Nothing
        Try
            cnn.Open() : trans = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn : .CommandTimeout = 0 : .Transaction = trans : .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure : .CommandText = "IV_spIERequired_Del"
                .Parameters.AddWithValue("@MRowID", MRowID)
                .ExecuteNonQuery()
            End With
            trans.Commit() : _Return = True
        Catch ex As Exception
            Try
                trans.Rollback()
            Catch ex2 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
        Return _Return
    End Function
    ''' <summary>
    ''' Returns True when any row has this DocumentID, including the document currently loaded,
    ''' since MRowID is not excluded.
    ''' </summary>
    Public Function DataExists() As Boolean
        Dim _Tbl As New DataTable
        Dim _ParaList() As String = {"@DocumentID"}
        Dim _ValueList() As Object = {DocumentID}
        Dim _Query As String = "SELECT DocumentID FROM IV_tblIERequired WHERE (DocumentID=@DocumentID)"
        _Tbl = JS_fReturnDataTable(_Query, _ParaList, _ValueList, False)
        If _Tbl.Rows.Count > 0 Then Return True
        Return False
    End Function
#End Region
End Class
