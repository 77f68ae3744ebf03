' Builds a one-year calendar of day rows, each with week, month period, quarter and year keys, and
' saves it in two database steps. Save first calls SaveTmp, which calls Create to fill the shared
' table _dt. SaveTmp then pushes every row through AP_spDateListTmp_Save. Only when that succeeds
' does Save run AP_spDateList_Save for the year inside a transaction. Errors are shown to the user
' through Subs.JS_sErrShow and reported as a False return.
Imports System.Data.SqlClient

Public Class JS_DateList
    Private _dt As New DataTable
    ' Constructor
    Public Sub New()
        Dim _SQL As String
        ' The YearID=0 filter loads the column layout of AP_tblDateList into _dt. Create clears
        ' any rows before filling it.
        _SQL = "SELECT * FROM AP_tblDateList WHERE (YearID=0)"
        _dt = Data.JS_fReturnDataTable(_SQL, False)
    End Sub
    ' Create
    Private Function Create(ByVal _Year As Integer) As Boolean
        Try
            Dim _Begin As DateTime = New DateTime(_Year, 1, 1)
            Dim _End As DateTime = New DateTime(_Year, 12, 31)
            Dim _Date As DateTime = _Begin
            Dim _idx As Integer
            ' Clearing makes repeated calls for different years start from an empty table.
            _dt.Rows.Clear()

            ' Weekday counts Sunday as 1, so this loop emits Jan 1 through the first Saturday as
            ' week 01. For example, if Jan 1 is a Wednesday (4), it adds four rows, Wednesday to
            ' Saturday.
            _idx = Weekday(_Begin)
            ' First Week
            While _idx <= 7
                Dim _Row As DataRow = _dt.NewRow()
                ' DateID is year, month, day. Month and day go through Funs.JS_fStrDup with width
                ' 2 and fill "0".
                _Row("DateID") = _Year.ToString() & Funs.JS_fStrDup(_Date.Month.ToString(), 2, "0") & Funs.JS_fStrDup(_Date.Day.ToString(), 2, "0")
                _Row("WeekID") = "W" & _Year.ToString() & "/01"
                _Row("PeriodID") = _Year.ToString() & "/01"
                _Row("QuarterID") = "Q" & _Year.ToString() & "/01"
                _Row("YearID") = _Year
                _Row("Date") = _Date

                _Date = _Date.AddDays(1) : _idx += 1 : _dt.Rows.Add(_Row)
            End While

            ' From here _idx counts days since the first Sunday, and each block of seven days
            ' takes the next week number starting at 02.
            Dim _Week As Integer = 2 : _idx = 0
            ' Succ Week
            While _Date <= _End
                Dim _Row As DataRow = _dt.NewRow()
                _Row("DateID") = _Year.ToString() & _
                    Funs.JS_fStrDup(_Date.Month.ToString(), 2, "0") & Funs.JS_fStrDup(_Date.Day.ToString(), 2, "0")
                _Row("WeekID") = "W" & _Year.ToString() & "/" & Funs.JS_fStrDup(_Week.ToString(), 2, "0")
                _Row("PeriodID") = _Year.ToString() & "/" & Funs.JS_fStrDup(_Date.Month.ToString(), 2, "0")
                ' (Month + 2) \ 3 maps months to quarters. For example, April gives 6 \ 3 = 2, so
                ' "Q<year>/02".
                _Row("QuarterID") = "Q" & _Year.ToString() & "/0" & (_Date.Month + 2) \ 3
                _Row("YearID") = _Year.ToString()
                _Row("Date") = _Date
                _Date = _Date.AddDays(1) : _idx += 1
                ' _Week is recomputed after _idx increments. After the 7th row _idx = 7, so 7 \ 7
                ' + 2 = 3 and the 8th day, the next Sunday, starts week 03.
                _Week = _idx \ 7 + 2 : _dt.Rows.Add(_Row)
            End While
            ' Return
            Create = True
        Catch ex As Exception
            Call Subs.JS_sErrShow(ex.Message(), "Thông báo lỗi ...")
        End Try
    End Function
    ' SaveTmp
    Private Function SaveTmp(ByVal _Year As Integer) As Boolean
        If Not Create(_Year) Then Return False
        Dim bRet As Boolean = False
        Dim mCheckInsert As New SqlCommand()
        Dim mCommand As New SqlCommand()
        Dim mConnect As New SqlConnection(Common.AP_Code.CNN)
        Dim mDataAdapter As New SqlDataAdapter()
        Try
            For i As Integer = 0 To _dt.Rows.Count - 1
                If (_dt.Rows(i).RowState = DataRowState.Deleted) Then Continue For
                ' Only Added or Modified rows reach GetChanges below. Unchanged rows are forced to
                ' Added so every row of the year is sent.
                If (_dt.Rows(i).RowState = DataRowState.Unchanged) Then _dt.Rows(i).SetAdded()
                _dt.Rows(i).EndEdit()
            Next

            If (mConnect.State <> ConnectionState.Open) Then mConnect.Open()
            With mDataAdapter
                .InsertCommand = mCommand
                With .InsertCommand
                    .Connection = mConnect
                    .CommandTimeout = 0
                    ' The adapter calls the staging procedure once per row. Each parameter takes
                    ' its value from the DataTable column named as the last argument.
                    .CommandType = System.Data.CommandType.StoredProcedure
                    .Parameters.Clear()
                    .CommandText = "AP_spDateListTmp_Save"
                    .Parameters.Add("@DateID", SqlDbType.VarChar, 20, "DateID")
                    .Parameters.Add("@WeekID", SqlDbType.VarChar, 20, "WeekID")
                    .Parameters.Add("@PeriodID", SqlDbType.VarChar, 20, "PeriodID")
                    .Parameters.Add("@QuarterID", SqlDbType.VarChar, 20, "QuarterID")
                    .Parameters.Add("@YearID", SqlDbType.Int, 20, "YearID")
                    .Parameters.Add("@Date", SqlDbType.DateTime, 20, "Date")
                End With

                ' The same command also serves as UpdateCommand, so Modified rows are sent through
                ' the same staging procedure.
                .UpdateCommand = .InsertCommand
                Dim _tbChanges As DataTable = _dt.GetChanges(DataRowState.Added Or DataRowState.Modified)
                If Not _tbChanges Is Nothing Then .Update(_tbChanges)
            End With
            bRet = True
        Catch ex As Exception
            Call Subs.JS_sErrShow(ex.Message(), "Thông báo lỗi ...")
        Finally
            ' The connection is closed and disposed whether the update succeeded or threw.
            mConnect.Close() : mConnect.Dispose()
        End Try
