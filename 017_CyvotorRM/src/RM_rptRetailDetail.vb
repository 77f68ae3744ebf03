' Retail detail report form: loading prepares the period and item pickers and enables printing. On
' print, the filters are gathered into a JS_MenuRun, the branch, item group and shift selections
' are saved under the session ID, and the RM_rptRetailReport procedure is run. The report viewer
' opens only if every save and the procedure succeed.
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Imports Cyvotor.FR

Public Class RM_rptRetailDetail
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ItemList1.Data(0)
        Me.Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As JS_MenuRun
        _FR = New JS_MenuRun
        With _FR
            .ReportID = MenuID : .ModuleID = "RM" : .SessionID = RowID
            .PeriodID1 = Me.AP_PeriodDate1.PeriodID1 : .PeriodID2 = Me.AP_PeriodDate1.PeriodID2
            .Date1 = Me.AP_PeriodDate1.Date1 : .Date2 = Me.AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text : .CreatorID = AP_UserList1.Text
            .ItemID = CF_ItemList1.Text : .iData = 1
            ' The option text joins the selected captions of all five pickers, including shift and
            ' item group, which have no field of their own here.
            .OptionText = AP_BranchSelect1.TextSelected + AP_UserList1.TextSelected + HR_ShiftSelect1.TextSelected + CF_ItemGrpSelect1.TextSelected + CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            .SQL = "SELECT * FROM [z" + JS_OutputName + "_RM_tmpRetailReport]"

        End With
        ' Branch, item group and shift reach the procedure only through what is saved under
        ' SessionID, so these saves must finish before RunSP. Any failed save stops the print.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Exit Sub
        If Not HR_ShiftSelect1.Save(_FR.SessionID) Then Exit Sub
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim CNN As SqlConnection = Nothing
        Dim CMD As New SqlCommand
        Try
            CNN = New SqlConnection(AP_Code.CNN)
            CNN.Open()
            With CMD
                ' A timeout of 0 lets the procedure run without a time limit.
                .Connection = CNN : .CommandTimeout = 0 : .Parameters.Clear() : .CommandType = CommandType.StoredProcedure
                .CommandText = "RM_rptRetailReport"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            ' RunSP stays False here, so no report is opened.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            If CNN IsNot Nothing Then CNN.Close() : CNN.Dispose()
            CMD.Dispose()
        End Try
    End Function
End Class
