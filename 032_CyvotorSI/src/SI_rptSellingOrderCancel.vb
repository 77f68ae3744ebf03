' Builds the selling order cancel report. On print, the form's filter controls are copied into a
' JS_MenuRun, the branch and item group selections are saved under the session ID, and RunSP
' executes the SI_rptSellingOrderCancel procedure with the remaining filters. Only if that
' succeeds does the viewer open, reading the table named from the same output name.
Imports Cyvotor.Libs
Public Class SI_rptSellingOrderCancel

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AP_PeriodDate1.Data("")
        Me.CF_ObjectList1.Data(1, 1)
        Me.CF_ItemList1.Data(0)
        Me.AP_UserList1.Data("(IsGroup=0)")
        Me.Status = 1
        Me.JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = Me.MenuID
            .ModuleID = "SI"
            .SessionID = Me.RowID
            .PeriodID1 = Me.AP_PeriodDate1.PeriodID1
            .PeriodID2 = Me.AP_PeriodDate1.PeriodID2
            .Date1 = Me.AP_PeriodDate1.Date1
            .Date2 = Me.AP_PeriodDate1.Date2
            .BranchID = Me.AP_BranchSelect1.Text
            .ObjectID = Me.CF_ObjectList1.Text
            .ItemID = Me.CF_ItemList1.Text
            .CreatorID = Me.AP_UserList1.Text
            .iOption = 0
            ' Joins the selected text of each filter with no separator added here, so any spacing
            ' must come from the controls themselves.
            .OptionText = Me.AP_BranchSelect1.TextSelected & _
                                        Me.CF_ObjectList1.TextSelected & _
                                        Me.AP_UserList1.TextSelected & _
                                        Me.CF_ItemGrpSelect1.TextSelected & _
                                        Me.CF_ItemList1.TextSelected
            .CanPrt = Me.CanPrt
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_SI_tmpSellingOrderCancel]"
        End With
        ' Branch and item group are not sent as procedure parameters. They are saved under the
        ' session ID before the procedure runs, and a failed save cancels the print.
        If Not Me.AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not Me.CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Exit Sub
        ' The viewer opens only when RunSP returns True.
        If Me.RunSP(_FR) Then Cyvotor.FR.MenuFR.JS_MenuFR(_FR)
    End Sub

    Public Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim CmdTmp As New SqlClient.SqlCommand
        Dim Cnn As New SqlClient.SqlConnection(Common.AP_Code.CNN())
        Try
            Cnn.Open()
            With CmdTmp
                .Connection = Cnn
                ' A timeout of zero makes ADO.NET wait without limit for the procedure.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptSellingOrderCancel"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Cnn.Close()
            Cnn.Dispose()
            CmdTmp.Dispose()
        End Try
    End Function

End Class
