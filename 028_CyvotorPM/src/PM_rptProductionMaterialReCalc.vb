' Collects branch, item group and item choices, runs a stored procedure that fills an output
' table, then opens a report on that table. Print click builds a run descriptor, saves branch and
' group selections under its session ID, and calls RunSP. The report opens only when the procedure
' succeeds.
Imports Cyvotor.DB
Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports Cyvotor.CZ
Imports Cyvotor.ALL
Imports System.Data.SqlClient
Public Class PM_rptProductionMaterialReCalc
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Status = 1
        CF_ItemList1.Data(0)
        JS_ActionBar1.PrintEnable = True
        optSS.Value = 2
        optPrint.Value = 2
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            ' The report ID joins MenuID and the print option, so value 2 yields "MenuID.2" and
            ' each layout gets its own report.
            .ReportID = MenuID & "." & optPrint.Value.ToString : .ModuleID = "PM"
            .SessionID = RowID
            .BranchID = AP_BranchSelect1.Text
            .ItemID = CF_ItemList1.Text
            .IsChecked = optPrint.IsChecked
            .Year2 = optPrint.Value
            .iOption = optSS.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' The table name uses JS_OutputName, the same value RunSP passes as @OutputName, so
            ' the report reads what the procedure wrote.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_PM_tmpProductionMaterialReCalc]"
        End With
        ' Selections are stored under the session ID before the procedure runs, and a failed save
        ' stops printing.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_ItemGrpSelect1.SaveN(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) = True Then MenuFR.JS_MenuFR(_FR)
    End Sub


    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        RunSP = False
        Dim _cmd As New SqlCommand
        Dim _cnn As New SqlConnection(AP_Code.CNN)
        Try
            _cnn.Open()
            With _cmd
                .Connection = _cnn
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_rptProductionMaterialReCalc"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@IsChecked", _FR.IsChecked)
                ' @IsDetail is 1 only when print option 1 is chosen; any other value sends 0.
                .Parameters.AddWithValue("@IsDetail", IIf(_FR.Year2 = 1, 1, 0))
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            ' On error the message is shown and RunSP stays False, so no report opens.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _cnn.Close() : _cnn.Dispose() : _cmd.Dispose()
        End Try
    End Function


    Private Sub grbOption2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPrint.CheckedChanged
        ' Checking forces value 2, so the checkbox and value 1 never hold together.
        If optPrint.IsChecked = True Then optPrint.Value = 2
    End Sub

    Private Sub grbOption2_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles optPrint.ValueChanged
        ' Choosing value 1 clears the checkbox, the reverse of the rule above.
        If optPrint.Value = 1 Then optPrint.IsChecked = False
    End Sub
End Class
