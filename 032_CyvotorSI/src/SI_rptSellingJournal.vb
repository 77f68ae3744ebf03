' A report form that gathers filter choices and runs a stored procedure to build a selling-journal
' table. It then opens a report that reads that table. On print, the filters go into a JS_MenuRun
' object. The branch selection is saved under the session ID, and RunSP executes
' SI_rptSellingJournal. MenuFR.JS_MenuFR shows the report only if the procedure succeeded.
#Region "   Imports "
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Imports Cyvotor.ALL
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR.MenuFR
#End Region

#Region "   Status "
#End Region

#Region "   Note "
#End Region

Public Class SI_rptSellingJournal

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 1)
        CF_ObjectList3.Data(1, 1)
        CF_SaleManID2.Data(1, 3)
        AP_UserList1.Data("(IsGroup=0)")
        Me.Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim FR As New JS_MenuRun
        With FR
            .ReportID = Me.MenuID
            .ModuleID = "SI"
            .SessionID = Me.RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .iData = CByte(JS_iData1.Value)
            .ObjectID = CF_ObjectList1.Text
            .BankID = CF_ObjectList3.Text
            .EmployeeID = CF_SaleManID2.Text
            .CreatorID = AP_UserList1.Text
            ' The option text joins the selected text of the branch, the first object list and the
            ' salesman only; the third object list and the user list are left out.
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & CF_SaleManID2.TextSelected
            .CanPrt = CanPrt
            ' With an output name of "A", this query reads [zA_SI_tmpSellingJournal]; RunSP passes
            ' the same JS_OutputName as @OutputName, so the report reads the table that the
            ' procedure is given the name for.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_SI_tmpSellingJournal]"
        End With
        ' If the branch selection cannot be saved under this session ID, neither the procedure nor
        ' the report runs.
        If AP_BranchSelect1.Save(FR.SessionID) = False Then Exit Sub
        If RunSP(FR) Then MenuFR.JS_MenuFR(FR)
    End Sub
    ''' <summary>
    ''' Returns True only when ExecuteNonQuery finishes; any exception is shown in a message and the
    ''' result stays False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim Result As Boolean = False
        Dim Cmd As New SqlClient.SqlCommand
        Dim Cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            Cnn.Open()
            With Cmd
                .Connection = Cnn
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptSellingJournal"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@CusObjectID", _FR.ObjectID)
                ' The value from CF_ObjectList3, carried in the BankID field, is sent as
                ' @InvObjectID.
                .Parameters.AddWithValue("@InvObjectID", _FR.BankID)
                .Parameters.AddWithValue("@SalesmanID", _FR.EmployeeID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            Result = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Cnn.Close()
            Cnn.Dispose()
            Cmd.Dispose()
        End Try
        Return Result
    End Function

End Class
