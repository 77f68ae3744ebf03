' Collects report filters on a form and, on print, packs them into a JS_MenuRun, saves the branch
' and item-group selections under the session ID, runs a stored procedure that fills a temporary
' table, and only then opens the report over that table. Each step must succeed before the next
' one runs.
Imports Cyvotor.Libs

Public Class SI_rptSellingOrderInDue
    Private Sub Me_Load(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 1)
        CF_ItemList1.Data(0)
        AP_UserList1.Data("(IsGroup=0)")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New Cyvotor.Libs.JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "SI"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date2
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .ItemID = CF_ItemList1.Text
            .CreatorID = AP_UserList1.Text
            .iOption = 0
            ' The selected-text labels are joined with no separator, in branch, object, user,
            ' item-group, item order.
            .OptionText = AP_BranchSelect1.TextSelected & _
            CF_ObjectList1.TextSelected & _
            AP_UserList1.TextSelected & _
            CF_ItemGrpSelect1.TextSelected & _
            CF_ItemList1.TextSelected

            .CanPrt = CanPrt
            ' Doubling any ] keeps the output name inside one bracketed identifier, so an output
            ' name of ab reads from [zab_SI_tmpSellingOrderDue].
            .SQL = "SELECT * FROM [z" & Replace(Common.JS_OutputName, "]", "]]") & "_SI_tmpSellingOrderDue]"
        End With

        ' Either save returning False stops printing before the procedure runs.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If Me.CF_ItemGrpSelect1.SaveN(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) Then
            Call Cyvotor.FR.MenuFR.JS_MenuFR(_FR)

        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the procedure finishes without an exception; any error is shown to
    ''' the user and False is returned.
    ''' </summary>
    Public Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        Dim Kq As Boolean = False

        Dim SQLCom As New SqlClient.SqlCommand
        Dim SQLer As New SqlClient.SqlConnection(Common.AP_Code.CNN)
        Try
            SQLer.Open()
            With SQLCom
                .Connection = SQLer
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptSellingOrderDue"

                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                ' Only the second date of the period is passed as the cut-off date.
                .Parameters.AddWithValue("@Date", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)

                .ExecuteNonQuery()
            End With
            Kq = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and on failure, so the connection and command are always released.
            SQLer.Close() : SQLer.Dispose() : SQLCom.Dispose()
        End Try

        Return Kq
    End Function
End Class
