' Collects report filters (period, object, creator, executor, branch) and produces the report. On
' print, the filters are copied into a JS_MenuRun. The branch selection is saved under the session
' ID, then the stored procedure is run. Only after both succeed is the report form opened. The
' report reads from a table whose name is built from the same output name passed to the procedure.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Public Class TX_rptOFIsNoneVAT

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Khai bao Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(0, 1)
        ' Creator and executor lists are loaded with the same "(IsGroup=0)" filter string.
        AP_CreatorList.Data("(IsGroup=0)")
        AP_ExecutorList.Data("(IsGroup=0)")
        '----------------------------------------------
        Status = 1
        JS_ActionBar1.PrintEnable = True


        'Khai bao Load

    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        'Khai bao Report
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "TX"
            .SessionID = RowID

            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .ObjectID = CF_ObjectList1.Text
            .CreatorID = AP_CreatorList.Text
            .ExecutorID = AP_ExecutorList.Text
            .BranchID = AP_BranchSelect1.Text

            ' The two selected texts are joined directly, with no separator between them.
            .OptionText = AP_BranchSelect1.TextSelected + CF_ObjectList1.TextSelected
            'lưu lại giấy tờ in
            .CanPrt = CanPrt
            '----------------------------------------------  
            'Khai bao .SQL 
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_TX_tmpIsNoneVAT]"
        End With


        ' Each step stops the print if it fails, so the report form opens only after the branch
        ' save and the procedure both succeed.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        'Dua danh muc bao cao vao trong Sp
        If Not RunSP(_FR) Then Exit Sub

        'Goi Form Report
        FR.MenuFR.JS_MenuFR(_FR)
    End Sub

#Region "Khai Báo Store"
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _Result As Boolean = False

        Dim mySqlCmd As New SqlClient.SqlCommand
        Dim myConnection As New SqlClient.SqlConnection(AP_Code.CNN())

        Try
            myConnection.Open()
            With mySqlCmd
                .Connection = myConnection
                ' A timeout of 0 lets the procedure run without limit, so a long report period
                ' will not be cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "TX_rptIsNoneVAT"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                ' TransID is fixed to "OF" for this form; the date, object, creator and executor
                ' arguments come from the filters copied into _FR.
                .Parameters.AddWithValue("@TransID", "OF")
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@ExecutorID", _FR.ExecutorID)

                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' This is reached only if ExecuteNonQuery returns without throwing.
            _Result = True
        Catch ex As Exception
            ' After showing the error, RunSP returns False, and the print handler exits before
            ' opening the report.
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on both success and failure, so the connection and command are always released.
            myConnection.Close()
            myConnection.Dispose()
            mySqlCmd.Dispose()
        End Try
        Return _Result
    End Function

#End Region
End Class
