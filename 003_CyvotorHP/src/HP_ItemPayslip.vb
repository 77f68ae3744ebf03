Imports System.Windows.Forms
Imports System.ComponentModel

''' <summary>
''' A context menu with one item that opens a payslip report for EmployeeID; MenuRun must be set
''' before a click, since mnu_Click reads MenuRun.ReportID and would throw on Nothing.
''' </summary>
<ToolboxItem(False)>
Public Class HP_ItemPayslip : Inherits ContextMenuStrip
    ''' <summary>
    ''' The only item; it is added in New and its Click handler builds and prints the report.
    ''' </summary>
    Private WithEvents mnu As New ToolStripMenuItem
    Public Property EmployeeID As String
    Public Property MenuRun As Cyvotor.Libs.JS_MenuRun
    Public Sub New()
        mnu.Text = "Xem chi tiết"
        Items.Add(mnu)
    End Sub

    Private Sub mnu_Click(sender As Object, e As System.EventArgs) Handles mnu.Click
        ' The branch and department rows are saved with CodeID "%" and iAllow 1 under a fresh ID
        ' from JS_NewID.
        Dim oHT As New Cyvotor.Libs.JS_Session
        With oHT
            .CFID = "BranchID"
            .SessionID = Cyvotor.Libs.Funs.JS_NewID()
            .CodeID = "%"
            .iAllow = CByte(1)
            If Not .Save12() Then : Exit Sub : End If
            .CFID = "DepartmentID"
            ' Branch and department rows share one SessionID. A failed save stops before any
            ' report work.
            If Not .Save12() Then : Exit Sub : End If
        End With
        ' The fields below are assigned after Load, so they override whatever Load put there,
        ' while other loaded settings such as PeriodID1 are kept.
        Dim _FR = New Libs.JS_MenuRun
        With _FR
            .Load(MenuRun.ReportID)
            .ReportID = "PY24"
            .ModuleID = "HP"
            ' This ties the report to the session rows saved above; RunSP passes it as @SessionID.
            .SessionID = oHT.SessionID
            .EmployeeID = EmployeeID
            .OptionText = "Nhân viên: " & EmployeeID
        End With
        Print(_FR)
    End Sub

    ''' <summary>
    ''' Fills the payslip tables and returns JS_ExportFR's result. When the procedure fails, the
    ''' string "False" is returned instead.
    ''' </summary>
    Public Function Export(ByVal _FR As Libs.JS_MenuRun) As String
        With _FR
            ' Export and Print name the same four tables, all suffixed by JS_OutputName, which is
            ' also sent as @OutputName.
            .SQL = "SELECT * FROM dbo.[z" & Libs.Common.JS_OutputName & "_HP_tmpItemPayslip]"
            .SQL1 = "SELECT * FROM dbo.[z" & Libs.Common.JS_OutputName & "_HP_tmpItemPayslipA]"
            .SQL2 = "SELECT * FROM dbo.[z" & Libs.Common.JS_OutputName & "_HP_tmpItemPayslipX]"
            .SQL3 = "SELECT * FROM dbo.[z" & Libs.Common.JS_OutputName & "_HP_tmpItemPayslipP]"
        End With
        ' JS_ExportFR runs only after the procedure has filled the four tables.
        If RunSP(_FR) Then : Return FR.MenuFR.JS_ExportFR(_FR)
        End If
        Return CStr(False)
    End Function

    ''' <summary>
    ''' Same table setup as Export, but the report is opened instead of exported. Failure is seen
    ''' only as RunSP's error message.
    ''' </summary>
    Public Sub Print(ByVal _FR As Libs.JS_MenuRun)
        With _FR
            .SQL = "SELECT * FROM dbo.[z" & Libs.Common.JS_OutputName & "_HP_tmpItemPayslip]"
            .SQL1 = "SELECT * FROM dbo.[z" & Libs.Common.JS_OutputName & "_HP_tmpItemPayslipA]"
            .SQL2 = "SELECT * FROM dbo.[z" & Libs.Common.JS_OutputName & "_HP_tmpItemPayslipX]"
            .SQL3 = "SELECT * FROM dbo.[z" & Libs.Common.JS_OutputName & "_HP_tmpItemPayslipP]"
        End With
        ' The report opens only when the procedure succeeded.
        If RunSP(_FR) Then : FR.MenuFR.JS_MenuFR(_FR)
        End If
    End Sub

    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean

        ' The result stays False unless ExecuteNonQuery finishes without an exception.
        RunSP = False
        Dim cnn As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN)
        Dim cmd As New SqlClient.SqlCommand
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' Zero means no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HP_rptItemPayslip"
                ' PeriodID1 is not set in mnu_Click, so it comes from Load.
                .Parameters.AddWithValue("@PeriodID", _FR.PeriodID1)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            ' The error is shown and not rethrown, so callers learn only that the result is False.
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' This runs on every path, including when Open throws.
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function
End Class
