' Produces the item trial inventory report. On load, the form enables the quantity and detail
' options according to the setup flags and picks a default detail mode. When Print is clicked, the
' filters are packed into a JS_MenuRun object and the branch, store and item-group selections are
' saved under its SessionID. The IV_rptIMItemTrial stored procedure is then run, and the object
' goes to MenuFR.JS_MenuFR only if that call succeeds. If any selection save fails, the procedure
' is not run and nothing is shown.
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR

Public Class IV_rptIMItemTrial

    Private _AP As New JS_APSetup

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ItemList1.Data(0)
        CF_ColorList1.Data("")
        Me.Status = 1
        JS_ActionBar1.PrintEnable = True
        optGroup.Value = 2

        optQty.Enable2 = _AP.IsVolQty
        optDetail.Enable1 = _AP.IsLot
        optDetail.Enable2 = _AP.IsLocation
        optDetail.Enable3 = _AP.IsSeri

        ' The group box is disabled only when the detail mode is 4, which is the mode with no lot,
        ' location or serial filter.
        grb.Enabled = CBool(IIf(optDetail.Value > 3, False, True))

        CF_ColorList1.Visible = (_AP.IsColor = True OrElse _AP.IsItemSize = True)

        ' Picks the first enabled detail mode in the order lot (1), location (2), serial (3),
        ' falling back to 4 when none is enabled.
        If _AP.IsLot = True Then
            optDetail.Value = 1
        ElseIf _AP.IsLocation = True Then
            optDetail.Value = 2
        ElseIf _AP.IsSeri = True Then
            optDetail.Value = 3
        Else
            optDetail.Value = 4
        End If
        If iPri > 0 Then
            optQty.IsChecked = True
            optQty.EnableChk = False
        End If

    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick

        Dim _FR As New JS_MenuRun

        With _FR
            ' A checked box adds 2 to the option, so a value of 1 gives 3 when checked and stays 1
            ' when unchecked.
            .iOption = IIf(optQty.IsChecked = True, optQty.Value + 2, optQty.Value)
            ' For example, group 2, detail 1 and option 3 give the report ID MenuID + ".213".
            .ReportID = MenuID + "." + Me.optGroup.Value.ToString + Me.optDetail.Value.ToString + .iOption.ToString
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
            ' "%" is the wildcard for any value; a typed "*" also becomes "%", so "A*" is sent as
            ' "A%".
            .EntryID = IIf(opt1.Checked = True, "%", Replace(txtDetailID.Text, "*", "%"))
            .iData = JS_iData1.Value
            .IsChecked = chkIsDetailOnly.Checked
            .OptionText = _
                AP_BranchSelect1.TextSelected + _
                CF_StoreSelect1.TextSelected + _
                CF_ItemGrpSelect1.TextSelected + _
                CF_ItemList1.TextSelected
            .CanPrt = Me.CanPrt
            ' Doubling "]" keeps the output name inside the bracketed table identifier; the same
            ' name is passed to the procedure as @OutputName.
            .SQL = "SELECT * FROM [z" + Replace(JS_OutputName, "]", "]]") + "_IV_tmpIMItemTrial]"
        End With

        ' Each selection is saved under the SessionID that the procedure also receives, and the
        ' print stops at the first failed save.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_StoreSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_ItemGrpSelect1.SaveN(_FR.SessionID) = False Then Exit Sub

        If Me.RunSP(_FR) = True Then
            MenuFR.JS_MenuFR(_FR)
        End If

    End Sub

    ''' <summary>
    ''' This one handler serves both radio buttons through a late-bound sender, copying its Value
    ''' into the group box.
    ''' </summary>
    Private Sub opt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt1.Click, opt2.Click

        grb.Value = sender.Value
        sender.Checked = True
        txtDetailID.Enabled = opt2.Checked

    End Sub

    ''' <summary>
    ''' Relabels opt2 for the chosen detail mode; mode 4 forces opt1, so the EntryID sent becomes
    ''' "%".
    ''' </summary>
    Private Sub optDetail_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles optDetail.ValueChanged
        Select Case optDetail.Value
            Case 3
                opt2.Text = "Số Seri/Imei:"
            Case 2
                opt2.Text = "Mã vị trí:"
            Case 1
                opt2.Text = "Số Lô hàng:"
            Case Else
                opt1.Checked = True
                opt2.Text = "Không sử dụng"
        End Select
        grb.Enabled = CBool(IIf(optDetail.Value > 3, False, True))

    End Sub

#Region "REPORT"
    ''' <summary>
    ''' Returns True only when ExecuteNonQuery completes; any exception is shown to the user and
    ''' False is returned.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _success As Boolean
        Dim Comm As New SqlCommand
        Dim Conn As New SqlConnection(AP_Code.CNN)
        Try
            Conn.Open()
            With Comm
                .Connection = Conn
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_rptIMItemTrial"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@ColorID", _FR.ColorID)
                .Parameters.AddWithValue("@IsSize", _FR.IsItemSize)
                .Parameters.AddWithValue("@ItemSize1", _FR.ItemSize1)
                .Parameters.AddWithValue("@ItemSize2", _FR.ItemSize2)
                .Parameters.AddWithValue("@DetailID", _FR.EntryID)
                ' The detail and group values are read from the controls directly, not from _FR.
                .Parameters.AddWithValue("@iDetail", optDetail.Value)
                .Parameters.AddWithValue("@iGroup", optGroup.Value)
                .Parameters.AddWithValue("@IsDetailOnly", _FR.IsChecked)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            _success = True
        Catch ex As Exception
            JS_sErrShow(ex.Message(), "Thông báo lỗi ...")
        Finally
            ' The Finally block releases the connection and command whether or not the call
            ' failed.
            Conn.Close()
            Conn.Dispose()
            Comm.Dispose()
        End Try
        Return _success
    End Function
#End Region

End Class
