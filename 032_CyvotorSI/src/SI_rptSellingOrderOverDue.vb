' Form that runs the overdue selling order report. On load it fills the period, object, item and
' user pickers and enables printing. The print handler builds a JS_MenuRun request from the picker
' values and saves the branch and item-group selections under the session ID. It then calls RunSP
' to execute the stored procedure, and opens the report only if the procedure succeeds.
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports Cyvotor.ALL

Public Class SI_rptSellingOrderOverDue
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.AP_PeriodDate1.Data("")
        Me.CF_ObjectList1.Data(1, 1)
        Me.CF_ItemList1.Data(0)
        ' The user picker gets the filter "(IsGroup=0)", which leaves out group entries.
        Me.AP_UserList1.Data("(IsGroup=0)")

        Me.Status = 1
        Me.JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun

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

            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & AP_UserList1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected

            .CanPrt = CanPrt
            ' The table name embeds Common.JS_OutputName, the same value RunSP passes as
            ' @OutputName, so the report reads the table named for this output. Only rows with
            ' IsOverDue=1 are shown.
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_SI_tmpSellingOrderDue] WHERE (IsOverDue=1)"
        End With

        ' If either save fails, the procedure never runs. The saved selections are keyed by the
        ' same SessionID that RunSP passes as @SessionID.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Exit Sub
        If RunSP(_FR) Then
            MenuFR.JS_MenuFR(_FR)
        End If
    End Sub

    Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        ' The function stays False unless ExecuteNonQuery completes without throwing.
        RunSP = False
        Dim _Command As New SqlCommand
        Dim _Connect As New SqlConnection(Common.AP_Code.CNN)

        Try
            _Connect.Open()
            With _Command
                .Connection = _Connect
                ' A timeout of 0 removes the limit, so a long report run is not cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptSellingOrderDue"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                ' Only the period end date goes to the procedure, as its single @Date cutoff.
                .Parameters.AddWithValue("@Date", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            Return True

        Catch ex As Exception
            ' The error is shown to the user and the function returns False. The Finally block
            ' then closes and disposes the connection and command on both the success and the
            ' failure path.
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Connect.Close()
            _Connect.Dispose()
            _Command.Dispose()
        End Try
    End Function

End Class
