' Produces an asset status report in two stages. Loading the form fills the asset list and enables
' printing. On print, the chosen parameters are gathered into a JS_MenuRun and the branch
' selection is saved under the session ID. The FA_rptStatus stored procedure then runs, and only
' if it succeeds does the report runner get the run object.
Partial Public Class FA_rptStatus
    Inherits Libs.JS_Form

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        FA_AssetList1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "FA"
            .SessionID = RowID
            .BranchID = AP_BranchSelect1.Text
            .ItemID = FA_AssetList1.Text
            .iData = CByte(JS_iData1.Value)
            .OptionText = AP_BranchSelect1.TextSelected & FA_AssetList1.TextSelected
            .CanPrt = CanPrt

            ' The table name uses the same Libs.JS_OutputName that RunSP sends as @OutputName, so
            ' the report reads the rows the procedure has just produced.
            .SQL = "SELECT * FROM [z" & Libs.JS_OutputName & "_FA_tmpStatus]"

        End With

        ' If saving the branch selection fails, the procedure never runs and no report opens.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Return

        If RunSP(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR)
        End If

    End Sub

    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        Dim _Return As Boolean = False
        Dim CMD As New SqlClient.SqlCommand
        Dim CNN As New SqlClient.SqlConnection()

        Try
            CNN.ConnectionString = Libs.Common.AP_Code.CNN
            CNN.Open()
            With CMD
                .Connection = CNN
                ' A timeout of 0 means no limit, so a long procedure run is never cut off.
                .CommandTimeout = 0

                .Parameters.Clear()


                .CommandType = CommandType.StoredProcedure
                .CommandText = "FA_rptStatus"

                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@AssetID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", Libs.JS_OutputName)

                .ExecuteNonQuery()
            End With
            _Return = True
        Catch ex As Exception
            Libs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Close()
            CNN.Dispose()
            CMD.Dispose()
        End Try
        Return _Return
    End Function

End Class
