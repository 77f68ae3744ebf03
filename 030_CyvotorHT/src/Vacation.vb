' A one-item context menu that opens a vacation-license detail report for the employee in
' EmployeeID. Clicking it saves three session filter rows under a new session ID, builds a
' JS_MenuRun from MenuRun's report settings, runs a stored procedure, and only on success passes
' the run to the report viewer. MenuRun must be set before the click, since its ReportID is
' loaded.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Windows.Forms


<ToolboxItem(False)>Public Class Vacation
    Inherits ContextMenuStrip

#Region "controls"
    Private WithEvents mnuHT As ToolStripMenuItem
#End Region

#Region "Prop"

    Property EmployeeID As String
    Property MenuRun As Cyvotor.Libs.JS_MenuRun
#End Region

#Region "Inits"
    Public Sub New()
        mnuHT = New ToolStripMenuItem
        mnuHT.Text = "Xem chi tiết"
        Items.Add(mnuHT)
    End Sub
#End Region

#Region "mnu"
    Private Sub mnuHT_Click(sender As Object, e As EventArgs) Handles mnuHT.Click
        ShowDetail()
    End Sub

    Private Sub ShowDetail()
        Dim V As New Libs.JS_Session
        With V
            .CFID = "BranchID"
            .SessionID = Libs.Funs.JS_NewID
            .CodeID = "%"
            .iAllow = 1
            ' Save12 is called once per CFID, all with CodeID "%"; the first False return stops
            ' the report.
            If .Save12 = False Then Exit Sub
            .CFID = "DepartmentID"
            If .Save12 = False Then Exit Sub
            .CFID = "ShiftID"
            If .Save12 = False Then Exit Sub
        End With

        Dim FR1 As New Libs.JS_MenuRun
        With FR1
            .Load(MenuRun.ReportID)
            .ReportID = "TY09.2"
            .ModuleID = "HT"
            ' The new session ID travels as RowID and reaches the procedure as @SessionID, tying
            ' the call to the rows saved above.
            .RowID = V.SessionID
            .EmployeeID = EmployeeID
            ' Option 2 selects the Detail procedure and table; option 1 would select Master.
            .iOption = 2
            .OptionText = "Nhân viên: " & EmployeeID
        End With
        Print(FR1)
    End Sub
#End Region

#Region "Print"
    Sub Print(_FR As Libs.JS_MenuRun)
        ' Each table name pairs with the procedure of the same option in RunSP, and both use
        ' JS_OutputName.
        If _FR.iOption = 1 Then
            _FR.SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_HT_tmpVacationLicenseMaster]"
        Else
            _FR.SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_HT_tmpVacationLicenseDetail]"
        End If

        If RunSP(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR)
        End If
    End Sub


    Private Function RunSP(_FR As Libs.JS_MenuRun) As Boolean
        RunSP = False
        '--------------------------------------------------------------------------------------------------

        Dim CNN As New SqlConnection(Libs.Common.AP_Code.CNN)
        Dim CMD As New SqlCommand
        Try
            CNN.Open()

            With CMD
                .Connection = CNN
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                If _FR.iOption = 1 Then
                    .CommandText = "HT_rptVacationLicenseMaster"
                Else
                    .CommandText = "HT_rptVacationLicenseDetail"
                End If
                .Parameters.AddWithValue("@Year1", _FR.Year1)
                .Parameters.AddWithValue("@Year2", _FR.Year2)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            ' On any error the message is shown and RunSP stays False, so Print skips the viewer.
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Close()
            CNN.Dispose()
            CMD.Dispose()
        End Try
    End Function
#End Region
End Class
