' Builds a selling-return report from the filters chosen on the form. Loading the form fills the
' period, object, salesman and item selectors and enables printing. On print, the filter values
' are gathered into one JS_MenuRun, the branch and item-group selections are saved under its
' session ID, and the SI_rptSellingReturn stored procedure is run with the same values. Only when
' that run succeeds is the JS_MenuRun handed to MenuFR.JS_MenuFR, whose query reads the table
' named from JS_OutputName.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR

Public Class SI_rptSellingReturn
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 1)
        CF_SaleManID2.Data(1, 3)
        CF_ItemList1.Data(0)
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "SI"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .iData = CByte(JS_iData1.Value)
            .ObjectID = CF_ObjectList1.Text
            .SaleManID = CF_SaleManID2.Text
            .ItemID = CF_ItemList1.Text
            .iOption = CInt(optExp.Value)
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & CF_SaleManID2.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' Doubling any ] in JS_OutputName keeps the whole name inside the bracketed
            ' identifier; the procedure gets the same JS_OutputName as @OutputName.
            .SQL = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_SI_tmpSellingReturn]"
        End With
        ' Either failed save ends the print before the procedure runs, so no report is shown.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then
            Exit Sub
        End If
        If CF_ItemGrpSelect1.SaveN(_FR.SessionID) = False Then
            Exit Sub
        End If
        If RunSP(_FR) = True Then
            MenuFR.JS_MenuFR(_FR)
        End If
    End Sub
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim SQLquery As New SqlCommand
        Dim SQLconnect As New SqlConnection(AP_Code.CNN())
        Try
            SQLconnect.Open()
            With SQLquery
                .Connection = SQLconnect
                ' Zero removes the command timeout, so a long report run waits until the procedure
                ' finishes.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptSellingReturn"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@SaleManID", _FR.SaleManID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SQLconnect.Close()
            SQLconnect.Dispose()
            SQLquery.Dispose()
        End Try
    End Function
End Class
