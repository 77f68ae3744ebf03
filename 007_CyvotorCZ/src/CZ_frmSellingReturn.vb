' Builds and launches a selling report for the option the user picks. Clicking an option control
' copies its value into pnlOpt. Print then runs a stored procedure and passes the report runner a
' descriptor whose SQL reads tables named from JS_OutputName, the same name given to the
' procedure. The report opens only if that procedure call succeeds.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common.AP_Code
Imports Cyvotor.Libs.Common.JS_Message
Imports Cyvotor.Libs.Common.Utils
Imports Cyvotor.Libs.Subs
Imports Cyvotor.FR

Public Class CZ_frmSellingReturn
#Region "RunSP - for create a recordset"
    ''' <summary>
    ''' Returns True only when the procedure runs without an exception; errors are shown to the user
    ''' and return False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim objCmd As New SqlClient.SqlCommand
        Dim objCnn As New SqlClient.SqlConnection(AP_Code.CNN)

        Try
            objCnn.Open()
            With objCmd

                .Connection = objCnn
                ' Zero disables the client-side timeout, so a long procedure is never cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptSellingItem"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                ' Store, size range and size flag are fixed here; the form offers no way to change
                ' them.
                .Parameters.AddWithValue("@StoreID", "%")
                .Parameters.AddWithValue("@ItemSize1", 0)
                .Parameters.AddWithValue("@ItemSize2", 100)
                .Parameters.AddWithValue("@IsSize", False)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            objCnn.Close()
            objCnn.Dispose()
            objCmd.Dispose()
        End Try


    End Function
#End Region

    Private Sub Print()
        Dim FR As New JS_MenuRun
        With FR
            .ModuleID = "CZ"
            ' Joins the menu ID and option, so menu ID CZ01 with option 2 gives CZ01.2.
            .ReportID = MenuID & "." & pnlOpt.Value.ToString()
            .iOption = pnlOpt.Value
            .CanPrt = MenuRun.CanPrt
            .SessionID = MenuRun.SessionID
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpSellingItem]"
            .SQL1 = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpSellingItem1]"
            .SQL2 = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpSellingItem2]"
        End With
        ' On failure the form stays open and no report is shown.
        If RunSP(FR) Then
            MenuFR.JS_MenuFR(FR)
            Me.DialogResult = 1D
        End If
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both options share one handler, so any new option needs its own AddHandler here.
        AddHandler opt1.Click, AddressOf opt_Click
        AddHandler opt2.Click, AddressOf opt_Click
    End Sub

    Private Sub opt_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Reads Value through late binding; the clicked control's value becomes the option that
        ' Print uses.
        pnlOpt.Value = sender.Value
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print()
    End Sub
End Class