OUTPUT_RETURN:
        Return bRet
    End Function

    ' SaveData
    Public Function Save(ByVal _Year As Integer) As Boolean
        ' SaveTmp
        If Not SaveTmp(_Year) Then Return False
        Dim bRet As Boolean = False
        Dim mCommand As New SqlCommand()
        Dim mConnection As New SqlConnection(Common.AP_Code.CNN)
        Dim mTransaction As SqlTransaction = Nothing
        Try
            mConnection.Open() : mTransaction = mConnection.BeginTransaction("A")
            With mCommand
                .Connection = mConnection : .CommandTimeout = 0 : .Transaction = mTransaction
                .Parameters.Clear()
                .CommandType = System.Data.CommandType.StoredProcedure
                .CommandText = "AP_spDateList_Save"
                .Parameters.AddWithValue("@YearID", _Year)
                .ExecuteNonQuery()
            End With
            ' Commit the changes and end the transaction.
            mTransaction.Commit() : bRet = True
        Catch ex As Exception
            ' The rollback has its own Try because it can itself fail, for example if the
            ' connection is already broken. Its error must not hide the original message shown
            ' next.
            Try
                mTransaction.Rollback()
            Catch ex2 As Exception
            End Try
            Call Subs.JS_sErrShow(ex.Message(), "Thông báo lỗi ...")
        Finally
            mConnection.Close() : mConnection.Dispose() : mCommand.Dispose()
        End Try
OUTPUT_RETURN:
        Return bRet
    End Function
End Class
