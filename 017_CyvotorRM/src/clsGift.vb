' Reads, saves, deletes and prints one gift record and its two detail lists through SQL Server
' stored procedures. RM_clsGift lists records into a bound DataTable and loads one record's fields
' by MRowID. It saves or deletes that record in a transaction, and it prints by first filling
' per-output report tables and then passing queries on them to the report runner. RM_clsGiftItem
' and RM_clsGiftObj load detail rows by MRowID and send every non-deleted row to session-keyed
' save procedures. Those two classes never set SessionID themselves, so the caller must assign it
' before DataSave.
Imports Cyvotor.Libs
Imports Cyvotor.FR

''' <summary>
''' Holds the header fields of one gift record, and the list shown in the browse grid through
''' BindSource.
''' </summary>
Public Class RM_clsGift
    '-----------------------------------------------------------------------------------------------
    Public Property MenuAllow As JS_MenuAllow
    Public Property SessionID As String
    Public Property MRowID As String
    Public Property Date1 As Date
    Public Property Date2 As Date
    Public Property MemoVN As String
    Public Property MemoEG As String
    Public Property BranchID As String
    Public Property IsLocked As Boolean
    Public Property iSave As Byte
    Public Property DataList As DataTable
    Public Property BindSource As BindingSource
    '-----------------------------------------------------------------------------------------------
    Public Sub New()
        ' Each instance gets a new ID, which DataSave sends as @SessionID.
        SessionID = Funs.JS_NewID
        BindSource = New BindingSource
    End Sub
    '-----------------------------------------------------------------------------------------------
    Public Sub DataLoad(ByVal _Where As String)
        Dim s() As String = New String() {"@Where"}
        Dim d() As Object = New Object() {_Where}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = Data.JS_fReturnDataTable("RM_spGift_Find", s, d, True)
        ' Rebinding points any control bound to BindSource at the freshly returned table.
        BindSource.DataSource = DataList
    End Sub
    '-----------------------------------------------------------------------------------------------
    Public Sub DataGet(ByVal _QCMRowID As String)
        MRowID = _QCMRowID
        ' Single quotes are doubled so the ID stays inside the SQL literal, e.g. A'B becomes WHERE
        ' (MRowID='A''B').
        Dim _Where As String = " WHERE (MRowID='" & Replace(MRowID, "'", "''") & "')"
        Dim s() As String = New String() {"@Where"}
        Dim d() As Object = New Object() {_Where}
        Dim zTmp As New DataTable
        zTmp = Data.JS_fReturnDataTable("RM_spGift_Find", s, d, True)
        If zTmp.Rows.Count > 0 Then
            ' Only the two memo columns are guarded against DBNull; the other columns are
            ' converted directly from the first row.
            IsLocked = zTmp.Rows(0)("IsLocked")
            Date1 = zTmp.Rows(0)("Date1")
            Date2 = zTmp.Rows(0)("Date2")
            MemoVN = Funs.JS_fIsNull(zTmp.Rows(0)("MemoVN"), "")
            MemoEG = Funs.JS_fIsNull(zTmp.Rows(0)("MemoEG"), "")
            BranchID = zTmp.Rows(0)("BranchID")
        Else
            IsLocked = False
            Date1 = Today
            Date2 = Today
            MemoVN = ""
            MemoEG = ""
            ' A new record defaults to the current session's branch.
            BranchID = Common.JS_BranchID
        End If
    End Sub
    '-----------------------------------------------------------------------------------------------
    Public Function DataSave() As Boolean
        Dim iRecordAffer As Boolean = False
        Dim cnSave As New SqlClient.SqlConnection(Common.AP_Code.CNN)
        Dim cmSave As New SqlClient.SqlCommand
        Dim trSave As SqlClient.SqlTransaction = Nothing
        Try
            cnSave.Open()
            trSave = cnSave.BeginTransaction("A")
            With cmSave
                .Connection = cnSave
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Transaction = trSave
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "RM_spGift_Save"
                .Parameters.AddWithValue("@MRowID", MRowID)
                .Parameters.AddWithValue("@Date1", Date1)
                .Parameters.AddWithValue("@Date2", Date2)
                .Parameters.AddWithValue("@MemoVN", MemoVN)
                .Parameters.AddWithValue("@MemoEG", MemoEG)
                .Parameters.AddWithValue("@BranchID", BranchID)
                ' The creator is always the logged-in user, not a property of this object.
                .Parameters.AddWithValue("@CreatorID", Common.JS_UserID)
                .Parameters.AddWithValue("@iSave", iSave)
                .Parameters.AddWithValue("@SessionID", SessionID)
                .ExecuteNonQuery()
            End With
            trSave.Commit()
            iRecordAffer = True
        Catch ex As Exception
            ' The rollback is guarded because trSave is still Nothing when Open or
            ' BeginTransaction fails, and a rollback can itself throw; its error is swallowed so
            ' the original message is shown.
            Try
                trSave.Rollback()
            Catch ex2 As Exception
            End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnSave.Close()
            cnSave.Dispose()
            cmSave.Dispose()
        End Try
        Return iRecordAffer
    End Function
    '-----------------------------------------------------------------------------------------------
    Public Function DataDel() As Boolean
        Dim iRecordAffer As Boolean = False
        Dim cnSave As New SqlClient.SqlConnection(Common.AP_Code.CNN)
        Dim cmSave As New SqlClient.SqlCommand
        Dim trSave As SqlClient.SqlTransaction = Nothing
        Try
            cnSave.Open()
            trSave = cnSave.BeginTransaction("A")
            With cmSave
                .Connection = cnSave
                .CommandTimeout = 0
                .Transaction = trSave
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "RM_spGift_Del"
                .Parameters.AddWithValue("@MRowID", MRowID)
                .ExecuteNonQuery()
            End With
            trSave.Commit()
            iRecordAffer = True
        Catch ex As Exception
            Try
                trSave.Rollback()
            Catch ex2 As Exception
            End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnSave.Close()
            cnSave.Dispose()
            cmSave.Dispose()
        End Try
        Return iRecordAffer
    End Function
    ''' <summary>
    ''' Builds the report request, then opens the report only if Print succeeded in filling the
    ''' tables it reads. The table names join z, the output name and a suffix, e.g. output name X
    ''' gives [zX_RM_tmpGift], [zX_RM_tmpGift1] and [zX_RM_tmpGift2].
    ''' </summary>
    Public Sub DataPrint()
        Dim ClsPrt As New JS_MenuRun
        With ClsPrt
            .ReportID = MenuAllow.MenuID
            .CanPrt = MenuAllow.CanPrt
            .ModuleID = "QC"
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_RM_tmpGift]"
            .SQL1 = "SELECT * FROM [z" & Common.JS_OutputName & "_RM_tmpGift1]"
            .SQL2 = "SELECT * FROM [z" & Common.JS_OutputName & "_RM_tmpGift2]"
        End With
        If Print() = True Then Call MenuFR.JS_MenuFR(ClsPrt)
    End Sub
    ''' <summary>
    ''' Runs the print procedure for the current MRowID and output name in a transaction, and
    ''' returns False after showing the error if it fails.
    ''' </summary>
    Private Function Print() As Boolean
        Dim iRecordAffer As Boolean = False
        Dim cnSave As New SqlClient.SqlConnection(Common.AP_Code.CNN)
        Dim cmSave As New SqlClient.SqlCommand
        Dim trSave As SqlClient.SqlTransaction = Nothing
        Try
            cnSave.Open()
            trSave = cnSave.BeginTransaction("A")
            With cmSave
                .Connection = cnSave
                .CommandTimeout = 0
                .Transaction = trSave
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "RM_spGift_Prt"
                .Parameters.AddWithValue("@MRowID", MRowID)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            trSave.Commit()
            iRecordAffer = True
        Catch ex As Exception
            Try
                trSave.Rollback()
            Catch ex2 As Exception
            End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnSave.Close()
            cnSave.Dispose()
            cmSave.Dispose()
        End Try
        Return iRecordAffer
    End Function
End Class
''' <summary>
''' Holds the item detail rows of one gift record, keyed by MRowID.
''' </summary>
Public Class RM_clsGiftItem
    '-----------------------------------------------------------------------------------------------
    Public Property SessionID As String
    Public Property MRowID As String
    Public Property DataList As DataTable
    '-----------------------------------------------------------------------------------------------
    Public Sub DataLoad()
        Dim s() As String = New String() {"@MRowID"}
        Dim d() As Object = New Object() {MRowID}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = Data.JS_fReturnDataTable("RM_spGiftItem_Load", s, d, True)
    End Sub
    '-----------------------------------------------------------------------------------------------
    Public Function DataSave() As Boolean
        Dim iRecordAffer As Boolean = False
        Dim cmdSave As New SqlClient.SqlCommand
        Dim cnSave As New SqlClient.SqlConnection(Common.AP_Code.CNN)
        Dim cmSave As New SqlClient.SqlCommand
        Dim daSave As New SqlClient.SqlDataAdapter
        Dim dt As DataTable
        Try
            For iRow = 0 To DataList.Rows.Count - 1
                ' Deleted rows are skipped here and then dropped by the GetChanges filter, so they
                ' are never sent.
                If DataList.Rows(iRow).RowState = DataRowState.Deleted Then
                Else
                    ' Unchanged rows are marked Added so the adapter sends them too, and every row
                    ' reaches the procedure.
                    If DataList.Rows(iRow).RowState = DataRowState.Unchanged Then DataList.Rows(iRow).SetAdded()
                    DataList.Rows(iRow).EndEdit()
                End If
            Next iRow
            If cnSave.State <> ConnectionState.Open Then cnSave.Open()
            daSave.InsertCommand = cmdSave
            With daSave.InsertCommand
                .Connection = cnSave
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "RM_spGiftItemTmp_Save"
                ' Mapped parameters take their values from the named column of each row, while
                ' SessionID is the same for every row.
                .Parameters.Add("@ItemID", SqlDbType.VarChar, 20, "ItemID")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 18, "InvQty")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.AddWithValue("@SessionID", SessionID)
            End With
            ' Modified rows go through the same insert procedure, so one procedure handles both
            ' cases.
            daSave.UpdateCommand = daSave.InsertCommand
            ' GetChanges returns a copy, or Nothing when no rows are added or modified (e.g. an
            ' empty table), and then nothing is sent and the result is still True. Only the copy
            ' is accepted, so DataList keeps its Added states.
            dt = DataList.GetChanges(DataRowState.Modified Or DataRowState.Added)
            If Not dt Is Nothing Then
                ' No transaction is used, so rows sent before a failing row stay written.
                daSave.Update(dt)
            End If
            iRecordAffer = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnSave.Close()
            cnSave.Dispose()
        End Try
        Return iRecordAffer
    End Function
