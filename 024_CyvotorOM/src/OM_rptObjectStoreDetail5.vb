' A report screen that fills its period, object and item pickers on load, and on print gathers the
' chosen filters into a JS_MenuRun. It saves the branch and item-group selections under the run's
' SessionID, then runs the OM_rptObjectStoreDetail stored procedure. Only if that succeeds is the
' run handed to MenuFR, and the run's SQL reads a table whose name is built from JS_OutputName.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports System.Data.SqlClient

Public Class OM_rptObjectStoreDetail5

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_ItemList1.Data(0)
        Status = 1
        JS_ActionBar1.PrintEnable = True

    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "OM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .iData = JS_iData1.Value
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .ItemID = CF_ItemList1.Text
            ' The selected texts of the four pickers are joined with no separator added here.
            .OptionText = AP_BranchSelect1.TextSelected _
                        + CF_ObjectList1.TextSelected _
                        + CF_ItemGrpSelect1.TextSelected _
                        + CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            .SQL = "SELECT * FROM [z" + JS_OutputName + "_OM_tmpObjectStoreDetail]"
        End With


        ' Both saves use the SessionID that RunSP later passes as @SessionID, and a failed save
        ' ends the print before the procedure runs.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then
            Exit Sub
        End If

        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then
            Exit Sub
        End If


        If RunSP(_FR) Then
            MenuFR.JS_MenuFR(_FR)
        End If


    End Sub

    Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        ' Stays False unless ExecuteNonQuery completes; any exception is shown through JS_sErrShow
        ' and not rethrown.
        RunSP = False
        Dim cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim cmd As New SqlClient.SqlCommand

        Try
            cnn.Open()
            With cmd

                .Connection = cnn
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "OM_rptObjectStoreDetail"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iStore", "(5)")
                .Parameters.AddWithValue("@OutputName", JS_OutputName)

                .ExecuteNonQuery()

            End With

            RunSP = True

        Catch ex As Exception : JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are closed and disposed whether the call succeeded or
            ' failed.
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try

    End Function

End Class
