' Holds one maintenance plan record and moves it to and from the database through stored
' procedures. DataLoad first sets up a JS_Session for this SessionID, then runs
' FM_spMaintenancePlan_Find with a caller-built WHERE text and binds the result to BindSource;
' DataGet narrows that to one MRowID and copies the first row into the properties. DataSave,
' DataDel and Print each open a connection and run one procedure inside a transaction, committing
' on success and rolling back and showing the message on failure. DataExists reuses the find
' procedure to look for a plan with the same AssetID and PeriodID. DataPrint runs the report
' procedure before opening the report.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.FR

Public Class FM_clsMaintenancePlan

    Public Property MenuAllow As JS_MenuAllow
    ''' <summary>
    ''' Generated once per instance, so the session setup, Find and Save calls made through one
    ''' object all share the same value.
    ''' </summary>
    Public Property SessionID As String = JS_NewID()
    Public Property MRowID As String
    Public Property AssetID As String
    Public Property PlanDate1 As Date
    Public Property PlanDate2 As Date
    Public Property MemoVN As String
    Public Property MemoEG As String
    Public Property BranchID As String
    Public Property PeriodID As String
    Public Property IsException As Boolean
    Public Property iApp As Byte
    Public Property IsLocked As Boolean
    Public Property IsClosed As Boolean

    Public Property iSave As Byte

    Public Property DataList As DataTable
    ''' <summary>
    ''' Created with the object and kept; DataLoad only swaps its DataSource, so controls bound to
    ''' it show each new result.
    ''' </summary>
    Public Property BindSource As New BindingSource

    ''' <summary>
    ''' _Where is passed through as text and must carry its own WHERE keyword, as DataGet and
    ''' DataExists build it. If Save12 returns False, nothing is queried and DataList and BindSource
    ''' keep their previous contents.
    ''' </summary>
    Public Sub DataLoad(_Where As String)
        Dim _JS_Session As New JS_Session
        With _JS_Session
            .CFID = "BranchID"
            .SessionID = SessionID
            .CodeID = "%"
            If .Save12() = False Then Exit Sub
        End With

        Dim _pNames() As String = {"@SessionID", "@Where", "@OutputName"}
        Dim _Values() As Object = {SessionID, _Where, JS_OutputName}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = JS_fReturnDataTable("FM_spMaintenancePlan_Find", _pNames, _Values, True)
        BindSource.DataSource = DataList
    End Sub
    Public Sub DataGet(_ID As String)
        MRowID = _ID
        ' Single quotes are doubled, so an ID of ab'c becomes 'ab''c' inside the literal.
        Dim Where As String = " WHERE (MRowID='" & Replace(MRowID, "'", "''") & "')"
        ' Cleared so that a load that stops at Save12 leaves Nothing here, and the check below
        ' then skips copying stale rows.
        DataList = Nothing
        DataLoad(Where)
        If DataList Is Nothing Then Exit Sub
        ' Only the first row is used; with no match, every property except MRowID, which is
        ' already _ID, keeps its earlier value.
        If DataList.Rows.Count > 0 Then
            MRowID = DataList.Rows(0)("MRowID")
            AssetID = DataList.Rows(0)("AssetID")
            PlanDate1 = DataList.Rows(0)("PlanDate1")
            PlanDate2 = DataList.Rows(0)("PlanDate2")
            MemoVN = JS_fIsNull(DataList.Rows(0)("MemoVN"), "")
            MemoEG = JS_fIsNull(DataList.Rows(0)("MemoEG"), "")
            ' Unlike the memos, these columns are assigned directly and so must not be null in the
            ' result.
            BranchID = DataList.Rows(0)("BranchID")
            PeriodID = DataList.Rows(0)("PeriodID")
            IsException = DataList.Rows(0)("IsException")
            iApp = DataList.Rows(0)("iApp")
            IsLocked = DataList.Rows(0)("IsLocked")
            IsClosed = DataList.Rows(0)("IsClosed")
        End If
    End Sub
    Public Function DataSave() As Boolean
        DataSave = False
        Dim Cnn As New SqlConnection(AP_Code.CNN)
        Dim Cmd As New SqlCommand
        Dim tnGo As SqlTransaction = Nothing
        Try
            Cnn.Open()
            tnGo = Cnn.BeginTransaction("A")
            With Cmd
                ' A timeout of 0 lets the command wait with no time limit.
                .Connection = Cnn : .CommandTimeout = 0 : .Transaction = tnGo
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FM_spMaintenancePlan_Save"
                .Parameters.AddWithValue("@MRowID", MRowID)
                .Parameters.AddWithValue("@AssetID", AssetID)
                .Parameters.AddWithValue("@PlanDate1", PlanDate1)
                .Parameters.AddWithValue("@PlanDate2", PlanDate2)
                .Parameters.AddWithValue("@MemoVN", MemoVN)
                .Parameters.AddWithValue("@MemoEG", MemoEG)
                .Parameters.AddWithValue("@BranchID", BranchID)
                .Parameters.AddWithValue("@PeriodID", PeriodID)
                .Parameters.AddWithValue("@IsException", IsException)
                .Parameters.AddWithValue("@iApp", iApp)
                .Parameters.AddWithValue("@IsLocked", IsLocked)
                .Parameters.AddWithValue("@IsClosed", IsClosed)

                ' The creator comes from JS_UserID, not from a property of this class.
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@iSave", iSave)
                .Parameters.AddWithValue("@SessionID", SessionID)
                .ExecuteNonQuery()
            End With
            tnGo.Commit()
            DataSave = True
        Catch ex As Exception
            ' If Open failed, tnGo is still Nothing and Rollback throws; the empty Catch swallows
            ' that so the original message is still shown.
            Try : tnGo.Rollback() : Catch : End Try
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Exit Function
        Finally
            ' Runs on success and after Exit Function alike, so the connection and command are
            ' always released.
            Cnn.Close() : Cnn.Dispose() : Cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Deletes by MRowID alone, with the same transaction and error pattern as DataSave; returns
    ''' True only after the commit.
    ''' </summary>
    Public Function DataDel() As Boolean
        DataDel = False
        Dim Cnn As New SqlConnection(AP_Code.CNN)
        Dim Cmd As New SqlCommand
        Dim tnGo As SqlTransaction = Nothing
        Try
            Cnn.Open()
            tnGo = Cnn.BeginTransaction("A")
            With Cmd
                .Connection = Cnn : .CommandTimeout = 0 : .Transaction = tnGo
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FM_spMaintenancePlan_Del"
                .Parameters.AddWithValue("@MRowID", MRowID)

                .ExecuteNonQuery()
            End With
            tnGo.Commit()
            DataDel = True
        Catch ex As Exception
            Try : tnGo.Rollback() : Catch : End Try
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Exit Function
        Finally
            Cnn.Close() : Cnn.Dispose() : Cmd.Dispose()
        End Try
    End Function

    Public Function DataExists() As Boolean
        Dim _JS_Session As New JS_Session
        With _JS_Session
            .CFID = "BranchID"
            .SessionID = SessionID
            .CodeID = "%"
            ' Exit Function here returns the default False, the same as finding no rows.
            If .Save12() = False Then Exit Function
        End With

        ' The alias P must match the query inside the find procedure. The current MRowID is not
        ' excluded, so a saved plan matches itself.
        Dim Where As String = " WHERE (P.AssetID='" & Replace(AssetID, "'", "''") & "') AND (P.PeriodID='" & Replace(PeriodID, "'", "''") & "')"

        Dim Tb As New DataTable
        Dim _pNames() As String = {"@SessionID", "@Where", "@OutputName"}
        Dim _Values() As Object = {SessionID, Where, JS_OutputName}
        Tb = JS_fReturnDataTable("FM_spMaintenancePlan_Find", _pNames, _Values, True)

        If Tb.Rows.Count > 0 Then Return True Else Return False
    End Function

    Public Sub DataPrint()
        Dim _JS_MenuRun As New JS_MenuRun
        With _JS_MenuRun
            ' With MenuID "X", IsException True gives "X.2" and False gives "X.1"; MenuAllow must
            ' be set before this call.
            .ReportID = MenuAllow.MenuID & "." & IIf(IsException, "2", "1")
            .CanPrt = MenuAllow.CanPrt
            .ModuleID = "FM"
            .IsChecked = IsException
            ' Both table names embed the same JS_OutputName that Print passes as @OutputName; with
            ' "U1" the first becomes [zU1_CZ_tmpMaintenancePlan1].
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpMaintenancePlan1]"
            .SQL1 = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpMaintenancePlan2]"
        End With
        ' The report opens only when Print committed.
        If Print() = True Then Call MenuFR.JS_MenuFR(_JS_MenuRun)
    End Sub

    ''' <summary>
    ''' Runs the report procedure for the current MRowID in its own transaction and returns True
    ''' only after the commit, False after any error.
    ''' </summary>
    Private Function Print() As Boolean
        Print = False
        Dim Cnn As New SqlConnection(AP_Code.CNN)
        Dim Cmd As New SqlCommand
        Dim tnGo As SqlTransaction = Nothing
        Try
            Cnn.Open()
            tnGo = Cnn.BeginTransaction("A")
            With Cmd
                .Connection = Cnn : .CommandTimeout = 0 : .Transaction = tnGo
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptMaintenancePlan"
                .Parameters.AddWithValue("@MRowID", MRowID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            tnGo.Commit()
            Print = True
        Catch ex As Exception
            Try : tnGo.Rollback() : Catch : End Try
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Exit Function
        Finally
            Cnn.Close() : Cnn.Dispose() : Cmd.Dispose()
        End Try
    End Function
End Class
