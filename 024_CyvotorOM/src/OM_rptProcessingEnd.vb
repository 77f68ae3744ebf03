' Builds and shows the processing-end report. On load, the period, object and item filters get
' their initial data and printing is enabled. On Print, the filter values go into a JS_MenuRun,
' and the branch and item-group selections are saved under the session ID. RunSP then calls the
' OM_rptProcessingEnd stored procedure. Only if every step succeeds does MenuFR show the report,
' whose SQL reads a table named from the same output name.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports Cyvotor.ALL
Imports System.Data.SqlClient

Public Class OM_rptProcessingEnd
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_ItemList1.Data(0)
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
#Region "Action Bar"
#Region "Print"

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim FR As New JS_MenuRun
        With FR
            ' The report ID joins MenuID with the detail option, so with MenuID "M" and option 1
            ' it becomes "M.1".
            .ReportID = MenuID & "." & optDetail.Value.ToString
            .ModuleID = "OM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .iData = CByte(JS_iData1.Value)
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .ItemID = CF_ItemList1.Text
            .iOption = CInt(optDetail.Value)
            .CanPrt = CanPrt
            .OptionText = AP_BranchSelect1.TextSelected + CF_ObjectList1.TextSelected + CF_ItemGrpSelect1.TextSelected + CF_ItemList1.TextSelected
            ' The table name must match the @OutputName that RunSP passes, because both come from
            ' Common.JS_OutputName.
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_OM_tmpProcessingEnd]"
        End With
        'Save Branch
        If AP_BranchSelect1.Save(FR.SessionID) = False Then
            Exit Sub
        End If
        If CF_ItemGrpSelect1.SaveN(FR.SessionID) = False Then
            Exit Sub
        End If
        If RunSP(FR) = True Then MenuFR.JS_MenuFR(FR)
    End Sub
    Public Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim kq As Boolean = False
        Dim SQLCmd As New SqlCommand
        Dim SQLConn As New SqlConnection(Common.AP_Code.CNN())
        Try
            SQLConn.Open()
            With SQLCmd
                .Connection = SQLConn
                ' A timeout of 0 makes the command wait with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "OM_rptProcessingEnd"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iDetail", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            kq = True
        Catch ex As Exception
            ' The error is shown and not rethrown, so kq stays False and the caller skips the
            ' report.
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The Finally block closes the connection and frees both objects on success or
            ' failure.
            SQLConn.Close()
            SQLConn.Dispose()
            SQLCmd.Dispose()
        End Try
        Return kq
    End Function
#End Region
#End Region

End Class
