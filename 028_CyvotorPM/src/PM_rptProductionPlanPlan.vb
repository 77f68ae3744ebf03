' Builds and prints a production plan report from filter controls. Load fills the period, object,
' item and user pickers, sets the start date to today and enables printing. Print copies the
' chosen filters into a JS_MenuRun and saves the branch and item-group selections under its
' session ID. It then runs the PM_rptProductionPlanPlan stored procedure and, only if that
' succeeds, passes the JS_MenuRun to FR.MenuFR.JS_MenuFR.
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.Libs


Public Class PM_rptProductionPlanPlan
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Me_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        AP_PeriodDate1.Date1 = Today
        CF_ObjectList1.Data(1, 0)
        CF_ItemList1.Data(0)
        AP_UserList1.Data("(IsGroup=0)")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(Sender As Object, e As EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "PM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .ItemID = CF_ItemList1.Text
            .CreatorID = AP_UserList1.Text
            .iOption = 0
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & AP_UserList1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' JS_OutputName also goes to the procedure as @OutputName, so this query and the
            ' procedure use the same table name prefix.
            .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_PM_tmpProductionPlanPlan]"
        End With
        ' If either selection fails to save, the handler exits before the procedure runs and no
        ' report opens.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_ItemGrpSelect1.SaveN(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR)
        End If
    End Sub
    Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _Result As Boolean = False
        Dim _SQLCommand As New SqlCommand
        Dim _SQLConnect As SqlConnection = Nothing
        Try
            _SQLConnect = New SqlConnection(Common.AP_Code.CNN)
            _SQLConnect.Open()
            With _SQLCommand
                .Connection = _SQLConnect
                ' A timeout of 0 removes the command time limit, so a long-running procedure is
                ' not cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_rptProductionPlanPlan"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@FItemID", _FR.ItemID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' Reached only if ExecuteNonQuery did not throw. Any exception is shown to the user
            ' and RunSP returns False instead.
            _Result = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection stays Nothing if its constructor threw, so it is checked before
            ' closing.
            If _SQLConnect IsNot Nothing Then
                _SQLConnect.Close()
                _SQLConnect.Dispose()
            End If
            _SQLCommand.Dispose()
        End Try
        Return _Result
    End Function
End Class
