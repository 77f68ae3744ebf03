' Shows a context menu whose single item opens an allowance report for one employee, and runs that
' report for other callers through Print. A click stores wildcard branch and department selections
' under a new session ID, then derives a JS_MenuRun from the assigned MenuRun with that session as
' RowID and option 2. Print sets the report's two queries, runs the HP_rptAllowance stored
' procedure through RunSP, and opens the report viewer only if the procedure succeeds.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports System.Data.SqlClient
<System.ComponentModel.ToolboxItem(False)> _
Public Class HP_Bonus
    Inherits ContextMenuStrip

    Private WithEvents mnuHT As ToolStripMenuItem

    Private _EmployeeID As String
    Property EmployeeID As String
        Get
            Return _EmployeeID
        End Get
        Set(ByVal value As String)
            _EmployeeID = value
        End Set
    End Property

    ''' <summary>
    ''' Must be assigned before the menu item is clicked, because the click handler reads its
    ''' ReportID.
    ''' </summary>
    Private _MenuRun As JS_MenuRun
    Property MenuRun As JS_MenuRun
        Get
            Return _MenuRun
        End Get
        Set(ByVal value As JS_MenuRun)
            _MenuRun = value
        End Set
    End Property
    Sub New()
        mnuHT = New ToolStripMenuItem
        mnuHT.Text = "Xem chi tiết"
        Me.Items.Add(mnuHT)
    End Sub
    Private Sub mnuHT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHT.Click
        Dim _Session As New JS_Session
        With _Session
            ' Both session rows share one SessionID. That ID becomes RowID, and RunSP passes it to
            ' the procedure as @SessionID.
            .CFID = "BranchID"
            .SessionID = JS_NewID()
            .CodeID = "%"
            .iAllow = 1
            ' If either save fails, the handler stops before any report is built.
            If Not .Save12 Then Exit Sub

            .CFID = "DepartmentID"
            If Not .Save12 Then Exit Sub
        End With

        Dim _FR As New JS_MenuRun
        With _FR
            ' Loads settings from the caller's report first, then overrides the report ID, module,
            ' session, employee and option.
            .Load(_MenuRun.ReportID)
            .ReportID = "PY092"
            .ModuleID = "HP"
            .RowID = _Session.SessionID
            .EmployeeID = EmployeeID
            .iOption = 2
            .OptionText = "Nhân viên: " + EmployeeID
        End With
        Print(_FR)
    End Sub
    Sub Print(ByVal _FR As JS_MenuRun)
        With _FR
            ' The table name includes iOption, so with iOption 2 the queries read z +
            ' JS_OutputName + _HP_rptAllowance2. SQL1 returns one row for each distinct department
            ' and period.
            .SQL = "SELECT * FROM dbo.[z" & Cyvotor.Libs.Common.JS_OutputName & "_HP_rptAllowance" & .iOption & "]"
            .SQL1 = "SELECT DepartmentID, DepartmentName, PeriodID FROM [z" & Cyvotor.Libs.Common.JS_OutputName & "_HP_rptAllowance" & .iOption & "] GROUP BY DepartmentID, DepartmentName, PeriodID"
        End With
        ' When RunSP returns False, the viewer is not opened.
        If RunSP(_FR) Then Cyvotor.FR.MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim Cnn As New SqlConnection(AP_Code.CNN())
        Dim Cmd As New SqlCommand
        Try
            Cnn.Open()
            With Cmd
                .Connection = Cnn
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HP_rptAllowance"
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                .Parameters.AddWithValue("@PeriodID1", _FR.PeriodID1)
                .Parameters.AddWithValue("@PeriodID2", _FR.PeriodID2)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                .Parameters.AddWithValue("@AllowanceID", _FR.EntryID)
                ' "TG" matches the PrintID filter that HP_rptBonus applies to its allowance list.
                .Parameters.AddWithValue("@PrintID", "TG")
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Cnn.Close()
            Cnn.Dispose()
            Cmd.Dispose()
        End Try
    End Function

End Class
