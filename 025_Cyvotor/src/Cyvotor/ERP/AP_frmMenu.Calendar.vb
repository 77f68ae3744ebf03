' Fills the calendar with counts of documents that fall due in the week on screen, taken from the
' AP_spSchedule procedure, and opens details or reports when an entry is clicked. A background
' worker, started by the week button, runs the fill back on the form's thread. Each row becomes a
' locked one-hour entry, and entries on the same day are stacked hour by hour from 8:00. Clicking
' an entry either opens a form chosen by its tag after a menu permission check, or, in ERP mode,
' stores the tag and times in the form-level _FR and shows a context menu. The menu item then
' reads _FR, so the click must always come before it.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Schedule
Imports DevComponents.Schedule.Model
Imports Cyvotor.Libs

Namespace Cyvotor.ERP
    Partial Public Class AP_frmMenu
        Inherits Cyvotor.Libs.JS_Form

#Region "AP_00 - Biến"
#End Region

#Region "AP_X - Hàm xử lý"
        Private Sub AppointmentsERP(ByVal _EventDate1 As Date, ByVal _EventDate2 As Date)
            ' Any error jumps to L0 and ends the fill silently, keeping whatever entries were
            ' already added.
            On Error GoTo L0
            ' When the ERP schedule is switched off, the method returns before the clear below, so
            ' the previous entries stay on screen.
            If Not _Schedule.IsERP Then Exit Sub

            '1. Setup

            CalendarView1.CalendarModel.Appointments.Clear()

            '2. Get Data
            Dim _Keys As String() = {"@TransID", "@Date1", "@Date2"}
            Dim _Value As Object() = {"%", _EventDate1, _EventDate2}
            Dim Table As DataTable = New DataTable
            Table = JS_fReturnDataTable("AP_spSchedule", _Keys, _Value, True)
            ' An empty result leaves the calendar cleared.
            If Table.Rows.Count <= 0 Then Exit Sub

            '3. Vẽ calendar
            Dim _DueDate, _DateView As Date
            _DueDate = Today
            ' Starting at a date no row carries means the first row always starts at 8:00.
            _DateView = Date.MinValue
            Dim _Hour As Byte = 8

            ' Hour stacking only compares each row with the last drawn row, so it relies on rows
            ' of one day arriving together. Mon, Mon, Tue gives Mon 8:00, Mon 9:00, Tue 8:00, but
            ' Mon, Tue, Mon puts both Monday rows at 8:00.
            For i As Integer = 0 To Table.Rows.Count - 1
                ' Rows of a type whose flag is off are skipped before they take an hour slot, so
                ' hidden types leave no gaps. A TransID not listed here is not filtered and is
                ' drawn with no subject.
                Select Case Table.Rows(i)("TransID")
                    Case "SO"       'Đến hạn giao
                        If Not _Schedule.IsSO Then Continue For

                    Case "PO"       'Đến hạn nhận
                        If Not _Schedule.IsPO Then Continue For

                    Case "PMF", "PMM"
                        If Not _Schedule.IsPM Then Continue For

                    Case "OMF", "OMM"
                        If Not _Schedule.IsOM Then Continue For

                    Case "FMO", "FMP"
                        If Not _Schedule.IsFM Then Continue For
                End Select

                Dim Appointment As New Appointment()

                _DueDate = Table.Rows(i)("DueDate")
                ' A zero day difference means the row falls on the same day as the previous drawn
                ' row, so it takes the next hour. On the 17th such row the hour reaches 24, which
                ' New Date rejects, and the fill ends through L0.
                If DateDiff(DateInterval.Day, _DueDate, _DateView) = 0 Then
                    _Hour = _Hour + 1
                Else
                    _DateView = _DueDate
                    _Hour = 8
                End If

                With Appointment
                    ' The tag keeps the TransID so a click can pass it on to the report run in
                    ' _FR.
                    .Tag = Table.Rows(i)("TransID")

                    Select Case Table.Rows(i)("TransID")
                        Case "SO"  'Đến hạn giao
                            .Subject = Table.Rows(i)("iCount") & " Đơn hàng đến ngày Giao hàng"
                            .Tooltip = "Có " & Table.Rows(i)("iCount") & " Đơn hàng Đến ngày Giao hàng."
                            .CategoryColor = Appointment.CategoryRed

                        Case "PO"       'Đến hạn nhận
                            .Subject = Table.Rows(i)("iCount") & " Đơn đặt Đến ngày Nhận hàng"
                            .Tooltip = "Có " & Table.Rows(i)("iCount") & " Đơn đặt hàng Đến ngày Nhận hàng."
                            .CategoryColor = Appointment.CategoryOrange

                        Case "PMF"
                            .Subject = Table.Rows(i)("iCount") & " Lệnh sản xuất Đến ngày Hoàn thành"
                            .Tooltip = "Có " & Table.Rows(i)("iCount") & " LSX Đến ngày hoàn thành."
                            .CategoryColor = Appointment.CategoryBlue

                        Case "OMF"       'Đến hạn nhận
                            .Subject = Table.Rows(i)("iCount") & " Lệnh gia công Đến ngày Nhận hàng"
                            .Tooltip = "Có " & Table.Rows(i)("iCount") & " LGC Đến ngày hoàn thành."
                            .CategoryColor = Appointment.CategoryPurple

                        Case "PMM"
                            .Subject = Table.Rows(i)("iCount") & " Lệnh sản xuất Đến ngày Cấp NPL"
                            .Tooltip = "Có " & Table.Rows(i)("iCount") & " LSX Đến ngày cấp NPL."
                            .CategoryColor = Appointment.CategoryYellow

                        Case "OMM"
                            .Subject = Table.Rows(i)("iCount") & " Lệnh gia công Đến ngày Cấp NPL"
                            .Tooltip = "Có " & Table.Rows(i)("iCount") & " LGC Đến ngày cấp NPL."
                            .CategoryColor = Appointment.CategoryGreen

                        Case "FMO", "FMP"
                            .Subject = Table.Rows(i)("iCount") & " Hạn mục đến/quá hạn bảo trì"
                            .Tooltip = "Có " & Table.Rows(i)("iCount") & " Hạn mục đến/quá hạn bảo trì."
                            .CategoryColor = "#FFFF0000"
                    End Select

                    ' Each tooltip ends with the due quantity, shown with two decimals.
                    .Tooltip &= vbCrLf & " Tổng số lượng đến hạn: " & FormatNumber(Table.Rows(i)("InvQty"), 2)
                    ' The entry fills minutes 0 to 59 of its slot hour, so stacked entries never
                    ' overlap.
                    .StartTime = New Date(_DueDate.Year, _DueDate.Month, _DueDate.Day, _Hour, 0, 0)
                    .EndTime = New Date(_DueDate.Year, _DueDate.Month, _DueDate.Day, _Hour, 59, 0)
                    .Locked = True
                End With

                CalendarView1.CalendarModel.Appointments.Add(Appointment)
                CalendarView1.Cursor = Cursors.Hand
            Next

            Exit Sub

