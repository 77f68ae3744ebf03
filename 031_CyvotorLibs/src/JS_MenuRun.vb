' Holds the filter settings for one report run and stores some of them in the database, keyed by
' client and report. The constructor sets most filters to "%" and sets fixed year and date ranges.
' Save sends the session, report, year, period, date, entry, branch, department, job title, work
' day, employee, option, data-level and print settings to a stored procedure. Load reads a row
' back through another procedure and falls back to defaults when no row is found. Properties that
' neither method touches, such as ItemID or ColorID, live only in memory.
Imports System.Data.SqlClient
Public Class JS_MenuRun

#Region "Properties"
    Public Property ReportRowID As String
    Public Property RowID As String
    Public Property SessionID As String
    Public Property ReportID As String
    Public Property EmailList As List(Of Array)

    Public Property ModuleID As String
    Public Property TransID As String
    Public Property MenuID As String
    Public Property EntryID As String
    Public Property JobID As String
    Public Property CostID As String
    Public Property Year1 As Integer
    Public Property Year2 As Integer
    Public Property PeriodID1 As String
    Public Property PeriodID2 As String
    Public Property QuarterID1 As String
    Public Property QuarterID2 As String
    Public Property BranchID As String
    Public Property DepartmentID As String
    Public Property BankID As String
    Public Property JobTitleID As String
    Public Property WorkDayID As String
    Public Property ExecutorID As String
    Public Property CreatorID As String
    Public Property EmployeeID As String
    Public Property ObjectID As String
    Public Property SaleManID As String
    Public Property ItemID As String
    Public Property ColorID As String
    Public Property IsItemSize As Boolean
    Public Property ItemSize1 As Integer
    Public Property ItemSize2 As Integer
    Public Property Date1 As Date
    Public Property Date2 As Date
    Public Property SQL As String
    Public Property SQL1 As String
    Public Property SQL2 As String
    Public Property SQL3 As String
    Public Property IsViewDate As Boolean
    Public Property IsViewInfo As Boolean
    Public Property IsThrilldown As Boolean
    Public Property OptionText As String
    Public Property ExportName As String

    ''' <summary>
    ''' Save writes iOption and iData, and Load reads them back. iData is a Byte, so a stored value
    ''' outside 0 to 255 makes the CByte conversion in Load fail.
    ''' </summary>
    Public Property iOption As Integer
    Public Property iData As Byte
    Public Property iPri As Byte

    Public Property IsChecked As Boolean
    Public Property CanPrt As Boolean
    Public Property LangID As String

    Public Property Position As Point

