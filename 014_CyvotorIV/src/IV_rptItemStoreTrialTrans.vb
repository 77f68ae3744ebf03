Imports Cyvotor.FR
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
''' <summary>
''' Tồn kho hàng trong quá trình chuyển kho (IVX31): stock shipped by transfer and not yet received
''' </summary>
Public Class IV_rptItemStoreTrialTrans
    ''' <summary>
    ''' The setup flags govern the volume-quantity option.
    ''' </summary>
    Private _AP As New JS_APSetup

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ItemList1.Data(0)
        ' Only accounts with IsInv=1 are listed in the account picker.
        CF_AccountSelect1.CFID = "AccountID" : CF_AccountSelect1.SQLFillter = "(IsInv=1)"
        Status = 1
        JS_ActionBar1.PrintEnable = True
        optGroup.Value = 3
        optQty.Enable2 = _AP.IsVolQty
        ' For iPri above 0 the quantity option is locked on, adding 2 to the layout number.
        If iPri > 0 Then optQty.IsChecked = True : optQty.EnableChk = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            ' The layout number comes from the quantity option. Value 2 ticked gives 4, and
            ' unticked gives 2.
            .iOption = IIf(optQty.IsChecked, optQty.Value + 2, optQty.Value)
            ' ReportID is MenuID, a dot, the group and the option. Group 3 and option 4 give
            ' ".34".
            .ReportID = MenuID & "." & optGroup.Value.ToString & .iOption.ToString
            ' RowID is the session key. Every filter saved below is stored under it, and the
            ' procedure reads it as @SessionID.
            .ModuleID = "IV" : .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1 : .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1 : .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ItemID = CF_ItemList1.Text
            .iData = JS_iData1.Value
            .Year1 = optGroup.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_AccountSelect1.TextSelected & CF_StoreSelect1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' The viewer reads the table named from JS_OutputName, the same name passed as
            ' @OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_IV_tmpItemStoreTrialTrans]"
        End With
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        ' The account choice reaches the procedure only as session rows, so it is saved before the
        ' run. A failed save stops the print.
        If Not CF_AccountSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_StoreSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Exit Sub
        ' The viewer opens only if RunSP succeeded.
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            cnn.Open()
            With cmd
                ' A CommandTimeout of 0 means the client waits as long as the procedure runs.
                .Connection = cnn : .CommandTimeout = 0 : .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_rptItemStoreTrialTrans"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                ' Both dates are sent, since the result is computed over the whole range.
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iGroup", _FR.Year1)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            Return True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return False
        Finally
            ' The connection and command are disposed on every path.
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
    End Function
End Class
