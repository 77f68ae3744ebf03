' Builds and prints a selling-detail report. On load it fills the filter pickers and enables
' printing. On print it gathers the chosen filters into a JS_MenuRun and saves the branch and
' item-group selections under the session id. It then runs the SI_rptSellingDetail stored
' procedure and, only if that succeeds, passes the run to MenuFR. MenuFR reads from a table whose
' name embeds JS_OutputName, the same value sent to the procedure.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR
Imports System.Data.SqlClient

Public Class SI_rptSellingDetail
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
            .ObjectID = CF_ObjectList1.Text
            .SaleManID = CF_SaleManID2.Text
            .ItemID = CF_ItemList1.Text
            .iData = JS_iData1.Value
            .iOption = optExp.Value

            ' The caption joins the five pickers' selected text in this order, including the item
            ' group, which has no field of its own here.
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & _
                            CF_SaleManID2.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_SI_tmpSellingDetail]"
        End With

        ' Both selections must be stored under the session id before the procedure runs; if either
        ' save fails, printing stops and the procedure is never called.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Exit Sub

        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False

        Dim cmd As New SqlCommand
        Dim cn As New SqlConnection(AP_Code.CNN)
        Try
            cn.Open()
            With cmd
                .Connection = cn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptSellingDetail"


                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@SaleManID", _FR.SaleManID)
                ' When iPri is 2, the current user's id is passed; every other privilege level
                ' passes "%".
                .Parameters.AddWithValue("@UserID", IIf(iPri = 2, JS_UserID, "%"))
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)

                .ExecuteNonQuery()
            End With
            ' This is reached only if ExecuteNonQuery raises no exception; otherwise the message
            ' is shown and False is returned, so no report opens.
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and failure alike, so the connection and command are always
            ' released.
            cn.Close()
            cn.Dispose()
            cmd.Dispose()
        End Try
    End Function
End Class
