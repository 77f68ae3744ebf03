' Adds a one-item context menu that opens an allowance report for a single employee. On click, it
' saves two session filter rows (BranchID and DepartmentID, both with code "%") under a new
' session ID. It then copies MenuRun's report into a new run object set to report PY082, option 2
' and the current EmployeeID, and passes it to Print. Print builds the SQL that reads the output
' table, runs the stored procedure, and opens the report form only if the procedure succeeded.
' EmployeeID and MenuRun must be set before the menu is clicked.
Imports System.Windows.Forms
Imports System.ComponentModel

<ToolboxItem(False)>
Public Class HP_Exception : Inherits ContextMenuStrip
    Private WithEvents mnuHT As New ToolStripMenuItem
    Public Property EmployeeID As String
    Public Property MenuRun As Cyvotor.Libs.JS_MenuRun
    Public Sub New()
        mnuHT.Text = "Xem chi tiết"
        Items.Add(mnuHT)
    End Sub

    Private Sub mnuHT_Click(sender As Object, e As System.EventArgs) Handles mnuHT.Click
        Dim oHT As New Cyvotor.Libs.JS_Session
        With oHT
            .CFID = "BranchID"
            .SessionID = Cyvotor.Libs.Funs.JS_NewID()
            .CodeID = "%"
            .iAllow = CByte(1)
            ' If either save fails, the click ends without building or printing the report.
            If Not .Save12() Then : Exit Sub : End If
            ' Both rows are saved on the same object, so they share oHT.SessionID, which later
            ' reaches the procedure as @SessionID through RowID.
            .CFID = "DepartmentID"
            If Not .Save12() Then : Exit Sub : End If
        End With
        Dim _FR = New Libs.JS_MenuRun
        With _FR
            .Load(MenuRun.ReportID)
            ' These fields are set after Load, so the values here are the ones used.
            .ReportID = "PY082"
            .ModuleID = "HP"
            .RowID = oHT.SessionID
            .EmployeeID = EmployeeID
            .iOption = 2
            .OptionText = "Nhân viên: " & EmployeeID
        End With
        Print(_FR)
    End Sub

    Public Sub Print(ByVal _FR As Libs.JS_MenuRun)
        With _FR
            ' With iOption 2, the table is "z" plus the output name plus "_HP_rptAllowance2",
            ' built from the same two values passed to the procedure.
            .SQL = "SELECT * FROM dbo.[z" & Libs.Common.JS_OutputName & "_HP_rptAllowance" & .iOption & "]"
            .SQL1 = "SELECT DepartmentID, DepartmentName, PeriodID FROM [z" & Libs.Common.JS_OutputName & "_HP_rptAllowance" & .iOption & "] " & _
                    "GROUP BY DepartmentID, DepartmentName, PeriodID"
        End With
        If RunSP(_FR) Then : FR.MenuFR.JS_MenuFR(_FR)
        End If
    End Sub

    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean

        RunSP = False
        Dim cnn As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN)
        Dim cmd As New SqlClient.SqlCommand
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HP_rptAllowance"
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                .Parameters.AddWithValue("@PeriodID", _FR.PeriodID1)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                .Parameters.AddWithValue("@AllowanceID", _FR.EntryID)
                .Parameters.AddWithValue("@PrintID", "BL")
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            ' On error RunSP stays False, so Print does not open the report form.
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function
End Class
