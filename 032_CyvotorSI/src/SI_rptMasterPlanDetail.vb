' Runs a master-plan detail report. Loading the form sets up the period, customer and object
' pickers and enables printing. A print click copies the chosen filters into a JS_MenuRun object
' and saves the branch selection under its session ID. It then runs the SI_rptMasterPlanDetail
' stored procedure, and only when that succeeds passes the object to MenuFR.JS_MenuFR. Both report
' queries and the @OutputName parameter share JS_OutputName.
Imports Cyvotor.Libs, Cyvotor.Libs.Subs, Cyvotor.Libs.Common
Imports Cyvotor.FR.MenuFR
Imports System.Data.SqlClient

Public Class SI_rptMasterPlanDetail

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_CusObjectList.Data(1, 1)
        CF_ObjectList1.Data(1, 0)
        Me.Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _frmMenuRun As New JS_MenuRun
        With _frmMenuRun
            .ReportID = MenuID
            .ModuleID = "SI"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_CusObjectList.Text
            .ExecutorID = CF_ObjectList1.Text
            .EntryID = AP_ListSO1.Text
            .iOption = optOption.Value
            ' The selected texts are joined with no separator between them.
            .OptionText = AP_BranchSelect1.TextSelected & CF_CusObjectList.TextSelected & CF_ObjectList1.TextSelected & AP_ListSO1.TextSelected
            .CanPrt = CanPrt
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_SI_tmpMasterPlanDetail]"
            .SQL1 = "SELECT * FROM [z" & JS_OutputName & "_SI_tmpMasterPlanDetail1]"
        End With

        ' If the branch selection cannot be saved for this session, printing stops here and the
        ' procedure does not run.
        If AP_BranchSelect1.Save(_frmMenuRun.SessionID) = False Then Exit Sub
        If RunSP(_frmMenuRun) Then MenuFR.JS_MenuFR(_frmMenuRun)

    End Sub

    Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _Return As Boolean = False
        Dim _SQLCommand As SqlCommand = New SqlCommand
        Dim _SQLConnect As SqlConnection = New SqlConnection(AP_Code.CNN)
        Try
            _SQLConnect.Open()
            With _SQLCommand
                ' A CommandTimeout of 0 lets the procedure run with no time limit.
                .Connection = _SQLConnect : .CommandTimeout = 0 : .Parameters.Clear() : .CommandType = CommandType.StoredProcedure : .CommandText = "SI_rptMasterPlanDetail"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@SOID", _FR.EntryID)
                .Parameters.AddWithValue("@CustomerID", _FR.ObjectID)
                ' The customer list's value (ObjectID) feeds @CustomerID, while the executor
                ' list's value feeds @ObjectID.
                .Parameters.AddWithValue("@ObjectID", _FR.ExecutorID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            _Return = True
        Catch Err As Exception
            ' Any failure is shown to the user, and _Return stays False, so the print handler does
            ' not open the report.
            JS_sErrShow(Err.Message, "Thông báo lỗi ...")
        Finally
            _SQLConnect.Close() : _SQLConnect.Dispose()
            _SQLCommand.Dispose()
        End Try
        Return _Return
    End Function

    Private Sub optOption_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles optOption.ValueChanged
        ' Option value 1 disables the period picker, and any other value enables it.
        AP_PeriodDate1.Enabled = IIf(optOption.Value = 1, False, True)
    End Sub

End Class
