' Runs a production-by-machine report. On load it initialises the period, machine and item pickers
' and sets the date range to today through seven days ahead. On print it collects the selections
' into a JS_MenuRun and saves the branch and item-group choices under the session ID. It then
' calls RunSP, and only if that succeeds does it hand the run to MenuFR.JS_MenuFR, whose SQL reads
' a table named from JS_OutputName, the same name passed to the stored procedure.
#Region "Imports"
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Common.AP_Code
Imports Cyvotor.FR
#End Region

Public Class PM_rptProductionMachine
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_MachineList1.Data("")
        CF_ItemList1.Data(0)
        Me.Status = 1
        JS_ActionBar1.PrintEnable = True
        AP_PeriodDate1.Date1 = Today
        AP_PeriodDate1.Date2 = Today.AddDays(7)
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = Me.MenuID
            .ModuleID = "PM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .EntryID = CF_MachineList1.Text
            .ItemID = CF_ItemList1.Text
            .OptionText = AP_BranchSelect1.TextSelected + CF_MachineList1.TextSelected + CF_ItemGrpSelect1.TextSelected + CF_ItemList1.TextSelected
            .CanPrt = Me.CanPrt
            ' Doubling "]" stops the output name from ending the bracketed table name early; for
            ' example, "a]b" gives [za]]b_PM_tmpProductionMachine].
            .SQL = "SELECT * FROM [z" + Replace(JS_OutputName, "]", "]]") + "_PM_tmpProductionMachine]"
        End With
        ' Both saves run before the stored procedure. If either one fails, the report is neither
        ' built nor shown.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Exit Sub
        If RunSP(_FR) Then
            MenuFR.JS_MenuFR(_FR)
        End If
    End Sub


    Public Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _Return As Boolean = False
        Dim _Cmd As New SqlClient.SqlCommand
        Dim _Cnn As New SqlClient.SqlConnection(AP_Code.CNN())
        Try
            _Cnn.Open()
            With _Cmd
                .Connection = _Cnn
                ' A timeout of 0 removes the command time limit, so long date ranges are not cut
                ' off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_rptProductionMachine"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@MachineID", _FR.EntryID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            _Return = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Finally closes and disposes the connection and command on both the success path and
            ' the error path.
            _Cnn.Close()
            _Cnn.Dispose()
            _Cmd.Dispose()
        End Try
        Return _Return
    End Function

End Class
