' Prints the payslip report for the chosen period, branch, department and employee filter, and can
' email each listed employee their own payslip as a PDF. EmailList saves the branch and department
' selections as session rows under RowID and then queries the matching employees into the shared
' _dt, which the email grid shows. btnEmail_Click rebuilds that list, then exports and sends one
' report per row. The email body follows the selected period until the user edits it.
Imports Cyvotor.ALL
Imports Cyvotor.Libs
Imports System.Net.Mail
Public Class HP_rptItemPayslip
    Inherits Cyvotor.Libs.JS_Form
#Region "Grid"
    ''' <summary>
    ''' AutoGenerateColumns is off, so the grid does not add a column for every field the query
    ''' returns, and it is read-only with no add or delete rows.
    ''' </summary>
    Private Sub GridList()
        Dim cID As New JS_GridCol("PY04", dgvEmail)
        With dgvEmail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = False
            .ReadOnly = True
        End With
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        GridList()
        AP_PeriodDate1.Data("")
        HR_EmployeeList1.Data("")
        Status = 1

        JS_ActionBar1.PrintEnable = True
        With btnEmail
            .ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
            .Text = "Email"
            .Image = My.Resources.Email
        End With
        ' btnEmail is created in code at class level rather than through a Handles clause, so its
        ' Click handler is attached by hand here.
        JS_ActionBar1.ButtonAdd(btnEmail, 6)
        AddHandler btnEmail.Click, AddressOf btnEmail_Click

        txtSubject.Text = "Phiếu thanh toán lương"
        txtMsg.Text = "Phiếu thanh toán lương tháng: " & AP_PeriodDate1.PeriodID1
        ' Setting txtMsg.Text above raises TextChanged, which sets the flag to True; resetting it
        ' here lets later period changes keep updating the default message.
        _MsgChanged = False
    End Sub
