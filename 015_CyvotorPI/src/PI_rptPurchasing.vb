Imports System.Data.SqlClient
Imports Cyvotor.FR
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common

''' <summary>
''' Report parameters of the purchasing reports of MenuPI, on the pattern of PI_rptPurchasingDetail: period,
''' branches, vendor, buyer, creator, item groups, item and data layer. Each report sets SPName, the procedure
''' that fills [z(OutputName)_PI_tmp(name after "PI_rpt")] for the report, and hides the choices it does not use.
''' </summary>
Public Class PI_rptPurchasing
    ''' <summary>
    ''' Set by each report's constructor. Its text after the first six characters names the result
    ''' table: "PI_rptPurchasingSum" gives [z…_PI_tmpPurchasingSum].
    ''' </summary>
    Protected SPName As String = ""

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        ' The two object lists are filled with different arguments; the second one feeds
        ' EmployeeID, which is sent as @BuymanID.
        CF_ObjectList1.Data(1, 2)
        CF_ObjectList2.Data(1, 3)
        AP_UserList1.Data("(IsGroup=0)")
        CF_ItemList1.Data(0)
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    ''' <summary>
    ''' Runs in a fixed order: fill the run settings, save branches and item groups under SessionID,
    ''' run SPName, and only then open the report. Any step that fails stops the ones after it.
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "PI"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .EmployeeID = CF_ObjectList2.Text
            .CreatorID = AP_UserList1.Text
            .ItemID = CF_ItemList1.Text
            .iData = CByte(JS_iData1.Value)
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & CF_ObjectList2.TextSelected & _
                          AP_UserList1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' Doubling "]" keeps the output name inside the bracketed table name.
            .SQL = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_PI_tmp" & Mid(SPName, 7) & "]"
        End With
        ' Branches and item groups reach the procedure through @SessionID.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Exit Sub
        ' The report opens only after the procedure has filled the table it reads.
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

    ''' <summary>
    ''' Returns False after showing the error if opening the connection or running the procedure
    ''' throws. The connection is closed in either case. Period IDs and OptionText are not sent;
    ''' only the two dates are.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim SQLcmd As New SqlCommand
        Dim SQLcnn As New SqlConnection(AP_Code.CNN)
        RunSP = False
        Try
            SQLcnn.Open()
            With SQLcmd
                .Connection = SQLcnn
                ' A timeout of 0 lets a long report run with no time limit.
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .CommandText = SPName
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@BuymanID", _FR.EmployeeID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SQLcnn.Close()
            SQLcnn.Dispose()
            SQLcmd.Dispose()
        End Try
    End Function
End Class
