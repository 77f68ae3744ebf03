''' <summary>
''' Report screen that collects period, customer object, branch and sales order filters. It runs the
''' SI_rptMasterPlanSum stored procedure and then passes two SELECT queries to the report runner. On
''' load, it sets up the period and object pickers and enables printing. Printing saves the branch
''' selection under the session ID first, then runs the procedure, and shows the report only when
''' both steps succeed.
''' </summary>
Public Class SI_rptMasterPlanSum
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_CusObjectList.Data(1, 1)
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
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_CusObjectList.Text
            .EntryID = AP_ListSO1.Text
            .iOption = optOption.Value
            .OptionText = AP_BranchSelect1.TextSelected + CF_CusObjectList.TextSelected + AP_ListSO1.TextSelected
            .CanPrt = CanPrt
            ' Both table names are built from the same JS_OutputName that is passed to the
            ' procedure as @OutputName, so the report reads tables named after that output.
            .SQL = "SELECT * FROM [z" + Cyvotor.Libs.Common.JS_OutputName + "_SI_tmpMasterPlanSum]"
            .SQL1 = "SELECT * FROM [z" + Cyvotor.Libs.Common.JS_OutputName + "_SI_tmpMasterPlanSum1]"
        End With
        ' If saving the branch selection under the session ID fails, printing stops before the
        ' procedure runs.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) = True Then Cyvotor.FR.MenuFR.JS_MenuFR(_FR)
    End Sub
    Public Function RunSP(ByVal _FR As Cyvotor.Libs.JS_MenuRun) As Boolean
        Dim _Ok As Boolean = False
        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(Cyvotor.Libs.Common.AP_Code.CNN())
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A CommandTimeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptMasterPlanSum"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@SOID", _FR.EntryID)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", Cyvotor.Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' The result becomes True only when ExecuteNonQuery returns without throwing.
            ' Otherwise the error message is shown and False is returned, so no report opens.
            _Ok = True
        Catch ex As Exception
            Cyvotor.Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' This runs on success and failure alike, so the connection and command are always
            ' released.
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return _Ok
    End Function

    Private Sub optOption_ValueChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles optOption.ValueChanged
        ' Option value 1 disables the period picker and any other value enables it. Its dates are
        ' still sent to the procedure either way.
        AP_PeriodDate1.Enabled = IIf(optOption.Value = 1, False, True)

    End Sub
End Class
