''' <summary>
''' A report form gathers period, branch, item, color or location, and grouping choices, then prints
''' a color and size card. On print, the branch, account, store and item-group selections are saved
''' under the form's row ID as session ID. Then a stored procedure fills an output table, and the
''' menu runner shows that table. A failing save or procedure stops the chain before anything is
''' displayed. The filter option switches between a color filter and a location filter, and the same
''' ColorID value carries either one.
''' </summary>
Public Class IV_rptColorSizeCard
    Inherits Libs.JS_Form
    Dim CF_AccountSelect1 As New ALL.CF_AccountSelect
    Dim _AP As New Libs.JS_APSetup
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ItemList1.Data(0)
        CF_ColorList1.Data("")
        CF_AccountSelect1.CFID = "AccountID"
        CF_AccountSelect1.SQLFillter = "(IsInv=1)"
        Status = 1
        JS_ActionBar1.PrintEnable = True
        optGroup.Value = 3
        optQty.Visible = _AP.IsVolQty
        ' Defaults to the location filter (2) when the IsLocation setting is on, otherwise to
        ' color (1). The ValueChanged handler then shows the matching control.
        optFillter.Value = IIf(_AP.IsLocation, 2, 1)
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        'Menu -> Tạo SessionID -> Lưu dữ liệu vào Sessin
        'Run Store Procedure
        'Run Menu
        If opt1.Checked Then grbLocation.Tag = "%" Else grbLocation.Tag = txtLocationID.Text

        Dim _FR As New Libs.JS_MenuRun
        With _FR
            ' ReportID joins three option values as text after the menu ID. For example, group 3,
            ' quantity option 1 and filter 2 give MenuID & ".312".
            .ReportID = MenuID & "." & optGroup.Value.ToString & optQty.Value & optFillter.Value.ToString
            .ModuleID = "IV"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ItemID = CF_ItemList1.Text
            ' With filter 2 the location value travels in ColorID, so the procedure's @ColorID
            ' receives either a location or a color.
            .ColorID = IIf(optFillter.Value = 2, grbLocation.Tag, CF_ColorList1.Text)
            .iData = JS_iData1.Value
            .IsItemSize = CF_ColorList1.IsSize
            .ItemSize1 = CF_ColorList1.ItemSize1
            .ItemSize2 = CF_ColorList1.ItemSize2
            .iOption = optGroup.Value
            .OptionText = AP_BranchSelect1.TextSelected
            .CanPrt = CanPrt
        End With
        ' Each selector stores its choices keyed by the session ID for the procedure to read.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_AccountSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_StoreSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Exit Sub
        If RunSP(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
    End Sub

    Public Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        ' The query reads a table named with the same output name passed as @OutputName, so both
        ' must stay in step.
        _FR.SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_IV_tmpColorSizeCard]"
        RunSP = False
        Dim Cmd As New SqlClient.SqlCommand
        Dim Cnn As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN)
        Try
            Cnn.Open()
            With Cmd
                .Connection = Cnn
                ' Zero removes the command timeout, so long reports are not cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_rptColorSizeCard"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)

                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@ColorID", _FR.ColorID)

                .Parameters.AddWithValue("@IsSize", _FR.IsItemSize)
                .Parameters.AddWithValue("@ItemSize1", _FR.ItemSize1)
                .Parameters.AddWithValue("@ItemSize2", _FR.ItemSize2)

                .Parameters.AddWithValue("@iDetail", optFillter.Value)
                .Parameters.AddWithValue("@iGroup", optGroup.Value)
                .Parameters.AddWithValue("@iData", _FR.iData)

                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            ' The error is shown and the function returns False, which stops the report display in
            ' the print handler.
            Call Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Cnn.Close()
            Cnn.Dispose()
            Cmd.Dispose()
        End Try
    End Function

    Private Sub optFillter_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles optFillter.ValueChanged
        CF_ColorList1.Visible = IIf(optFillter.Value = 2, False, True)
        grbLocation.Visible = IIf(optFillter.Value = 2, True, False)
    End Sub

End Class
