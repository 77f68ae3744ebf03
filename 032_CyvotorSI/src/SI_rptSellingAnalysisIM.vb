' Runs the selling-analysis report. On load the period, object, salesman and item pickers are
' filled and printing is enabled. Print gathers the filters into a JS_MenuRun, saves the branch
' and item-group choices under the session ID, and runs a stored procedure. The report window
' opens only if every step succeeds, and it reads a table whose name is built from JS_OutputName.
#Region "Imports"
Option Explicit On 
Option Strict On

Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports Cyvotor.ALL
Imports Cyvotor.CZ
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports Microsoft.VisualBasic
#End Region

Public Class SI_rptSellingAnalysisIM

#Region "Code Module"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 1)
        CF_SaleManID2.Data(1, 3)
        CF_ItemList1.Data(0)
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR

            .ReportID = MenuID
            .ModuleID = "SI"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .SaleManID = CF_SaleManID2.Text
            .ItemID = CF_ItemList1.Text
            .iData = CByte(JS_iData1.Value)
            .OptionText = AP_BranchSelect1.TextSelected + CF_ObjectList1.TextSelected + CF_SaleManID2.TextSelected + CF_ItemGrpSelect1.TextSelected + CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' JS_OutputName also builds the table name here, and RunSP passes the same value as
            ' @OutputName.
            .SQL = "SELECT * FROM [z" & Cyvotor.Libs.Common.JS_OutputName & "_SI_tmpSellingAnalysisIM]"
        End With
        ' The branch and item-group choices are not procedure parameters. They are stored only
        ' through these saves under SessionID. If a save fails, the handler stops before the
        ' procedure runs.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_ItemGrpSelect1.SaveN(_FR.SessionID) = False Then Exit Sub
        ' The report window opens only when the procedure finishes without an exception.
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

    ''' <summary>
    ''' Returns True only after ExecuteNonQuery completes. On any exception it shows the message and
    ''' returns False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim _sp As New SqlCommand
        Dim _cnn As New SqlConnection(Cyvotor.Libs.Common.AP_Code.CNN())
        Try
            _cnn.Open()
            With _sp
                .Connection = _cnn
                ' A timeout of 0 means the command waits without limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptSellingAnalysisIM"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@SaleManID", _FR.SaleManID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", Cyvotor.Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            Cyvotor.Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' These calls run on both the success and the failure path, so the connection is
            ' always closed.
            _cnn.Close()
            _cnn.Dispose()
            _sp.Dispose()
        End Try
    End Function
#End Region

End Class
