' Keeps one QC checking document's header fields, plus a table of documents found, and moves them
' to and from the database through the QC_spChecking_Find, _Save, _Del and _Prt stored procedures.
' DataLoad fills DataList and binds it to BindSource. DataGet copies one record's columns into the
' properties, and DataSave sends those properties back together with iSave. DataDel and Print act
' on the current MRowID, so MRowID must be set before either is called. Every Find and Save call
' passes the same SessionID.
Imports Cyvotor.Libs
Public Class QC_clsChecking
    Property MenuAllow As JS_MenuAllow
    ''' <summary>
    ''' Created once per instance by JS_NewID, so every call made through one object sends the same
    ''' session value.
    ''' </summary>
    Property SessionID As String = JS_NewID()
    Property MRowID As String
    Property DocumentID As String 'Tu dong
    Property DocumentDate As Date
    Property MemoVN As String
    Property MemoEG As String
    Property ObjectID As String
    Property DebtAcctID As String
    Property BranchID As String
    Property PeriodID As String
    Property QCTransID As String
    Property IsPosted As Boolean
    Property AutomaticText As String
#Region "Table"
    Property iSave As Byte 'Trang thai them, sua, xoa
    Property DataList As DataTable
    ''' <summary>
    ''' Created with the instance and never replaced; DataLoad only swaps its DataSource, so
    ''' controls bound to it stay bound across reloads.
    ''' </summary>
    Property BindSource As New BindingSource
