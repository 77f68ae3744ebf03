' Holds one maintenance result header and runs its find, load-by-key, save, delete and print
' operations through stored procedures. The constructor creates a SessionID and a BindingSource.
' DataLoad stores a session filter, then fills DataList and rebinds it, and DataGet wraps DataLoad
' with a key filter and copies the first row into the properties. DataSave and DataDel each send
' those properties in their own transaction, so MRowID must be set first, for instance by DataGet.
' DataPrint runs the report procedure through Print and opens the report only when that succeeds.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR
Imports System.Data.SqlClient
Public Class FM_clsMaintenanceResult
    ''' <summary>
    ''' Used only by DataPrint, for the report ID and the print permission. It must be set before
    ''' DataPrint, or that call fails outside any error handler.
    ''' </summary>
    Public Property MenuAllow As JS_MenuAllow
    ''' <summary>
    ''' Set once per instance in New and passed to the session filter, the find procedure and the
    ''' save procedure.
    ''' </summary>
    Public Property SessionID As String
    Public Property MRowID As String
    Public Property AssetID As String
    Public Property InputDate As Date
    Public Property MemoVN As String
    Public Property MemoEG As String
    Public Property BranchID As String
    Public Property PeriodID As String
    Public Property iApp As Byte
    Public Property IsLocked As Boolean
    Public Property IsClosed As Boolean
    ''' <summary>
    ''' Not set anywhere in this class; DataSave passes whatever value the caller put in it.
    ''' </summary>
    Public Property iSave As Byte
    Public Property DataList As DataTable
    ''' <summary>
    ''' Created in New so DataLoad can assign its DataSource without a null check. Controls bound to
    ''' it see each newly loaded table.
    ''' </summary>
    Public Property BindSource As BindingSource
    '---------------------------------------------------------------------------------------------------
    '-- INIT CLASS
    '---------------------------------------------------------------------------------------------------
    Public Sub New()
        Dim _ID As String = JS_NewID()
        SessionID = _ID
        Dim bind As New BindingSource
        BindSource = bind
    End Sub

    '---------------------------------------------------------------------------------------------------
    '-- TÌM DỮ LIỆU
    '---------------------------------------------------------------------------------------------------
    Public Sub DataLoad(_Where As String)
        Dim ss As New JS_Session
        With ss
            .CFID = "BranchID"
            .SessionID = (SessionID)
            .CodeID = "%"
            ' If the session filter cannot be stored, the load stops and DataList and BindSource
            ' keep their previous contents.
            If Not .Save12() Then Exit Sub
        End With
        Dim mParam() As String = {"@SessionID", "@Where", "@OutputName"}
        ' Names and values pair by position. _Where is passed as raw text, so callers must build
        ' it already quoted, as DataGet does.
        Dim mFields() As Object = {SessionID, _Where, JS_OutputName}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = Data.JS_fReturnDataTable("FM_spMaintenanceResult_Find", mParam, mFields, True)
        ' Each load produces a new DataList table, so the binding must be repointed here.
        BindSource.DataSource = DataList
    End Sub

    '---------------------------------------------------------------------------------------------------
    '-- TÌM HÀNG THEO KEY
    '---------------------------------------------------------------------------------------------------
    Public Sub DataGet(_ID As String)
        MRowID = _ID
        ' Single quotes are doubled before the key goes into the text filter. Example: key A'1
        ' gives WHERE (MRowID='A''1').
        Dim sWhere As String = " WHERE (MRowID='" & Replace(MRowID, "'", "''") & "')"
        DataLoad(sWhere)
        ' With no match, the properties keep their earlier values, except MRowID, which already
        ' holds the requested key.
        If DataList IsNot Nothing AndAlso DataList.Rows.Count > 0 Then
            MRowID = DataList.Rows(0)("MRowID")
            AssetID = DataList.Rows(0)("AssetID")
            InputDate = DataList.Rows(0)("InputDate")
            ' Only the two memo columns fall back to an empty string when null. The other columns
            ' are assigned directly, so they are expected to hold values.
            MemoVN = JS_fIsNull(DataList.Rows(0)("MemoVN"), "")
            MemoEG = JS_fIsNull(DataList.Rows(0)("MemoEG"), "")
            BranchID = DataList.Rows(0)("BranchID")
            PeriodID = DataList.Rows(0)("PeriodID")
            iApp = DataList.Rows(0)("iApp")
            IsLocked = DataList.Rows(0)("IsLocked")
            IsClosed = DataList.Rows(0)("IsClosed")
        End If
    End Sub
    '---------------------------------------------------------------------------------------------------
    '-- LƯU DỮ LIỆU
    '---------------------------------------------------------------------------------------------------
    Public Function DataSave() As Boolean
        Dim bRes As Boolean = False
        Dim Conn As New SqlConnection(AP_Code.CNN())
        Dim Cmd As New SqlCommand
        Dim SQLTrans As SqlTransaction
        With Cmd
            Try
                Conn.Open()
                SQLTrans = Conn.BeginTransaction("A")
                With Cmd
                    .Connection = Conn
                    .CommandTimeout = 0
                    .Transaction = SQLTrans

                    .Parameters.Clear()
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "FM_spMaintenanceResult_Save"
                    .Parameters.AddWithValue("@MRowID", MRowID)
                    .Parameters.AddWithValue("@AssetID", AssetID)
                    .Parameters.AddWithValue("@InputDate", InputDate)
                    .Parameters.AddWithValue("@MemoVN", MemoVN)
                    .Parameters.AddWithValue("@MemoEG", MemoEG)
                    .Parameters.AddWithValue("@BranchID", BranchID)
                    .Parameters.AddWithValue("@PeriodID", PeriodID)
                    .Parameters.AddWithValue("@iApp", iApp)
                    .Parameters.AddWithValue("@IsLocked", IsLocked)
                    .Parameters.AddWithValue("@IsClosed", IsClosed)
                    ' The creator comes from JS_UserID rather than from a property of this class.
                    .Parameters.AddWithValue("@CreatorID", JS_UserID)
                    .Parameters.AddWithValue("@iSave", iSave)
                    .Parameters.AddWithValue("@SessionID", SessionID)
                    .ExecuteNonQuery()
                End With
                SQLTrans.Commit()
                bRes = True
            Catch ex As Exception
                Try
                    ' Rollback errors are swallowed so the original error is the one shown. This
                    ' also covers the case where Open failed before any transaction existed.
                    SQLTrans.Rollback()
                Catch exRollback As Exception
                End Try
                JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Finally
                Conn.Close()
                Conn.Dispose()
                .Dispose()
            End Try
        End With
        Return bRes
    End Function
    '---------------------------------------------------------------------------------------------------
    '-- DELETE .
    '---------------------------------------------------------------------------------------------------
    Public Function DataDel() As Boolean
        Dim bRes As Boolean = False
        Dim Conn As New SqlConnection(AP_Code.CNN())
        Dim Cmd As New SqlCommand
        Dim SQLTrans As SqlTransaction
        With Cmd
            Try
                Conn.Open()
                SQLTrans = Conn.BeginTransaction("A")
                With Cmd
                    .Connection = Conn
                    .CommandTimeout = 0
                    .Transaction = SQLTrans
                    .Parameters.Clear()
                    .CommandType = CommandType.StoredProcedure

                    .CommandText = "FM_spMaintenanceResult_Del"
                    ' Deletes by the header key only, so MRowID must already identify the record.
                    .Parameters.AddWithValue("@MRowID", MRowID)
                    .ExecuteNonQuery()
                End With
                SQLTrans.Commit()
                bRes = True
            Catch ex As Exception
                Try
                    SQLTrans.Rollback()
                Catch exRollback As Exception
                End Try
                JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Finally
                Conn.Close()
                Conn.Dispose()
                .Dispose()
            End Try
        End With

        Return bRes
    End Function
    '---------------------------------------------------------------------------------------------------
    '-- IN DỮ LIỆU
    '---------------------------------------------------------------------------------------------------
    Public Sub DataPrint()
        Dim rp As New JS_MenuRun
        With rp
            .ReportID = MenuAllow.MenuID
            .CanPrt = MenuAllow.CanPrt
            .ModuleID = "FM"
            ' Example: with JS_OutputName equal to U1, this reads [zU1_CZ_tmpMaintenanceResult1].
            ' The same JS_OutputName is passed to the report procedure in Print, which ties the
            ' two table names together.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpMaintenanceResult1]"
            .SQL1 = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpMaintenanceResult2]"
        End With

        ' The report opens only after the report procedure has committed. On failure, the error
        ' has already been shown and nothing opens.
        If Print() Then
            MenuFR.JS_MenuFR(rp)

        End If

    End Sub

    ''' <summary>
    ''' Runs CZ_rptMaintenanceResult for the current MRowID and output name inside a transaction and
    ''' returns True only after the commit. It returns no rows itself.
    ''' </summary>
    Private Function Print() As Boolean
        Dim bRes As Boolean = False
        Dim Conn As New SqlConnection(AP_Code.CNN())

        Dim Cmd As New SqlCommand
        Dim SQLTrans As SqlTransaction
        With Cmd
            Try
                Conn.Open()
                SQLTrans = Conn.BeginTransaction("A")
                With Cmd
                    .Connection = Conn
                    .CommandTimeout = 0
                    .Transaction = SQLTrans
                    .Parameters.Clear()
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "CZ_rptMaintenanceResult"
                    .Parameters.AddWithValue("@MRowID", MRowID)
                    .Parameters.AddWithValue("@OutputName", JS_OutputName)
                    .ExecuteNonQuery()
                End With
                SQLTrans.Commit()
                bRes = True
            Catch ex As Exception

                Try
                    SQLTrans.Rollback()
                Catch exRollback As Exception
                End Try
                JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Finally
                Conn.Close()
                Conn.Dispose()
                .Dispose()
            End Try
        End With
        Return bRes
    End Function

End Class
