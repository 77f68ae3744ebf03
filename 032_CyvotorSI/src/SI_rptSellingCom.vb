' Gathers report filters from the form, runs a stored procedure for them, and then opens the
' report through MenuFR. Loading the form fills the filter lists and enables printing. A print
' click builds a JS_MenuRun from the filters and saves the branch and item-group selections under
' its SessionID. If both saves succeed, it calls RunSP, and the report opens only when RunSP
' returns True.
Imports Cyvotor.Libs
Imports Cyvotor.ALL.Subs
Imports Cyvotor.FR
Imports System.Data.SqlClient

Public Class SI_rptSellingCom

#Region "Khai bao"

#End Region

#Region "Form event"

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 1)
        CF_SalesList1.Data(1, 3)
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
            .ObjectID = CF_ObjectList1.Text
            .SaleManID = CF_SalesList1.Text
            .ItemID = CF_ItemList1.Text
            ' CByte throws if the value is outside 0 to 255, which stops the print before anything
            ' is saved.
            .iData = CByte(JS_iData1.Value)
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & _
                            CF_SalesList1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' The table name is built from JS_OutputName, the same value RunSP passes as
            ' @OutputName, so the report reads the table named for this output.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_SI_tmpSellingCom]"
        End With

        ' If either selection fails to save, the method exits before the procedure runs.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_ItemGrpSelect1.SaveN(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

#End Region

#Region "Function"

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim _Cmd As New SqlCommand
        Dim _Cnn As New SqlConnection(AP_Code.CNN)
        Try
            _Cnn.Open()
            With _Cmd
                ' A timeout of 0 lets the procedure run with no time limit.
                .Connection = _Cnn : .CommandTimeout = 0
                .Parameters.Clear() : .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptSellingCom"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@SaleManID", _FR.SaleManID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' This runs on success and on failure, so the connection and command are always
            ' released.
            _Cnn.Close() : _Cnn.Dispose() : _Cmd.Dispose()
        End Try
    End Function

#End Region

End Class
