Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports System.Data.SqlClient

''' <summary>
''' Time-sheet report [TY02]: Print fills [z&lt;OutputName&gt;_HT_tmpItemTime] through HT_rptItemTime and
''' previews it. As a pop-up menu (MenuHT.JS_MenuFR) its one item opens the detailed sheet of
''' EmployeeID; MenuRun must be set before a click, since its ReportID is loaded.
''' </summary>
<System.ComponentModel.ToolboxItem(False)> _
Public Class ItemTime
    Inherits ContextMenuStrip
    ''' <summary>
    ''' The only item of the menu; it is declared WithEvents so its Click reaches TimeSheetDetail.
    ''' </summary>
    Private WithEvents mnuHT As ToolStripMenuItem

    ''' <summary>
    ''' The caller sets this before the menu opens; it becomes both the filter and the option text
    ''' of the detail report.
    ''' </summary>
    Public Property EmployeeID As String
    Public Property MenuRun As JS_MenuRun
    Public Sub New()
        MyBase.New()
        ' The menu is built with its one item here, so showing it needs no further setup.
        mnuHT = New ToolStripMenuItem With {.Text = "Xem chi tiết"}
        MyBase.Items.Add(mnuHT)
    End Sub

    Private Sub mnuHT_Click(sender As Object, e As EventArgs) Handles mnuHT.Click
        TimeSheetDetail()
    End Sub
    Private Sub TimeSheetDetail()
        Dim _FR As JS_MenuRun = New JS_MenuRun
        With _FR
            ' Load runs before the fields below are set, so their values win over anything it
            ' loads. SessionID and PeriodID1, which are not set here, come only from it.
            .Load(_MenuRun.ReportID)
            ' The detailed layout with all work (HT_rptItemTime: detail 2, filter 3).
            .ReportID = "TY02.22"
            ' Limits the detail report to this one employee.
            .EmployeeID = EmployeeID
            .iOption = 3
            .IsChecked = True
            .OptionText = "Nhân viên: " & EmployeeID
        End With

        Print(_FR)
    End Sub

    ''' <summary>
    ''' The SQL is always set here to the user's filled table, so any SQL the caller put in _FR is
    ''' replaced. The preview opens only if the procedure succeeds.
    ''' </summary>
    Public Sub Print(_FR As JS_MenuRun)
        _FR.SQL = "SELECT * FROM [z" & JS_OutputName & "_HT_tmpItemTime]"
        If RunSP(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(_FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim SQLConnect = New SqlConnection(AP_Code.CNN)
        Dim SQLComm = New SqlCommand

        Try
            SQLConnect.Open()
            With SQLComm
                .Connection = SQLConnect
                ' Zero removes the client timeout for a long fill.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HT_rptItemTime"

                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@PeriodID", _FR.PeriodID1)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@IsDetail", _FR.IsChecked)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)

                .ExecuteNonQuery()
            End With

            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SQLConnect.Close()
            SQLConnect.Dispose()
            SQLComm.Dispose()
        End Try
    End Function
End Class
