' Runs the steps of one scheduled job, identified by MRowID. The public Exec loads the step rows
' from AP_spCyvotorSVRDetail_Get and hands each row's RowID, SQL text and iExec code to the
' private Exec overload. That overload loads the step's parameters through JS_SVRS. It then either
' runs the SQL text as a non-query or treats it as a function ID, which ExecFunc maps to a fixed
' stored-procedure routine. Each routine opens its own connection from AP_Code.CNN. A step's
' exception is caught inside the overload, so the loop still reaches the later rows.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common


Public Class JS_SVRD
    Public Property MRowID As String
    Public Property Data As DataTable
    Public Property iCount As Integer = 0

    Private Sub Load()
        Data = Cyvotor.Libs.Data.JS_fReturnDataTable("AP_spCyvotorSVRDetail_Get", {"@MRowID"}, {MRowID}, True)
        ' When the load returns Nothing, iCount keeps its initial 0 and Exec does nothing.
        If Data Is Nothing Then Exit Sub

        iCount = Data.Rows.Count
    End Sub

    Public Sub Exec()
        Load()
        If iCount <= 0 Then Exit Sub

        Dim SQL As String
        Dim RowID As String
        Dim iExec As Byte
        For i = 0 To iCount - 1
            RowID = Data.Rows(i)("RowID")
            ' A null SQL value becomes "", which the overload treats as a step with nothing to
            ' run.
            SQL = Funs.JS_fIsNull(Data.Rows(i)("SQL"), "")
            ' The code picks how the step runs: 1 or 2 runs the SQL as a non-query, and any other
            ' value treats the SQL as a function ID.
            iExec = Data.Rows(i)("iExec")

            ' The result is ignored, so a failed step does not stop the rows after it.
            Exec(RowID, SQL, iExec)
        Next
    End Sub

    Private Function Exec(_SRowID As String, _SQL As String, _iExec As Byte) As Boolean
        ' An empty SQL text returns True without loading any parameters.
        If _SQL.Equals("") Then Return True

        Dim oReturn = False
        Try
            ' Parameters are keyed by the step's RowID; a step with no parameter rows gets empty
            ' name and value arrays.
            Dim objS = New JS_SVRS
            With objS
                .SRowID = _SRowID
                .Load()
            End With
            Dim _ParaName = objS.ParaName
            Dim _ParaValue = objS.ParaValue
            objS = Nothing

            ' Example: iExec 1 with SQL text runs it through JS_fExecuteNonQuery with flag False,
            ' and iExec 2 passes True. iExec 0 with SQL "CBB" goes to ExecFunc, which calls CBB;
            ' the loaded parameters are not used on that path.
            Select Case _iExec
                Case 1  'Non Query
                    oReturn = Cyvotor.Libs.Data.JS_fExecuteNonQuery(_SQL, _ParaName, _ParaValue, False)
                Case 2  'Non Query
                    oReturn = Cyvotor.Libs.Data.JS_fExecuteNonQuery(_SQL, _ParaName, _ParaValue, True)
                Case Else
                    oReturn = ExecFunc(_SQL)
            End Select
        Catch ex As Exception

        End Try
        ' Any exception thrown after the empty-SQL check leaves oReturn at False.
        Return oReturn

    End Function

    ''' <summary>
    ''' Returns True for every ID, including unmatched ones, which run nothing. Exceptions from the
    ''' routines reach the caller's Try.
    ''' </summary>
    Private Function ExecFunc(_FuncID As String) As Boolean
        Dim oReturn = True
        Select Case _FuncID
            Case "POST"
                Post()
            Case "CBB"
                CBB()
            Case "IVB"
                IVB()
            Case "DMT"
                DMT()
            Case "DUE"
                DUE()
            Case "STATUS"
                STATUS()
            Case "ALERT"
                ALERT()
        End Select
        Return oReturn
    End Function

    Private Sub Post()

        Dim cnn = New SqlConnection(AP_Code.CNN)
        Dim cmd = New SqlCommand
        ' Open and BeginTransaction sit outside the Try, so their exceptions go straight to the
        ' caller's handler.
        cnn.Open()
        Dim myTrans As SqlTransaction = cnn.BeginTransaction("A")
        Try
            cmd.Connection = cnn
            ' A CommandTimeout of 0 lets the procedure run with no time limit.
            cmd.CommandTimeout = 0
            cmd.Transaction = myTrans
            cmd.Parameters.Clear()
            cmd.CommandType = CommandType.StoredProcedure
            'STEP #1: GJ_spJournalEntry_Post
            cmd.CommandText = "GJ_spJournalEntry_Post"
            cmd.Parameters.AddWithValue("@MRowID", "%")
            cmd.Parameters.AddWithValue("@Date1", Today.AddDays(-1))
            cmd.Parameters.AddWithValue("@Date2", Today.AddDays(1))
            cmd.Parameters.AddWithValue("@iPost", 1)
            cmd.ExecuteNonQuery()

            ' The commit is reached only if the procedure succeeds. On an error the Catch rolls
            ' back, and any exception from the rollback itself is discarded.
            myTrans.Commit()
        Catch ex As Exception
            Try
                myTrans.Rollback()
            Catch ex2 As Exception
            End Try
        Finally
            ' Runs on both the success and the error paths once the Try is entered.
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs CB_spCashBal_Calc with no parameters in its own transaction, in the same shape as Post.
    ''' </summary>
    Private Sub CBB()
        Dim cnn = New SqlConnection(AP_Code.CNN)
        Dim cmd = New SqlCommand
        cnn.Open()
        Dim myTrans As SqlTransaction = cnn.BeginTransaction("A")
        Try
            cmd.Connection = cnn
            cmd.CommandTimeout = 0
            cmd.Transaction = myTrans
            cmd.Parameters.Clear()
            cmd.CommandType = CommandType.StoredProcedure

            'STEP #1: CB_spCashBal_Calc
            cmd.CommandText = "CB_spCashBal_Calc"
            cmd.ExecuteNonQuery()

            myTrans.Commit()

        Catch ex As Exception
            Try
                myTrans.Rollback()
            Catch ex2 As Exception

            End Try
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs IV_spInventoryBal_Calc3 with no parameters in its own transaction.
    ''' </summary>
    Private Sub IVB()
        Dim cnn = New SqlConnection(AP_Code.CNN)
        Dim cmd = New SqlCommand
        cnn.Open()
        Dim myTrans As SqlTransaction = cnn.BeginTransaction("A")
        Try
            cmd.Connection = cnn
            cmd.CommandTimeout = 0
            cmd.Transaction = myTrans
            cmd.Parameters.Clear()
            cmd.CommandType = CommandType.StoredProcedure

            'STEP #1: IV_spInventoryBal_Calc3
            cmd.CommandText = "IV_spInventoryBal_Calc3"
            cmd.ExecuteNonQuery()

            myTrans.Commit()

        Catch ex As Exception
            Try
                myTrans.Rollback()
            Catch ex2 As Exception

            End Try
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs two procedures in order on one command with no transaction. AP_spClear's work stands
    ''' even if AD_spDataMaint fails, and exceptions inside the Try are discarded.
    ''' </summary>
    Private Sub DMT()
        Dim cnn = New SqlConnection(AP_Code.CNN)
        Dim cmd = New SqlCommand
        cnn.Open()
        Try
            cmd.Connection = cnn
            cmd.CommandTimeout = 0
            cmd.Parameters.Clear()
            cmd.CommandType = CommandType.StoredProcedure
            'STEP #1: AP_spClear
            cmd.CommandText = "AP_spClear"
            cmd.ExecuteNonQuery()

            'STEP #2: Data Maint
            cmd.CommandText = "AD_spDataMaint"
            ' The parameter is added only after step 1, so AP_spClear runs with no parameters.
            cmd.Parameters.AddWithValue("@DataName", Cyvotor.Libs.CNN.JS_SQLData)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Try
            Catch ex2 As Exception

            End Try
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs AD_spUpdateDue with no parameters in its own transaction.
    ''' </summary>
    Private Sub DUE()
        Dim cnn = New SqlConnection(AP_Code.CNN)
        Dim cmd = New SqlCommand
        cnn.Open()
        Dim myTrans As SqlTransaction = cnn.BeginTransaction("A")
        Try
            cmd.Connection = cnn
            cmd.CommandTimeout = 0
            cmd.Transaction = myTrans
            cmd.Parameters.Clear()
            cmd.CommandType = CommandType.StoredProcedure

            'STEP #1: AD_spUpdateDue
            cmd.CommandText = "AD_spUpdateDue"
            cmd.ExecuteNonQuery()

            myTrans.Commit()

        Catch ex As Exception
            Try
                myTrans.Rollback()
            Catch ex2 As Exception

            End Try
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    Private Sub STATUS()
        Dim cnn = New SqlConnection(AP_Code.CNN)
        Dim cmd = New SqlCommand
        cnn.Open()
        Dim myTrans As SqlTransaction = cnn.BeginTransaction("A")
        Try
            cmd.Connection = cnn
            cmd.CommandTimeout = 0
            cmd.Transaction = myTrans
            cmd.Parameters.Clear()
            cmd.CommandType = CommandType.StoredProcedure

            'STEP #1: AD_spUpdateStatus
            cmd.CommandText = "AD_spUpdateStatus"
            ' Passes an empty @TransID and an @iTop of 300.
            cmd.Parameters.AddWithValue("@TransID", "")
            cmd.Parameters.AddWithValue("@iTop", 300)
            cmd.ExecuteNonQuery()

            myTrans.Commit()

        Catch ex As Exception
            Try
                myTrans.Rollback()
            Catch ex2 As Exception

            End Try
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs UT_spAlertLog_Save with no parameters in its own transaction.
    ''' </summary>
    Private Sub ALERT()
        Dim cnn = New SqlConnection(AP_Code.CNN)
        Dim cmd = New SqlCommand
        cnn.Open()
        Dim myTrans As SqlTransaction = cnn.BeginTransaction("A")
        Try
            cmd.Connection = cnn
            cmd.CommandTimeout = 0
            cmd.Transaction = myTrans
            cmd.Parameters.Clear()
            cmd.CommandType = CommandType.StoredProcedure

            'STEP #1: UT_spAlertLog_Save
            cmd.CommandText = "UT_spAlertLog_Save"
            cmd.ExecuteNonQuery()

            myTrans.Commit()

        Catch ex As Exception
            Try
                myTrans.Rollback()
            Catch ex2 As Exception

            End Try
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Sub


End Class
