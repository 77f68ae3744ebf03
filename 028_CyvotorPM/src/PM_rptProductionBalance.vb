' Prints a production balance report from filters picked on this form. Loading fills the filter
' lists and enables printing. A print click collects the filters into a JS_MenuRun and saves the
' branch and item-group choices under its SessionID. It then runs a stored procedure that fills a
' temporary table, and only when that succeeds does it open the report over the table.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports System.Data
Imports System.Data.SqlClient

Public Class PM_rptProductionBalance
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_ItemList1.Data(0)
        AP_UserList1.Data("(IsGroup=0)")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ModuleID = "PM"
            ' The detail option picks the report variant, so a MenuID of "M" with optDetail at 1
            ' gives "M.1".
            .ReportID = MenuID & "." & optDetail.Value.ToString
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .CreatorID = AP_UserList1.Text
            .ItemID = CF_ItemList1.Text
            .iOption = optFillter.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & AP_UserList1.TextSelected & AP_ListSO1.TextSelected & AP_ListPM1.TextSelected
            .CanPrt = CanPrt
            ' The table name uses the same JS_OutputName passed to the procedure as @OutputName,
            ' so the report reads the table the procedure writes.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_PM_tmpProductionBalance]"

        End With


        ' Both selections are saved under SessionID before the procedure runs; if either save
        ' returns False, nothing is run or printed.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_ItemGrpSelect1.SaveN(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) Then Call MenuFR.JS_MenuFR(_FR)
    End Sub

    ''' <summary>
    ''' Returns True only when the procedure finishes without an exception; any error is shown to
    ''' the user and gives False.
    ''' </summary>
    Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim Results As Boolean = False
        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A timeout of 0 makes the command wait without limit for a long report build.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_rptProductionBalance"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                ' The sales order and PM filters are read straight from their list controls,
                ' because JS_MenuRun carries no field for them.
                .Parameters.AddWithValue("@SOID", AP_ListSO1.Text)
                .Parameters.AddWithValue("@PMID", AP_ListPM1.Text)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iFillter", optFillter.Value)
                .Parameters.AddWithValue("@iDetailF", optDetail.Value)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)

                .ExecuteNonQuery()
            End With
            Results = True
        Catch ex As Exception
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and failure alike, so the connection and command are released either
            ' way.
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return Results
    End Function
End Class
