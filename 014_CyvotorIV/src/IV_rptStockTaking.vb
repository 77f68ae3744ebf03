' Builds a stock-taking report from the form's filter controls. On load the period, item and
' account pickers are set up. On print the selections go into a JS_MenuRun, each selector saves
' its choice under the form's RowID as session, the IV_rptStockTaking stored procedure runs, and
' MenuFR.JS_MenuFR receives the run object with the query in .SQL. A failed save or procedure call
' stops before the report is shown.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.FR

Public Class IV_rptStockTaking

    Private _AP As JS_APSetup = New JS_APSetup()

    'tải dữ liệu
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ItemList1.Data(0)
        ' The account picker offers only rows where IsInv=1.
        CF_AccountSelect1.CFID = "AccountID" : CF_AccountSelect1.SQLFillter = "(IsInv=1)"
        Me.Status = 1
        JS_ActionBar1.PrintEnable = True
        ' The quantity option appears only when _AP.IsVolQty is true.
        optQty.Visible = _AP.IsVolQty
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As JS_MenuRun = New JS_MenuRun
        With _FR
            .iOption = optQty.Value
            ' The report ID joins MenuID and the option value, so MenuID "IV10" with option 1
            ' gives "IV10.1".
            .ReportID = Me.MenuID & "." & .iOption.ToString()
            .ModuleID = "IV"
            .SessionID = Me.RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ItemID = CF_ItemList1.Text
            .iData = JS_iData1.Value
            .OptionText = AP_BranchSelect1.TextSelected + CF_AccountSelect1.TextSelected + CF_StoreSelect1.TextSelected + CF_ItemGrpSelect1.TextSelected + CF_ItemList1.TextSelected

            .CanPrt = CanPrt 'phân quyền in báo cáo

            ' The table name embeds JS_OutputName, the same value the procedure gets as
            ' @OutputName.
            .SQL = "SELECT * FROM [z" & Cyvotor.Libs.Common.JS_OutputName & "_IV_tmpStockTaking]"
        End With

        ' Branch, account, store and item-group choices reach the procedure only through what
        ' these calls store under SessionID, so they must run first. A False return ends the
        ' click.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then
            Exit Sub
        End If
        If CF_AccountSelect1.Save(_FR.SessionID) = False Then
            Exit Sub
        End If
        If CF_StoreSelect1.Save(_FR.SessionID) = False Then
            Exit Sub
        End If
        If CF_ItemGrpSelect1.SaveN(_FR.SessionID) = False Then
            Exit Sub
        End If

        If RunSP(_FR) = True Then MenuFR.JS_MenuFR(_FR)    'thực hiện SP và thực hiện báo cáo

    End Sub
    '************************************************************************************
    '*-----------------------------------------------------------------
    '* Name      :RunSP                                          
    '* Purpose   :Sinh dữ liệu ra bảng để in báo cáo             
    '* Parameters:_FR - Đối tượng để tạo báo cáo từ Store Procedure
    '* Return    :Boolean                                        
    '*-----------------------------------------------------------------
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)

        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_rptStockTaking"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                ' Only the end date is passed; Date1 and the period IDs go to the report through
                ' _FR.
                .Parameters.AddWithValue("@DateEnd", _FR.Date2)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iDetail", 0)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' Reached only when the call does not throw; otherwise the error is shown and False is
            ' returned.
            RunSP = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs whether or not the call succeeded, so the connection is released on every path.
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function
    '************************************************************************************

End Class
