' A report form for item imports and exports. On load it sets up its option controls from the
' setup flags in _AP. On print it builds a JS_MenuRun request from the controls and saves the
' branch, store and item group selections under the session ID. It then runs a stored procedure
' that fills an output table. Only if that succeeds is the request passed to FR.MenuFR, whose SQL
' reads that same table.
Imports Cyvotor.Libs

Public Class IV_rptIMItemImpExp
    Dim _AP As New JS_APSetup

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ItemList1.Data(0)
        CF_ColorList1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True
        optGroup.Value = 2
        optQty.Enable2 = _AP.IsVolQty
        optDetail.Enable1 = _AP.IsLot
        optDetail.Enable2 = _AP.IsLocation
        optDetail.Enable3 = _AP.IsSeri
        ' This is checked again in optDetail_ValueChanged. Value 4 means no lot, location or
        ' serial detail, so the filter group is disabled.
        grb.Enabled = IIf(optDetail.Value > 3, False, True)
        CF_ColorList1.Visible = If(_AP.IsColor = False AndAlso _AP.IsItemSize = False, False, True)
        ' Defaults to the first enabled detail mode in the order lot, location, serial, and falls
        ' back to 4.
        If _AP.IsLot Then
            optDetail.Value = 1
        ElseIf _AP.IsLocation Then
            optDetail.Value = 2
        ElseIf _AP.IsSeri Then
            optDetail.Value = 3
        Else
            optDetail.Value = 4
        End If
        ' When iPri is positive, optQty is forced on and locked.
        If iPri > 0 Then
            optQty.IsChecked = True
            optQty.EnableChk = False
        End If
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim obj As New Libs.JS_MenuRun
        With obj
            ' When optQty is checked, 2 is added to its value. For example, value 1 checked gives
            ' 3, and unchecked it stays 1.
            .iOption = IIf(optQty.IsChecked = True, optQty.Value + 2, optQty.Value)
            ' Appends one digit each for group, detail and option. For example, group 2, detail 1
            ' and option 3 give MenuID & ".213".
            .ReportID = MenuID & "." & optGroup.Value.ToString & optDetail.Value.ToString & .iOption.ToString
            .ModuleID = "IV"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2

            .BranchID = AP_BranchSelect1.Text
            .ItemID = CF_ItemList1.Text
            .ColorID = CF_ColorList1.Text
            .IsItemSize = CF_ColorList1.IsSize
            .ItemSize1 = CF_ColorList1.ItemSize1
            .ItemSize2 = CF_ColorList1.ItemSize2

            ' opt1 matches every entry with "%". Otherwise each "*" typed becomes a SQL LIKE
            ' wildcard, so "A*" becomes "A%".
            .EntryID = IIf(opt1.Checked = True, "%", Replace(txtDetailID.Text, "*", "%"))
            .iData = JS_iData1.Value
            .OptionText = AP_BranchSelect1.TextSelected _
                        & CF_StoreSelect1.TextSelected _
                        & CF_ItemGrpSelect1.TextSelected _
                        & CF_ItemList1.TextSelected

            .CanPrt = CanPrt
            ' The table name uses the same JS_OutputName that RunSP passes as @OutputName, so the
            ' report reads what the procedure wrote.
            .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_IV_tmpIMItemImpExp]"
        End With

        ' Each selection must save under the session before the procedure runs, and any failed
        ' save quietly stops the print.
        If AP_BranchSelect1.Save(obj.SessionID) = False Then Exit Sub
        If CF_StoreSelect1.Save(obj.SessionID) = False Then Exit Sub
        If CF_ItemGrpSelect1.SaveN(obj.SessionID) = False Then Exit Sub
        If RunSP(obj) Then
            Call FR.MenuFR.JS_MenuFR(obj)
        End If
    End Sub

    Private Sub opt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt2.Click, opt1.Click
        ' Shared by opt1 and opt2. The sender is late-bound for its Value and Checked members.
        grb.Value = sender.Value
        sender.Checked = True
        txtDetailID.Enabled = opt2.Checked
    End Sub

    Private Sub optDetail_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles optDetail.ValueChanged
        Select Case optDetail.Value
            Case 3
                opt2.Text = "Số Seri/Imei:"
            Case 2
                opt2.Text = "Mã vị trí:"
            Case 1
                opt2.Text = "Số Lô hàng:"
            ' Forcing opt1 here makes EntryID "%" when no detail mode applies.
            Case Else
                opt1.Checked = True
                opt2.Text = "Không sử dụng"
        End Select
        grb.Enabled = IIf(optDetail.Value > 3, False, True)
    End Sub

    ''' <summary>
    ''' Returns True only when ExecuteNonQuery finishes. On any exception it shows the message and
    ''' returns False, and CommandTimeout 0 lets the call wait indefinitely.
    ''' </summary>
    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        RunSP = False
        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN())
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_rptIMItemImpExp"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@ColorID", _FR.ColorID)
                .Parameters.AddWithValue("@IsSize", _FR.IsItemSize)
                .Parameters.AddWithValue("@ItemSize1", _FR.ItemSize1)
                .Parameters.AddWithValue("@ItemSize2", _FR.ItemSize2)
                .Parameters.AddWithValue("@DetailID", _FR.EntryID)
                ' Read from the control directly rather than from _FR.
                .Parameters.AddWithValue("@iDetail", optDetail.Value)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            Call Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and failure alike, so the connection and command are always
            ' released.
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function
End Class