#End Region
#Region "Menu"
    ''' <summary>
    ''' Builds the run parameters for one employee and returns what the report's Export gives back,
    ''' which btnEmail_Click uses as the PDF attachment path. SessionID is RowID, the same key under
    ''' which EmailList saved the branch and department rows. Putting the employee ID in ExportName
    ''' gives each exported file its own name.
    ''' </summary>
    Private Function Export(ByVal _EmployeeID As String) As String
        Dim _FR As New JS_MenuRun

        With _FR
            .ReportID = MenuID
            .ModuleID = "HP"
            .RowID = RowID
            .SessionID = RowID
            .ReportRowID = ReportRowID(_FR)
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .EmployeeID = _EmployeeID
            .ExportName = "HP_rptItemPayslip_" & _EmployeeID
            .OptionText = "" 'In Tên nhân viên nếu lệnh in theo nhân viên
            .CanPrt = CanPrt
        End With
        Dim rpt As New HP_ItemPayslip
        Export = rpt.Export(_FR)
        rpt.Dispose()
    End Function

    ''' <summary>
    ''' Returns the RowID from the first row of the stored procedure's result for this report, user
    ''' and flag, or an empty string if nothing comes back.
    ''' </summary>
    Private Function ReportRowID(ByVal _FR As JS_MenuRun) As String
        Dim _dt As New DataTable
        Dim iArr() As String = {"@ReportID", "@UserID", "@IsWelvoTro"}
        Dim iValue() As Object = {_FR.ReportID, JS_UserID, JS_IsWelvoTro}
        _dt = Data.JS_fReturnDataTable("AP_spFastReportList_Get", iArr, iValue, True)

        If _dt.Rows.Count > 0 Then
            ReportRowID = _dt.Rows(0).Item("RowID")
        Else
            ReportRowID = ""
        End If
    End Function

    ''' <summary>
    ''' Shared by EmailList, which fills it, and btnEmail_Click, which loops over its rows.
    ''' </summary>
    Private _dt As New DataTable
    Private Sub EmailList()
        ' The query joins AP_tblSessionList on SessionID = RowID, so the selections must be saved
        ' first. If either save fails, the grid and _dt keep their previous contents.
        If AP_BranchSelect1.Save(RowID) = False Then Exit Sub
        If AP_DepartmentSelect1.Save(RowID) = False Then Exit Sub

        Dim sql As String
        ' DISTINCT drops duplicate employees from several job rows. The branch rows must have
        ' IsRead=1, the department rows need not. QuitID is compared as text. Wildcards in the
        ' employee text widen the LIKE match.
        sql = "SELECT DISTINCT " & _
                             "E.EmployeeID, " & _
                             "E.EmployeeName, " & _
                             "E.P_OfficeEmail " & _
                             "FROM HR_tblEmployeeList E " & _
                             "INNER JOIN HR_ftEmployeeJob(@PeriodID) J ON J.EmpRowID = E.EmpRowID " & _
                             "INNER JOIN (SELECT CodeID AS BranchID FROM AP_tblSessionList WHERE ((SessionID=@SessionID) AND (CFID='BranchID') AND (IsRead=1))) AS B ON B.BranchID = J.BranchID " & _
                             "INNER JOIN (SELECT CodeID AS DepartmentID FROM AP_tblSessionList WHERE ((SessionID=@SessionID) AND (CFID='DepartmentID'))) AS D ON D.DepartmentID = J.DepartmentID " & _
                             "WHERE (E.QuitID<='Q02') AND (E.IsEmailPayslip=1) AND (E.EmployeeID LIKE @EmployeeID)"

        ' Job rows are taken for the period's PeriodID2.
        _dt = Data.JS_fReturnDataTable(sql, New String() {"@EmployeeID", "@SessionID", "@PeriodID"}, New Object() {HR_EmployeeList1.Text, RowID, AP_PeriodDate1.PeriodID2}, False)

        dgvEmail.DataSource = _dt
    End Sub
#End Region
#Region "Click"
    Private Sub btnEmail_Click(ByVal Sender As Object, ByVal e As System.EventArgs)
        If Funs.JS_fMsgBox("Hệ thống sẽ in phiếu thanh toán lương ra file pdf và gửi email đến từng nhân viên (in và gửi riêng từng nhân viên)." & vbCrLf & vbCrLf & "Anh/Chị có chắc muốn thực hiện điều này không ?", MsgBoxStyle.YesNo, JS_Enum.JS_MsgImage.Question, JS_Enum.JS_MsgButton.Both) <> DialogResult.Yes Then Exit Sub
        Dim E_Email As New JS_Email

        If E_Email.EmailAddress = "" OrElse E_Email.EmailHost = "" Then
            JS_sErrShow("Anh/Chị chưa cấu hình thông số email để gửi.", "Thông báo lỗi ...")
            Exit Sub
        End If

        If AP_BranchSelect1.Save(RowID) = False Then Exit Sub
        If AP_DepartmentSelect1.Save(RowID) = False Then Exit Sub

        ' Rebuilds _dt so the loop sends to the employees matching the current filters, not to
        ' whatever the grid last showed.
        EmailList()

        Dim _sEmail As New JS_SMTP
        Dim _rptDoc As String
        Dim _name As String
        Dim _email As String
        Dim _employeeID As String
        ' Any failure ends the run at that employee; earlier emails are already sent, and the
        ' error is shown with the employee where the run stopped.
        On Error GoTo ErrorHandle
        JS_ActionBar1.Msg("Đang gửi Email phiếu lương. Vui lòng chờ trong giây lát...")
        Application.DoEvents()

        ' For an empty list nothing is sent, and the final message reports 0 employees.
        For i As Integer = 0 To _dt.Rows.Count - 1
            _employeeID = _dt.Rows(i).Item("EmployeeID")

            _rptDoc = Export(_dt.Rows(i).Item("EmployeeID"))
            _name = _dt.Rows(i).Item("EmployeeName")
            _email = _dt.Rows(i).Item("P_OfficeEmail")

            ' A new list is built for each employee, so each email carries only that employee's
            ' PDF.
            Dim _lst As New List(Of Attachment)
            Dim _att As New Attachment(_rptDoc, "application/pdf")
            _lst.Add(_att)

            ' The same SMTP object is reused, and every field is overwritten before each send.
            With _sEmail
                .EmailTo = _email
                .EmailName = _name
                .EmailSubj = txtSubject.Text
                .EmailMsg = txtMsg.Text
                .EmailFile = _lst
            End With

            _sEmail.Send()
            ' Lets the form repaint between sends, since the loop runs on the UI thread.
            Application.DoEvents()
        Next

        JS_ActionBar1.Msg("")
        Funs.JS_fMsgBox("Đã gửi Email Phiếu thanh toán lương cho " & _dt.Rows.Count & " nhân viên.", MsgBoxStyle.OkCancel, JS_Enum.JS_MsgImage.Information, JS_Enum.JS_MsgButton.Both)
        Exit Sub

ErrorHandle:
        ' _employeeID still holds the employee whose export or send raised the error.
        JS_sErrShow("Lỗi khi gửi Email phiếu lương cho nhân viên " & _employeeID & ". Các nhân viên sau đó chưa được gửi." & vbCrLf & Err.Description, "Thông báo lỗi ...")
        JS_ActionBar1.Msg("")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Prints one report for the whole selection, passing the employee filter text, instead of
    ''' exporting one per employee.
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun

        With _FR
            .ReportID = MenuID
            .ModuleID = "HP"
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .EmployeeID = HR_EmployeeList1.Text
            .CanPrt = CanPrt
        End With

        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If AP_DepartmentSelect1.Save(_FR.SessionID) = False Then Exit Sub

        Dim rpt As New HP_ItemPayslip
        rpt.Print(_FR)
        rpt.Dispose()
    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' Refreshes the email list each time the third tab is selected.
        If SuperTabControl1.SelectedTabIndex = 2 Then EmailList()
    End Sub

    ''' <summary>
    ''' Becomes True once the user edits the message, after which period changes no longer overwrite
    ''' it.
    ''' </summary>
    Private _MsgChanged As Boolean = False
    Private Sub txtMsg_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMsg.TextChanged
        _MsgChanged = True
    End Sub

    Private Sub AP_PeriodDate1_PeriodChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AP_PeriodDate1.PeriodChanged
        If _MsgChanged Then Exit Sub

        txtMsg.Text = "Phiếu thanh toán lương tháng: " & AP_PeriodDate1.PeriodID1
    End Sub

#End Region
    Private btnEmail As New JS_ButtonItem
End Class
