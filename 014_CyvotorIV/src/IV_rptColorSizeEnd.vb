Imports Cyvotor.FR
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
''' <summary>
''' Báo cáo nhập xuất tồn size, màu (IVX82): receipts, issues and balances by colour and size
''' </summary>
Public Class IV_rptColorSizeEnd
    Private _AP As New JS_APSetup

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ItemList1.Data(0)
        CF_ColorList1.Data("")
        ' The colour and size filter is shown only when setup tracks colour or item size. Its
        ' values are read and sent to the procedure even while it is hidden.
        CF_ColorList1.Visible = (_AP.IsColor OrElse _AP.IsItemSize)
        Status = 1
        JS_ActionBar1.PrintEnable = True
        ' Grouping starts at 3. The group value goes into ReportID and is also passed to the
        ' procedure as @iGroup through Year1.
        optGroup.Value = 3
        optQty.Enable2 = _AP.IsVolQty
        ' With iPri above 0 the quantity option is forced on and locked, so those users always get
        ' the +2 layout variant.
        If iPri > 0 Then optQty.IsChecked = True : optQty.EnableChk = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            ' The layout number depends on the quantity option. A Value of 1 gives 3 when the box
            ' is checked and 1 when it is not.
            .iOption = IIf(optQty.IsChecked, optQty.Value + 2, optQty.Value)
            ' The layout is chosen by group and option together. For group 3 and option 1, the ID
            ' becomes MenuID followed by ".31".
            .ReportID = MenuID & "." & optGroup.Value.ToString & .iOption.ToString
            ' RowID is the session key for the whole run. The selection controls save their
            ' choices under it, and the procedure receives it as @SessionID.
            .ModuleID = "IV" : .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1 : .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1 : .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ItemID = CF_ItemList1.Text
            .ColorID = CF_ColorList1.Text : .IsItemSize = CF_ColorList1.IsSize
            .ItemSize1 = CF_ColorList1.ItemSize1 : .ItemSize2 = CF_ColorList1.ItemSize2
            .iData = JS_iData1.Value
            .Year1 = optGroup.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_StoreSelect1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' The viewer reads the table named with JS_OutputName. The same name is passed to the
            ' procedure as @OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_IV_tmpColorSizeEnd]"
        End With
        ' Branch, store and item-group choices reach the procedure only through these session
        ' rows, so they must be saved before RunSP. Any failed save ends the print with nothing
        ' run.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_StoreSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Exit Sub
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            cnn.Open()
            With cmd
                ' A CommandTimeout of 0 removes the time limit, so a long report is never cut off
                ' by the client.
                .Connection = cnn : .CommandTimeout = 0 : .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_rptColorSizeEnd"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@ColorID", _FR.ColorID)
                ' @IsSize and the two size bounds pass the size filter exactly as the colour
                ' control holds it.
                .Parameters.AddWithValue("@IsSize", _FR.IsItemSize)
                .Parameters.AddWithValue("@ItemSize1", _FR.ItemSize1)
                .Parameters.AddWithValue("@ItemSize2", _FR.ItemSize2)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iGroup", _FR.Year1)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            Return True
        Catch ex As Exception
            ' On failure the database message is shown and False is returned, so the viewer is not
            ' opened on a half-filled table.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return False
        Finally
            ' The connection and command are released on both the success and the failure path.
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
    End Function
End Class
