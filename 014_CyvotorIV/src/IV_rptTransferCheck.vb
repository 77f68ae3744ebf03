Public Class IV_rptTransferCheck

#Region "Event"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        AP_PeriodDate1.Data("")
        AP_BranchList1.Data("")
        AP_BranchList2.Data("")
        CF_ItemList1.Data(0)

        Me.Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

#Region "Print"
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick

        Dim _FR As New Libs.JS_MenuRun

        With _FR
            .ReportID = Me.MenuID
            .ModuleID = "IV"
            .SessionID = Me.RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchList1.Text
            .ItemID = CF_ItemList1.Text
            .iOption = JS_Option21.Value

            .OptionText = AP_BranchList1.TextSelected & AP_BranchList2.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = Me.CanPrt
            .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_IV_tmpTransferCheck]"
        End With

        ' A failed save of the item group selection stops the print before the procedure runs.
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then
            Exit Sub
        End If

        ' A False from RunSP means the error message has already been shown, so nothing is
        ' displayed.
        If RunSP(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR)
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when ExecuteNonQuery completes without an exception; any exception is
    ''' shown as a message and the result stays False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        Dim _Return As Boolean = False

        Dim _Cmd As New SqlClient.SqlCommand
        Dim _Cnn As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN())

        Try
            _Cnn.Open()
            With _Cmd
                .Connection = _Cnn
                ' A CommandTimeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_rptTransferCheck"

                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@BranchID1", AP_BranchList1.Text)
                ' The second branch is read straight from its list because _FR carries only
                ' BranchID.
                .Parameters.AddWithValue("@BranchID2", AP_BranchList2.Text)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With

            _Return = True
        Catch ex As Exception
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and failure alike, so the connection and command are always
            ' released.
            _Cnn.Close()
            _Cnn.Dispose()
            _Cmd.Dispose()
        End Try

        Return _Return
    End Function
#End Region
#End Region

End Class
