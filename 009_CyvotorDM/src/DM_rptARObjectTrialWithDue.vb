Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.FR
Imports System.Data.SqlClient

Public Class DM_rptARObjectTrialWithDue
    Inherits JS_Form

#Region "Sub & Function"
    ''' <summary>
    ''' Prepares the filters before any print: the account selector only offers rows matching the
    ''' SQL condition below, and the period's end date defaults to today.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_AccountSelect1.CFID = "AccountID"
        CF_AccountSelect1.SQLFillter = "(IsDebt=1) AND (AccountID LIKE '1%')"
        Me.Status = 1
        JS_ActionBar1.PrintEnable = True
        AP_PeriodDate1.Date2 = Today
    End Sub
#End Region

#Region "System Events"
    ''' <summary>
    ''' Print builds one JS_MenuRun from the form, saves the branch and account selections, runs the
    ''' procedure that fills the output table, and only then opens the report; any earlier step that
    ''' fails ends the print.
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun

        With _FR
            .ReportID = MenuID
            .ModuleID = "DM"
            ' RowID is the key shared by the saved selections and the procedure's @SessionID.
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2

            ' Year2 carries the overdue-day interval (7 to 360, default 30); RunSP sends it as
            ' @iDay.
            .Year2 = nudiDay.Value
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .iData = JS_iData1.Value
            .iOption = JS_Option31.Value
            ' The three selected texts are joined with no separator: branch first, then account,
            ' then object.
            .OptionText = AP_BranchSelect1.TextSelected + CF_AccountSelect1.TextSelected + CF_ObjectList1.TextSelected

            ' Must name the same table the procedure fills through @OutputName.
            .SQL = "SELECT * FROM [z" + JS_OutputName + "_DM_tmpARObjectTrialWithDue]"
            .CanPrt = CanPrt
        End With

        ' RunSP passes no branch or account parameter, so both selections are saved under this
        ' SessionID before the procedure runs. A failed save stops the print.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_AccountSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If Not RunSP(_FR) Then Exit Sub

        MenuFR.JS_MenuFR(_FR)
    End Sub
#End Region

#Region "Stored Procedures"
    ''' <summary>
    ''' Returns True only when the procedure finishes without an exception; any failure while
    ''' opening or executing is shown to the user and returns False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim sSQLPrn As Boolean = False
        Dim oCmd As New SqlCommand
        Dim oCNN As New SqlConnection(AP_Code.CNN)
        Try
            oCNN.Open()
            With oCmd
                .Connection = oCNN
                ' Zero means no time limit, so a long report is never cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "DM_rptARObjectTrialWithDue"

                ' Values are added with AddWithValue, so their SQL types follow the .NET values,
                ' and each name must match a parameter of the procedure.
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@iDay", _FR.Year2)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With

            ' Reached only after ExecuteNonQuery returns, so a failure at any earlier step leaves
            ' the result False.
            sSQLPrn = True

        Catch ex As Exception
            JS_sErrShow(ex.Message(), "Thông báo lỗi ...")
        Finally
            ' The Finally block closes and disposes the connection and the command on both the
            ' success path and the error path.
            oCNN.Close()
            oCNN.Dispose()
            oCmd.Dispose()
        End Try

        Return sSQLPrn
    End Function
#End Region
End Class