' Errors end here with no message shown.
L0:
        End Sub

        ''' <summary>
        ''' Each tag needs its own menu permission. A denied permission or an unknown tag does
        ''' nothing.
        ''' </summary>
        Private Sub AppointmentClickHRM(ByVal _Item As AppointmentView)
            If _Item Is Nothing Then Exit Sub
            Dim AP As Appointment = _Item.Appointment
            Dim FR As Cyvotor.HR.BirthDay
            Dim FR1 As Cyvotor.HR.DueSalary
            Dim FR2 As Cyvotor.HR.DueTrial
            Dim FR3 As Cyvotor.HR.DueContract

            Select Case AP.Tag
                Case "SN"
                    Dim _Allow As New JS_MenuAllow("RE10")
                    If Not _Allow.Allow Then Exit Sub

                    FR = New Cyvotor.HR.BirthDay
                    With FR
                        ' Only this form gets the clicked entry's time span. The other forms open
                        ' without dates.
                        .Date1 = AP.StartTime
                        .Date2 = AP.EndTime
                        .Show(MousePosition)
                    End With
                Case "TL"
                    Dim _Allow1 As New JS_MenuAllow("RE5")
                    If Not _Allow1.Allow Then Exit Sub

                    FR1 = New Cyvotor.HR.DueSalary
                    With FR1
                        .Show(MousePosition)
                    End With
                Case "TV"
                    Dim _Allow2 As New JS_MenuAllow("RE6")
                    If Not _Allow2.Allow Then Exit Sub

                    FR2 = New Cyvotor.HR.DueTrial
                    With FR2
                        .Show(MousePosition)
                    End With
                Case "HD"
                    Dim _Allow3 As New JS_MenuAllow("RE7")
                    If Not _Allow3.Allow Then Exit Sub

                    FR3 = New Cyvotor.HR.DueContract
                    With FR3
                        .Show(MousePosition)
                    End With
            End Select

        End Sub

        ''' <summary>
        ''' The tag and times go into the form-level _FR, which mnuEventMenu_Click reads once the
        ''' menu item is chosen.
        ''' </summary>
        Private Sub AppointmentClickERP(ByVal _Item As AppointmentView)
            If _Item Is Nothing Then Exit Sub
            Dim AP As Appointment = _Item.Appointment

            With _FR
                .TransID = AP.Tag
                .Date1 = AP.StartTime
                .Date2 = AP.EndTime
            End With

            mnuEventMenu.Show(MousePosition)
        End Sub

        ''' <summary>
        ''' The parameter _FR hides the form field of the same name. The return value is whatever
        ''' JS_fExecuteNonQueryNoTrans reports.
        ''' </summary>
        Private Function ERPRunSP(ByVal _FR As JS_MenuRun) As Boolean
            Dim nKey() As String = {"@TransID", "@Date1", "@Date2", "@OutputName"}
            Dim nValue() As Object = {_FR.TransID, _FR.Date1, _FR.Date2, JS_OutputName}
            Return JS_fExecuteNonQueryNoTrans("AP_rptSchedule", nKey, nValue, True)
        End Function