End Class
''' <summary>
''' Holds the VIP object rows of one gift record and follows the same load and save pattern as
''' RM_clsGiftItem.
''' </summary>
Public Class RM_clsGiftObj
    '-----------------------------------------------------------------------------------------------
    Public Property SessionID As String
    Public Property MRowID As String
    Public Property DataList As DataTable
    '-----------------------------------------------------------------------------------------------
    Public Sub DataLoad()
        Dim s() As String = New String() {"@MRowID"}
        Dim d() As Object = New Object() {MRowID}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = Data.JS_fReturnDataTable("RM_spGiftObj_Load", s, d, True)
    End Sub
    '-----------------------------------------------------------------------------------------------
    Public Function DataSave() As Boolean
        Dim iRecordAffer As Boolean = False
        Dim cmdSave As New SqlClient.SqlCommand
        Dim cnSave As New SqlClient.SqlConnection(Common.AP_Code.CNN)
        Dim cmSave As New SqlClient.SqlCommand
        Dim daSave As New SqlClient.SqlDataAdapter
        Dim dt As DataTable
        Try
            For iRow = 0 To DataList.Rows.Count - 1
                If DataList.Rows(iRow).RowState = DataRowState.Deleted Then
                Else
                    If DataList.Rows(iRow).RowState = DataRowState.Unchanged Then DataList.Rows(iRow).SetAdded()
                    DataList.Rows(iRow).EndEdit()
                End If
            Next iRow
            If cnSave.State <> ConnectionState.Open Then cnSave.Open()
            daSave.InsertCommand = cmdSave
            With daSave.InsertCommand
                .Connection = cnSave
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "RM_spGiftObjTmp_Save"
                .Parameters.Add("@VIPRowID", SqlDbType.VarChar, 20, "VIPRowID")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.AddWithValue("@SessionID", SessionID)
            End With
            daSave.UpdateCommand = daSave.InsertCommand
            ' Returns Nothing when there are no rows to send, and the method then returns True
            ' without calling the procedure.
            dt = DataList.GetChanges(DataRowState.Modified Or DataRowState.Added)
            If Not dt Is Nothing Then
                daSave.Update(dt)
            End If
            iRecordAffer = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnSave.Close()
            cnSave.Dispose()
            cmSave.Dispose()
            cmdSave.Dispose()
            daSave.Dispose()
        End Try
        Return iRecordAffer
    End Function
End Class
