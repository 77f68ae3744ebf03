' Prints a production report: Print fills the menu-run settings, RunSP runs the CZ_rptProductionMR
' stored procedure for the session and output name, and only if that succeeds is the report shown
' and the dialog closed with OK.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR
Imports System.Data.SqlClient

Public Class CZ_frmProductionMR
   Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
      Dim bReturn As Boolean = False
      Dim Comm As New SqlCommand()
      Dim Conn As New SqlConnection(AP_Code.CNN())
      Try
         Conn.Open()
         With Comm
            .Connection = Conn
            ' Zero removes the command timeout, so a long-running report procedure is never cut
            ' off.
            .CommandTimeout = 0
            .Parameters.Clear()
            .CommandType = CommandType.StoredProcedure
            .CommandText = "CZ_rptProductionMR"
            .Parameters.AddWithValue("@SessionID", _FR.SessionID)
            .Parameters.AddWithValue("@OutputName", JS_OutputName)
            .ExecuteNonQuery()
         End With
         ' Reached only if ExecuteNonQuery did not throw; any exception is shown to the user and
         ' the function returns False.
         bReturn = True
      Catch ex As Exception
         JS_sErrShow(ex.Message, "Thông báo lỗi ...")
      Finally
         Conn.Close()
         Conn.Dispose()
         Comm.Dispose()
      End Try
      Return bReturn
   End Function

   Private Sub Print()
      Dim _FR As JS_MenuRun = MenuRun
      With _FR
         .ModuleID = "CZ"
         .ReportID = MenuRun.MenuID
         .iOption = JS_Panel1.Value
         .CanPrt = MenuRun.CanPrt
         .EntryID = MenuRun.EntryID
         ' The table name is built from the output name, e.g. output name ABC gives
         ' [zABC_CZ_tmpProductionMR].
         .SQL = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpProductionMR]"
      End With
      If RunSP(_FR) = True Then
         MenuFR.JS_MenuFR(_FR)
         Me.DialogResult = DialogResult.OK
      End If
   End Sub

   Private Sub me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
   End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print()
    End Sub
End Class
