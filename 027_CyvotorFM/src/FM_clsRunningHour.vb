' Keeps one running-hour record (run date, two memos, branch and period) in properties and moves
' it to and from the database through stored procedures. DataLoad and DataExists both register a
' session key before calling the find procedure with a WHERE clause as text. DataGet builds that
' clause from an ID and copies the first returned row into the properties. DataSave and DataDel
' send the current properties inside their own transactions. DataPrint runs the report procedure
' through Print and opens the report only after it succeeds. SessionID, made once per instance,
' links these calls.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Subs
Imports Cyvotor.FR.MenuFR
Imports System.Data.SqlClient
Public Class FM_clsRunningHour
    Sub New()
        ' Each instance gets its own SessionID, so its find, save and session-key calls all share
        ' that one value.
        SessionID = JS_NewID()
        BindSource = New BindingSource
    End Sub
    Property MenuAllow As JS_MenuAllow
    Property SessionID As String
    Property MRowID As String
    Property RunDate As Date
    Property MemoVN As String
    Property MemoEG As String
    Property BranchID As String
    Property PeriodID As String
    Property iSave As Byte
    Property DataList As DataTable
    Property BindSource As BindingSource
    Sub DataLoad(ByVal _Where As String)
        Dim _SessionKey As New Cyvotor.Libs.JS_Session
        With _SessionKey
            .CFID = "BranchID"
            .SessionID = SessionID
            .CodeID = "%"
            ' If Save12 fails, the method returns without querying, and DataList and the binding
            ' keep their earlier contents.
            If Not .Save12() Then Exit Sub
        End With
        Dim tArgument() As String = {"@SessionID", "@Where", "@OutputName"}
        Dim tParameter() As Object = {SessionID, _Where, JS_OutputName}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = JS_fReturnDataTable("FM_spRunningHour_Find", tArgument, tParameter, True)
        ' Re-pointing the binding source at the new table makes any control bound to BindSource
        ' show the latest result.
        BindSource.DataSource = DataList
    End Sub
    Sub DataGet(ByVal _ID As String)
        MRowID = _ID
        ' Each single quote is doubled so the ID stays inside the SQL string literal, for example
        ' O'B becomes O''B.
        Dim _Where As String = " WHERE (MRowID='" & Replace(MRowID, "'", "''") & "')"
        DataLoad(_Where)
        ' When no row matches, the properties keep their old values and only MRowID holds the
        ' requested ID.
        If DataList IsNot Nothing AndAlso DataList.Rows.Count > 0 Then
            MRowID = DataList.Rows(0)("MRowID")
            RunDate = DataList.Rows(0)("RunDate")
            ' The two memos go through JS_fIsNull with an empty-string fallback, while the other
            ' columns are assigned directly.
            MemoVN = JS_fIsNull(DataList.Rows(0)("MemoVN"), "")
            MemoEG = JS_fIsNull(DataList.Rows(0)("MemoEG"), "")
            BranchID = DataList.Rows(0)("BranchID")
            PeriodID = DataList.Rows(0)("PeriodID")
        End If
    End Sub

    ''' <summary>
    ''' Returns True only after commit. On any error the transaction is rolled back, the message is
    ''' shown, and the result stays False.
    ''' </summary>
    Function DataSave() As Boolean
        DataSave = False
        Dim myCNN As New SqlConnection(AP_Code.CNN())
        Dim myCMD As New SqlCommand
        Dim myTRANS As SqlTransaction = Nothing
        Try
            myCNN.Open()
            myTRANS = myCNN.BeginTransaction("A")
            With myCMD
                .Connection = myCNN
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Transaction = myTRANS
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FM_spRunningHour_Save"
                .Parameters.AddWithValue("@MRowID", MRowID)
                .Parameters.AddWithValue("@RunDate", RunDate)
                .Parameters.AddWithValue("@MemoVN", MemoVN)
                .Parameters.AddWithValue("@MemoEG", MemoEG)
                .Parameters.AddWithValue("@BranchID", BranchID)
                .Parameters.AddWithValue("@PeriodID", PeriodID)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@iSave", iSave)
                .Parameters.AddWithValue("@SessionID", SessionID)
                .ExecuteNonQuery()
            End With
            myTRANS.Commit()
            DataSave = True
        Catch ex As Exception
            ' If Open failed, myTRANS is still Nothing and Rollback throws; this inner Try
            ' swallows that, so the original error message is the one shown.
            Try : myTRANS.Rollback() : Catch ex1 As Exception : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            myCNN.Close() : myCNN.Dispose() : myCMD.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Deletes by MRowID alone, so DataGet or a caller must set MRowID first.
    ''' </summary>
    Function DataDel() As Boolean
        DataDel = False
        Dim myCNN As New SqlConnection(AP_Code.CNN())
        Dim myCMD As New SqlCommand
        Dim myTRANS As SqlTransaction = Nothing
        Try
            myCNN.Open()
            myTRANS = myCNN.BeginTransaction("A")
            With myCMD
                .Connection = myCNN
                .CommandTimeout = 0
                .Transaction = myTRANS
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FM_spRunningHour_Del"
                .Parameters.AddWithValue("@MRowID", MRowID)
                .ExecuteNonQuery()
            End With
            myTRANS.Commit()
            DataDel = True
        Catch ex As Exception
            Try : myTRANS.Rollback() : Catch ex1 As Exception : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            myCNN.Close() : myCNN.Dispose() : myCMD.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Checks only RunDate, so any row on the same date counts as existing. If Save12 fails, Exit
    ''' Function returns the Boolean default, False.
    ''' </summary>
    Function DataExists() As Boolean
        Dim _SessionKey As New Cyvotor.Libs.JS_Session
        With _SessionKey
            .CFID = "BranchID"
            .SessionID = SessionID
            .CodeID = "%"
            If Not .Save12() Then Exit Function
        End With
        Dim _Where As String = " WHERE (P.RunDate=" & JS_fCDate(RunDate) & ")"
        Dim tbl As New DataTable
        Dim tArgument() As String = {"@SessionID", "@Where", "@OutputName"}
        Dim tParameter() As Object = {SessionID, _Where, JS_OutputName}
        tbl = JS_fReturnDataTable("FM_spRunningHour_Find", tArgument, tParameter, True)
        If tbl.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Sub DataPrint()
        Dim mRun As New JS_MenuRun
        With mRun
            .ReportID = MenuAllow.MenuID
            .CanPrt = MenuAllow.CanPrt
            .ModuleID = "FM"
            ' This table name must match the one CZ_rptRunningHour fills; for an output name AB it
            ' reads [zAB_CZ_tmpRunningHour].
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpRunningHour]"
        End With
        ' Print must commit first so the report reads freshly filled data; if it fails, no report
        ' opens.
        If Print() Then FR.MenuFR.JS_MenuFR(mRun)
    End Sub
    Private Function Print() As Boolean
        Print = False
        Dim myCNN As New SqlConnection(AP_Code.CNN())
        Dim myCMD As New SqlCommand
        Dim myTRANS As SqlTransaction = Nothing
        Try
            myCNN.Open()
            myTRANS = myCNN.BeginTransaction("A")
            With myCMD
                .Connection = myCNN
                .CommandTimeout = 0
                .Transaction = myTRANS
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptRunningHour"
                .Parameters.AddWithValue("@MRowID", MRowID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            myTRANS.Commit()
            Print = True
        Catch ex As Exception
            Try : myTRANS.Rollback() : Catch ex1 As Exception : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            myCNN.Close() : myCNN.Dispose() : myCMD.Dispose()
        End Try
    End Function
End Class