#End Region

#Region "AP_2 - CleanData, EventMenu, mnuEventMenu_Click"
        ''' <summary>
        ''' Builds the single "Xem chi tiết" item and attaches its handler. It is only called while
        ''' the menu is empty, so the handler is attached once.
        ''' </summary>
        Private Sub EventMenu()
            Dim mnuEventMenu1 As New ToolStripMenuItem
            With mnuEventMenu1
                .Text = "Xem chi tiết"
                .Name = "mnuEventMenu1"
                .Image = My.Resources.Notes1
                .Tag = "Print1"
                .Visible = True
            End With
            mnuEventMenu.Items.Add(mnuEventMenu1)

            '3. Add Event
            AddHandler mnuEventMenu1.Click, AddressOf mnuEventMenu_Click
        End Sub

        ''' <summary>
        ''' Only FMO gets the overdue-maintenance report, and FMP goes through Case Else. Both paths
        ''' replace the clicked entry's dates with the whole visible week.
        ''' </summary>
        Private Sub mnuEventMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Select Case _FR.TransID
                Case "FMO"
                    With _FR
                        .ReportID = "FMY04"
                        .ModuleID = "FM"
                        .SessionID = RowID
                        .Date1 = CalendarView1.WeekViewStartDate
                        .Date2 = CalendarView1.WeekViewEndDate
                        .ItemID = "%"
                        .EntryID = "%"
                        .BankID = "%"
                        .OptionText = ""
                        .CanPrt = True
                        .SQL = "SELECT * FROM [z" & JS_OutputName & "_FM_tmpPlanOverDue]"
                    End With
                    ' The branch selection is saved under this session id, and no report runs when
                    ' saving fails.
                    Dim _Branch As New Cyvotor.ALL.AP_BranchSelect
                    If Not _Branch.Save(_FR.SessionID) Then Exit Sub

                    '2. Thực hiện tạo báo cáo
                    If RunFMO(_FR) Then
                        Cyvotor.FR.MenuFR.JS_MenuFR(_FR)
                    End If

                Case Else
                    With _FR
                        .MenuID = "EVE"
                        .ReportID = "EVE"
                        ' TransID is set to "%" here, overwriting the clicked entry's type before
                        ' the schedule report runs.
                        .TransID = "%"
                        .Date1 = CalendarView1.WeekViewStartDate
                        .Date2 = CalendarView1.WeekViewEndDate
                        .CanPrt = True
                        .SQL = "SELECT * FROM [z" & JS_OutputName & "_AP_tmpSchedule]"
                    End With
                    If ERPRunSP(_FR) Then
                        Cyvotor.FR.MenuFR.JS_MenuFR(_FR)
                    End If
            End Select
        End Sub

        ''' <summary>
        ''' Uses its own connection and returns False after showing the error message when anything
        ''' fails. The Finally block always closes and disposes the connection and command.
        ''' </summary>
        Private Function RunFMO(ByVal _FR As JS_MenuRun) As Boolean
            RunFMO = False

            'Tạo các đối tượng Connection và Command
            Dim nCmd As New SqlCommand
            Dim nCnn As New SqlConnection(AP_Code.CNN)
            Try
                nCnn.Open()
                With nCmd
                    .Connection = nCnn
                    ' A timeout of 0 lets the command wait without limit.
                    .CommandTimeout = 0
                    .Parameters.Clear()
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "FM_rptPlanOverDue"
                    .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                    .Parameters.AddWithValue("@Date2", _FR.Date2)
                    ' The "%" values set in mnuEventMenu_Click reach the procedure through these
                    ' fields: EntryID as AssetGrpID, BankID as ModelID and ItemID as AssetID.
                    .Parameters.AddWithValue("@AssetGrpID", _FR.EntryID)
                    .Parameters.AddWithValue("@ModelID", _FR.BankID)
                    .Parameters.AddWithValue("@AssetID", _FR.ItemID)
                    .Parameters.AddWithValue("@OutputName", JS_OutputName)
                    .ExecuteNonQuery()
                End With
                RunFMO = True
            Catch ex As Exception
                JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Finally
                nCnn.Close() : nCnn.Dispose() : nCmd.Dispose()
            End Try
        End Function

