' Gives a context menu with one entry that saves a new session and calls a stored procedure with
' that session, a due date and the output name. On success it passes the request to the shared
' report runner. DueTrialList builds the inputs, Print attaches the query against the output-named
' table, and RunSP performs the call.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Cyvotor.Libs

<ToolboxItem(False)> Public Class DueTrial : Inherits ContextMenuStrip
    Private WithEvents mnu As ToolStripMenuItem
    Public Property MenuRun() As JS_MenuRun

    Public Sub New()
        mnu = New ToolStripMenuItem
        mnu.Text = "Xem danh sách"
        Me.Items.Add(mnu)
    End Sub

    Private Sub mnu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu.Click
        DueTrialList()
    End Sub

    ''' <summary>
    ''' The second Save12 reuses the session from the first with only CFID changed. Returning on
    ''' either failure skips the report entirely.
    ''' </summary>
    Private Sub DueTrialList()
        Dim SS As New JS_Session
        With SS
            .CFID = "BranchID"
            .SessionID = Funs.JS_NewID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12() Then Return
            .CFID = "DepartmentID"
            If Not .Save12() Then Return
        End With
        ' run menuFR
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = "RE6"
            .ModuleID = "HR"
            .RowID = SS.SessionID
            .EmployeeID = "%"
            .Date1 = Today()
            ' Date1 and Date2 span today through seven days ahead, and only Date2 is sent to the
            ' procedure as @DueDate.
            .Date2 = Today.AddDays(7)
            .OptionText = ""
        End With
        Print(_FR)
    End Sub

    Public Sub Print(ByVal _FR As JS_MenuRun)
        _FR.SQL = "SELECT * FROM dbo.[z" & Replace(Common.JS_OutputName, "]", "]]") & "_HR_tmpEmployeeDueTrial]"
        If RunSP(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
    End Sub

    ''' <summary>
    ''' Returns True only after ExecuteNonQuery completes. On any exception the message is shown and
    ''' False is returned, and Finally closes and disposes the connection and command either way.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim CON As New SqlClient.SqlConnection(Common.AP_Code.CNN)
        Dim CMD As New SqlClient.SqlCommand
        Try
            CON.Open()
            With CMD
                .Connection = CON
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HR_rptEmployeeDueTrial"
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                .Parameters.AddWithValue("@DueDate", _FR.Date2)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CON.Close()
            CON.Dispose()
            CMD.Dispose()
        End Try
    End Function
End Class