#End Region

    Sub DataLoad(ByVal _Where As String)
        Dim oSession As New JS_Session
        Dim Sql(2) As String
        Dim Value(2) As Object
        'Kiem tra Session
        With oSession
            .CFID = "BranchID"
            .SessionID = SessionID
            .CodeID = "%"
            .iAllow = 1
            ' When this check returns False the method exits, and DataList and BindSource keep
            ' their earlier contents.
            If .Save12() = False Then Exit Sub
        End With
        'Lay du lieu dua vao bien
        Sql = {"@Where", "@SessionID", "@OutputName"}
        Value = {_Where, SessionID, JS_OutputName}
        If DataList Is Nothing Then DataList = New DataTable
        ' The returned table replaces DataList, and it becomes the new source for BindSource
        ' below.
        DataList = JS_fReturnDataTable("QC_spChecking_Find", Sql, Value, True)
        'Xac dinh DataTable cha
        BindSource.DataSource = DataList
    End Sub

    Sub DataGet(ByVal _QCMRowID As String)
        MRowID = _QCMRowID
        'Chỉ định tìm kiếm
        Dim _Where As String = " WHERE (Q.MRowID='" & Replace(MRowID, "'", "''") & "')"
        Dim oSession As New JS_Session
        Dim Sql(2) As String
        Dim Value(2) As Object
        'Kiem tra Session
        With oSession
            .CFID = "BranchID"
            .SessionID = SessionID
            .CodeID = "%"
            .iAllow = 1
            If .Save12() = False Then Exit Sub
        End With
        'Lay du lieu dua vao bien
        Sql = {"@Where", "@SessionID", "@OutputName"}
        Value = {_Where, SessionID, JS_OutputName}
        Dim dt As New DataTable
        dt = JS_fReturnDataTable("QC_spChecking_Find", Sql, Value, True)
        ' When no row matches, every property except MRowID keeps its previous value.
        If dt.Rows.Count > 0 Then
            ' These columns are assigned without a null fallback, so they must hold values; only
            ' MemoVN, MemoEG and ObjectID turn DBNull into "".
            DocumentID = dt.Rows(0)("DocumentID")
            DocumentDate = dt.Rows(0)("DocumentDate")
            MemoVN = JS_fIsNull(dt.Rows(0)("MemoVN"), "")
            MemoEG = JS_fIsNull(dt.Rows(0)("MemoEG"), "")
            ObjectID = JS_fIsNull(dt.Rows(0)("ObjectID"), "")
            DebtAcctID = dt.Rows(0)("DebtAcctID")
            BranchID = dt.Rows(0)("BranchID")
            PeriodID = dt.Rows(0)("PeriodID")
            QCTransID = dt.Rows(0)("QCTransID")
            IsPosted = dt.Rows(0)("IsPosted")
        End If
    End Sub

    Function DataSave() As Boolean
        ' The result stays False unless the commit below is reached.
        DataSave = False
        Dim cnn As New System.Data.SqlClient.SqlConnection(AP_Code.CNN), cmd As New SqlClient.SqlCommand
        Dim sqlTran As SqlClient.SqlTransaction = Nothing
        Try
            cnn.Open()
            sqlTran = cnn.BeginTransaction("A")
            With cmd
                ' A CommandTimeout of 0 lets the procedure run with no time limit.
                .Connection = cnn : .CommandTimeout = 0 : .Transaction = sqlTran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "QC_spChecking_Save"
                .Parameters.AddWithValue("@MRowID", MRowID)
                .Parameters.AddWithValue("@DocumentID", DocumentID)
                .Parameters.AddWithValue("@DocumentDate", DocumentDate)
                .Parameters.AddWithValue("@MemoVN", MemoVN)
                .Parameters.AddWithValue("@MemoEG", MemoEG)
                .Parameters.AddWithValue("@ObjectID", ObjectID)
                .Parameters.AddWithValue("@DebtAcctID", DebtAcctID)
                .Parameters.AddWithValue("@BranchID", BranchID)
                .Parameters.AddWithValue("@QCTransID", QCTransID)
                .Parameters.AddWithValue("@AutomaticText", AutomaticText)
                ' The creator comes from JS_UserID rather than from a property, and PeriodID and
                ' IsPosted are not sent.
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@iSave", iSave)
                .Parameters.AddWithValue("@SessionID", SessionID)
                .ExecuteNonQuery()
            End With
            sqlTran.Commit() : DataSave = True
        Catch ex As Exception
            ' The inner Try discards any rollback error, so the user sees the original error
            ' message.
            Try : sqlTran.Rollback() : Catch : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on both success and failure, so the connection and command are released either
            ' way.
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Depends only on MRowID; the other properties are ignored.
    ''' </summary>
    Function DataDel() As Boolean
        DataDel = False
        Dim cnn As New System.Data.SqlClient.SqlConnection(AP_Code.CNN), cmd As New SqlClient.SqlCommand
        Dim sqlTran As SqlClient.SqlTransaction = Nothing
        Try
            cnn.Open()
            sqlTran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn : .CommandTimeout = 0 : .Transaction = sqlTran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "QC_spChecking_Del"
                .Parameters.AddWithValue("@MRowID", MRowID)
                .ExecuteNonQuery()
            End With
            sqlTran.Commit() : DataDel = True
        Catch ex As Exception
            Try : sqlTran.Rollback() : Catch : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Looks up by DocumentID rather than MRowID and skips the session check that DataLoad and
    ''' DataGet make. It returns True if at least one row matches.
    ''' </summary>
    Function DataExists() As Boolean
        'Chỉ định tìm kiếm
        Dim _Where As String = " WHERE (Q.DocumentID='" & Replace(DocumentID, "'", "''") & "')"
        Dim dt As New DataTable, _Sql(2) As String, _Value(2) As Object
        _Sql = {"@Where", "@SessionID", "@OutputName"}
        _Value = {_Where, SessionID, JS_OutputName}
        dt = JS_fReturnDataTable("QC_spChecking_Find", _Sql, _Value, True)
        'So luong
        If dt.Rows.Count > 0 Then Return True
        Return False
    End Function

    Sub DataPrint()
        Dim oMenuRun As New JS_MenuRun
        With oMenuRun
            .ReportID = MenuAllow.MenuID
            .CanPrt = MenuAllow.CanPrt
            .ModuleID = "QC"
            ' The table names are built from JS_OutputName, the same value Print passes as
            ' @OutputName; for example, an output name X gives [zX_QC_tmpChecking] and
            ' [zX_QC_tmpChecking1].
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_QC_tmpChecking]"
            .SQL1 = "SELECT * FROM [z" & JS_OutputName & "_QC_tmpChecking1]"
        End With
        ' The report opens only after QC_spChecking_Prt has committed without error.
        If Print() Then FR.MenuFR.JS_MenuFR(oMenuRun)
    End Sub

    ''' <summary>
    ''' Runs the print procedure for the current MRowID inside its own transaction, and returns True
    ''' only after the commit.
    ''' </summary>
    Private Function Print() As Boolean
        Print = False
        Dim cnn As New System.Data.SqlClient.SqlConnection(AP_Code.CNN), cmd As New SqlClient.SqlCommand
        Dim sqlTran As SqlClient.SqlTransaction = Nothing
        Try
            cnn.Open()
            sqlTran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn : .CommandTimeout = 0 : .Transaction = sqlTran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "QC_spChecking_Prt"
                .Parameters.AddWithValue("@MRowID", MRowID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            sqlTran.Commit() : Print = True
        Catch ex As Exception
            Try : sqlTran.Rollback() : Catch : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
    End Function
End Class
