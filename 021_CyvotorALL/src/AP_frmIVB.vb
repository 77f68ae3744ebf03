' Runs an inventory balance report from the print button: the store choice is checked, then stored
' procedure IV_rptInventoryBal runs with the session, store, iData and output name, and only on
' success is the PrintFR run object passed to MenuFR.JS_MenuFR. The report SQL reads a table named
' from the same JS_OutputName given to the procedure.
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Imports Cyvotor.FR
Public Class AP_frmIVB
    Inherits JS_Form

    Public Property PrintFR() As JS_MenuRun
    Private Sub Print()
        With PrintFR
            ' When opt1 is checked, "%" is sent as the store ID instead of txtStoreID's text.
            .EntryID = CStr(IIf(opt1.Checked, "%", txtStoreID.Text))
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_IV_tmpInventoryBal]"
        End With
        If RunSP(PrintFR) Then MenuFR.JS_MenuFR(PrintFR)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim bReturn As Boolean = False
        Dim cnn As New SqlConnection(AP_Code.CNN())
        Dim cmd As New SqlCommand
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0

                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_rptInventoryBal"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@StoreID", _FR.EntryID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)

                .ExecuteNonQuery()
            End With
            bReturn = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
        Return bReturn
    End Function

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        If Not BefRun() Then Exit Sub
        Print()
    End Sub

    Private Function BefRun() As Boolean
        If opt1.Checked Then Return True
        ' A True result from Funs.JS_fErrorPro on txtStoreID blocks the print.
        If Funs.JS_fErrorPro(txtStoreID, 2, "") Then Return False

        Return True
    End Function
End Class