#End Region

#Region "AP_3 - UserControl"
        Private Sub btnAllow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAllow.Click
            Dim _Form As New AP_frmScheduleAllow
            ' The dialog is modal, and the calendar is not refilled when it closes.
            _Form.ShowDialog(Me)
        End Sub

        ''' <summary>
        ''' Fills the calendar with what falls due in the week shown.
        ''' </summary>
        Private Sub bgwCalendar_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwCalendar.DoWork
            ' The calendar is filled on the form's own thread.
            Me.Invoke(New MethodInvoker(Sub() AppointmentsERP(CalendarView1.WeekViewStartDate, CalendarView1.WeekViewEndDate)))
        End Sub

        ''' <summary>
        ''' The week view is selected before the fill so that the week range passed to
        ''' AppointmentsERP belongs to the week view.
        ''' </summary>
        Private Sub btnWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeek.Click
            CalendarView1.SelectedView = eCalendarView.Week
            ' Clicks made while a fill is still running start no second run.
            If Not bgwCalendar.IsBusy Then bgwCalendar.RunWorkerAsync()
        End Sub

        Private Sub CalendarView1_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CalendarView1.ItemClick
            ' An application value of 1 sends clicks to the HR forms, and any other value sends
            ' them to the ERP menu.
            If AP_Application = 1 Then
                AppointmentClickHRM(TryCast(sender, AppointmentView))
            Else
                ' The detail menu of an entry is built on the first click.
                If mnuEventMenu.Items.Count = 0 Then EventMenu()
                AppointmentClickERP(TryCast(sender, AppointmentView))
            End If
        End Sub

#End Region

    End Class
End Namespace