#End Region

    ''' <summary>
    ''' Every new instance gets separately generated RowID and SessionID values from Funs.JS_NewID.
    ''' </summary>
    Public Sub New()
        RowID = Funs.JS_NewID()
        SessionID = Funs.JS_NewID()
        ReportID = ""
        ModuleID = ""
        TransID = ""
        MenuID = ""
        ' Most filter IDs start as "%", which is the same value Load assigns when its lookup
        ' returns no row.
        EntryID = "%"
        JobID = "%"
        CostID = "%"
        Year1 = 2013
        Year2 = 2013
        PeriodID1 = "%"
        PeriodID2 = "%"
        QuarterID2 = "%"
        BranchID = "%"
        DepartmentID = "%"
        BankID = "%"
        JobTitleID = "%"
        WorkDayID = "%"
        ExecutorID = "%"
        CreatorID = "%"
        EmployeeID = "%"
        ObjectID = "%"
        SaleManID = "%"
        ItemID = "%"
        ColorID = "%"
        IsItemSize = False
        ItemSize1 = 0
        ItemSize2 = 0
        Date1 = New Date(2010, 1, 1)
        Date2 = New Date(2020, 12, 31)
        IsViewDate = True
        IsViewInfo = True
        IsThrilldown = False
        CanPrt = True
        LangID = "VN"
    End Sub

#Region "CallCenter Function"
    Public Sub Save()

        Dim objConnect As New SqlConnection(Common.AP_Code.CNN())
        Dim objCommand As New SqlCommand

        Try
            objConnect.Open()
            With objCommand

                .Connection = objConnect
                ' A timeout of 0 lets the command run with no time limit, so a slow save blocks
                ' the caller until the server finishes.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure

                .CommandText = "AP_spFastReportPara_Save"
                .Parameters.AddWithValue("@SessionID", SessionID)
                ' The client key does not come from this object but from Common.JS_OutputName.
                ' Load passes the same value, so a save and a later load line up only when both
                ' read it alike.
                .Parameters.AddWithValue("@ClientID", Common.JS_OutputName)
                .Parameters.AddWithValue("@ReportID", ReportID)
                .Parameters.AddWithValue("@Year1", Year1)
                .Parameters.AddWithValue("@Year2", Year2)
                .Parameters.AddWithValue("@PeriodID1", PeriodID1)
                .Parameters.AddWithValue("@PeriodID2", PeriodID2)
                .Parameters.AddWithValue("@Date1", Date1)
                .Parameters.AddWithValue("@Date2", Date2)
                .Parameters.AddWithValue("@iData", iData)
                .Parameters.AddWithValue("@EntryID", EntryID)
                .Parameters.AddWithValue("@BranchID", BranchID)
                .Parameters.AddWithValue("@DepartmentID", DepartmentID)
                .Parameters.AddWithValue("@JobTitleID", JobTitleID)
                .Parameters.AddWithValue("@WorkDayID", WorkDayID)
                .Parameters.AddWithValue("@EmployeeID", EmployeeID)
                .Parameters.AddWithValue("@iOption", iOption)
                .Parameters.AddWithValue("@OptionText", OptionText)
                .Parameters.AddWithValue("@CanPrt", CanPrt)

                .ExecuteNonQuery()

            End With

        Catch ex As Exception
            ' Errors are shown to the user and then swallowed, so a caller of Save cannot tell
            ' whether the write succeeded.
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The Finally block runs on success and on failure. This means the connection and
            ' command are released even when Open or ExecuteNonQuery throws.
            objConnect.Close()
            objConnect.Dispose()
            objCommand.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Looks up the row by client and the given _ThrilDownID rather than by the ReportID property,
    ''' and leaves ReportID unchanged. Only the first returned row is used. Unlike Save, it has no
    ''' error handling, so failures in the query or in the conversions reach the caller.
    ''' </summary>
    Public Sub Load(ByVal _ThrilDownID As String)


        Dim tbl As DataTable = New DataTable()

        Dim strSQL As String = "AP_spFastReportPara_Get"
        Dim objFieldName() As String = {"@ClientID", "@ReportID"}
        Dim objValue() As Object = {Common.JS_OutputName, _ThrilDownID}
        tbl = Data.JS_fReturnDataTable(strSQL, objFieldName, objValue, True)

        If tbl.Rows.Count > 0 Then

            SessionID = CStr(Funs.JS_fIsNull(tbl.Rows(0)("SessionID"), Funs.JS_NewID))

            ' The year fallbacks are the strings "2012" and "2020", which CInt turns into numbers,
            ' e.g. a null Year1 column gives Year1 = 2012.
            Year1 = CInt(Funs.JS_fIsNull(tbl.Rows(0)("Year1"), "2012"))
            Year2 = CInt(Funs.JS_fIsNull(tbl.Rows(0)("Year2"), "2020"))
            PeriodID1 = CStr(Funs.JS_fIsNull(tbl.Rows(0)("PeriodID1"), "%"))
            PeriodID2 = CStr(Funs.JS_fIsNull(tbl.Rows(0)("PeriodID2"), "%"))
            ' Date1, Date2, iOption, iData and CanPrt are converted without a fallback, so the row
            ' must hold non-null values in those columns.
            Date1 = CDate(tbl.Rows(0)("Date1"))
            Date2 = CDate(tbl.Rows(0)("Date2"))

            EntryID = CStr(Funs.JS_fIsNull(tbl.Rows(0)("EntryID"), "%"))
            BranchID = CStr(Funs.JS_fIsNull(tbl.Rows(0)("BranchID"), "%"))
            DepartmentID = CStr(Funs.JS_fIsNull(tbl.Rows(0)("DepartmentID"), "%"))
            JobTitleID = CStr(Funs.JS_fIsNull(tbl.Rows(0)("JobTitleID"), "%"))
            WorkDayID = CStr(Funs.JS_fIsNull(tbl.Rows(0)("WorkDayID"), "%"))
            EmployeeID = CStr(Funs.JS_fIsNull(tbl.Rows(0)("EmployeeID"), "%"))

            iOption = CInt(tbl.Rows(0)("iOption"))
            OptionText = CStr(Funs.JS_fIsNull(tbl.Rows(0)("OptionText"), ""))

            iData = CByte(tbl.Rows(0)("iData"))
            CanPrt = CBool(tbl.Rows(0)("CanPrt"))


        Else

            Year1 = CInt("2012")
            Year2 = CInt("2020")
            PeriodID1 = "%"
            PeriodID2 = "%"

            ' When no row matches, both dates become today's date rather than the 2010 to 2020
            ' range the constructor sets, and SessionID keeps its current value.
            Date1 = Today
            Date2 = Today


            EntryID = "%"
            BranchID = "%"
            DepartmentID = "%"
            JobTitleID = "%"
            WorkDayID = "%"
            EmployeeID = "%"

            iOption = 0 'Loai bo qua
            OptionText = ""

            CanPrt = True

            iData = 1 'Chi tiet
        End If


    End Sub

#End Region

End Class
