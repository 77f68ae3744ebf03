' Holds the header fields of one selling plan and moves them between the form and the database.
' DataLoad and DataGet fill DataList and the properties through a find procedure, DataSave and
' DataDel write them back, DataExists checks whether a plan exists for the current ObjectID and
' PeriodID, and DataPrint opens a report. The SessionID created in the constructor is passed to
' the session filter, the find and the save, so one object keeps one session for its lifetime.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.FR
Public Class SI_clsSellingPlan
    Property MenuAllow As JS_MenuAllow
    Property SessionID As String
    Property MRowID As String
    Property BranchID As String
    Property PeriodID As String
    Property ObjectID As String
    Property SalesmanID As String
    Property MemoVN As String
    Property MemoEG As String
    Property iApp As Byte
    ''' <summary>
    ''' This class never sets it; the caller chooses it before DataSave.
    ''' </summary>
    Property iSave As Byte
    Property DataList As DataTable
    Property BindSource As BindingSource


    ''' <summary>
    ''' Creates the session ID once per object and a BindingSource that DataLoad points at each new
    ''' DataList.
    ''' </summary>
    Sub New()
        SessionID = JS_NewID()
        Dim _BindSource As New BindingSource : BindSource = _BindSource
    End Sub
    '----------------------------------------------------------------------------
    Sub DataLoad(ByVal _Where As String)
        ' Stores a branch session filter with CodeID % before the find; if Save12 fails the method
        ' returns early and DataList and BindSource keep their previous contents.
        Dim _Session As New JS_Session
        With _Session
            .CFID = "BranchID" : .SessionID = SessionID
            .CodeID = "%" : .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With
        '-----------------------
        Dim ParametersName() As String = {"@SessionID", "@Where", "@OutputName"}
        Dim ParametersValue() As Object = {SessionID, _Where, JS_OutputName}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = JS_fReturnDataTable("SI_spSellingPlan_Find", _
                                               ParametersName, ParametersValue, True)
        BindSource.DataSource = DataList
    End Sub
    Sub DataGet(ByVal _ID As String)
        MRowID = _ID
        ' Doubles single quotes so the ID stays inside the literal; for example O'K becomes
        ' 'O''K'.
        Dim _Where As String = " WHERE (MRowID='" & Replace(MRowID, "'", "''") & "')"
        DataLoad(_Where)
        ' If no row matches, only MRowID has changed and the other properties keep their old
        ' values. Only the memo columns are null-guarded; a DBNull in another column fails
        ' conversion.
        If DataList IsNot Nothing AndAlso DataList.Rows.Count > 0 Then
            MRowID = DataList.Rows(0)!MRowID
            BranchID = DataList.Rows(0)!BranchID
            PeriodID = DataList.Rows(0)!PeriodID
            ObjectID = DataList.Rows(0)!ObjectID
            SalesmanID = DataList.Rows(0)!SalesmanID
            MemoVN = JS_fIsNull(DataList.Rows(0)!MemoVN, "")
            MemoEG = JS_fIsNull(DataList.Rows(0)!MemoEG, "")
            iApp = DataList.Rows(0)!iApp
        End If
    End Sub
    ''' <summary>
    ''' Saves the header properties through one procedure in a transaction, with the creator taken
    ''' from the current user; returns True only after commit, otherwise rolls back, shows the
    ''' message and returns False.
    ''' </summary>
    Function DataSave() As Boolean
        DataSave = False
        '----------------------
        Dim Connection As New SqlConnection(AP_Code.CNN)
        Dim Command As New SqlCommand
        Dim Transaction As SqlTransaction = Nothing
        Try
            Connection.Open()
            Transaction = Connection.BeginTransaction("A")
            With Command
                .Connection = Connection
                .CommandTimeout = 0 : .Transaction = Transaction
                .Parameters.Clear() : .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_spSellingPlan_Save"
                .Parameters.AddWithValue("@MRowID", MRowID)
                .Parameters.AddWithValue("@BranchID", BranchID)
                .Parameters.AddWithValue("@PeriodID", PeriodID)
                .Parameters.AddWithValue("@ObjectID", ObjectID)
                .Parameters.AddWithValue("@SalesmanID", SalesmanID)
                .Parameters.AddWithValue("@MemoVN", MemoVN)
                .Parameters.AddWithValue("@MemoEG", MemoEG)
                .Parameters.AddWithValue("@iApp", iApp)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@iSave", iSave)
                .Parameters.AddWithValue("@SessionID", SessionID)
                .ExecuteNonQuery()
            End With
            Transaction.Commit()
            DataSave = True
        Catch ex As Exception
            Try : Transaction.Rollback() : Catch ex2 As Exception : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Connection.Close() : Connection.Dispose() : Command.Dispose()
        End Try
    End Function
    Function DataDel() As Boolean
        DataDel = False
        '----------------------
        Dim Connection As New SqlConnection(AP_Code.CNN)
        Dim Command As New SqlCommand
        Dim Transaction As SqlTransaction = Nothing
        Try
            Connection.Open()
            Transaction = Connection.BeginTransaction("A")
            With Command
                .Connection = Connection
                .CommandTimeout = 0 : .Transaction = Transaction
                .Parameters.Clear() : .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_spSellingPlan_Del"
                .Parameters.AddWithValue("@MRowID", MRowID)
                .ExecuteNonQuery()
            End With
            Transaction.Commit()
            DataDel = True
        Catch ex As Exception
            Try : Transaction.Rollback() : Catch ex2 As Exception : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Connection.Close() : Connection.Dispose() : Command.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Unlike DataLoad it does not set iAllow. If Save12 fails, Exit Function returns the default
    ''' False, so a failed filter reads as no existing plan.
    ''' </summary>
    Function DataExists() As Boolean
        Dim _Session As New JS_Session
        With _Session
            .CFID = "BranchID" : .SessionID = SessionID
            .CodeID = "%"
            If Not .Save12 Then Exit Function
        End With
        '-----------------------
        Dim _Where As String = "WHERE (S.ObjectID='" & Replace(ObjectID, "'", "''") & "') AND (S.PeriodID='" & Replace(PeriodID, "'", "''") & "')"
        Dim _tblDataList As New DataTable
        Dim ParametersName() As String = {"@SessionID", "@Where", "@OutputName"}
        Dim ParametersValue() As Object = {SessionID, _Where, JS_OutputName}
        _tblDataList = JS_fReturnDataTable("SI_spSellingPlan_Find", _
                                           ParametersName, ParametersValue, True)
        ' Any matching row, including the plan being edited, yields True; DataList is left
        ' untouched.
        If _tblDataList.Rows.Count > 0 Then Return True Else Return False
    End Function
    ''' <summary>
    ''' MenuAllow must be set before calling, or reading MenuID fails. The report SQL reads a table
    ''' named from JS_OutputName, the same name passed to the report procedure in Print, which must
    ''' succeed before the report window opens.
    ''' </summary>
    Sub DataPrint()
        Dim objMenuRun As New JS_MenuRun
        With objMenuRun
            .ReportID = MenuAllow.MenuID
            .CanPrt = MenuAllow.CanPrt
            .ModuleID = "SI" : .SQL = "SELECT * " & _
                                      "FROM [z" & JS_OutputName & "_SI_tmpSellingPlan]" : End With
        If Not Print() Then Exit Sub
        MenuFR.JS_MenuFR(objMenuRun)
    End Sub
    Private Function Print() As Boolean
        Print = False
        Dim Connection As New SqlConnection(AP_Code.CNN)
        Dim Command As New SqlCommand
        Dim Transaction As SqlTransaction = Nothing
        Try
            Connection.Open()
            Transaction = Connection.BeginTransaction("A")
            With Command
                .Connection = Connection
                .CommandTimeout = 0 : .Transaction = Transaction
                .Parameters.Clear() : .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptSellingPlan"
                .Parameters.AddWithValue("@MRowID", MRowID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            Transaction.Commit()
            Print = True
        Catch ex As Exception
            ' Rollback errors, such as when Open failed and Transaction is Nothing, are ignored so
            ' the first error is shown.
            Try : Transaction.Rollback() : Catch ex2 As Exception : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Connection.Close() : Connection.Dispose() : Command.Dispose()
        End Try
    End Function
End Class
