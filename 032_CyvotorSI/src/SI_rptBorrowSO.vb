' Builds a report by collecting a date range, branch and object selections and an option, filling
' an output table through the SI_rptBorrowSO stored procedure, then opening that table in the
' report viewer. On load, the period, object pickers and print button are set up. On print, a
' JS_MenuRun carries every choice. The branch selection is saved under the session ID before RunSP
' runs. The viewer opens only if both the save and RunSP succeed.
Imports Cyvotor.Libs
Imports System.Windows.Forms
Imports System.Data.SqlClient


Public Class SI_rptBorrowSO

#Region "Properties"
#End Region

#Region "Class Events"

    Private Sub SI_rptBorrowSO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 1)
        Me.Status = 1
        Me.JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New Libs.JS_MenuRun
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
            .iOption = Me.JS_Option31.Value
            .OptionText = Me.AP_BranchSelect1.TextSelected & Me.CF_ObjectList1.TextSelected
            .CanPrt = CanPrt
            ' The table name comes from JS_OutputName, the same value RunSP passes as @OutputName,
            ' so the query reads what the procedure wrote.
            .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_SI_rptBorrowSO]"
        End With
        ' If saving the branch selection fails, the procedure never runs and no report opens.
        If Not Me.AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If RunSP(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
    End Sub
#End Region

#Region "Public functions"
    Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _Result As Boolean = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(Common.AP_Code.CNN)
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A timeout of zero means no limit, so a slow report blocks until the server
                ' finishes.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptBorrowSO"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With

            _Result = True

        Catch ex As Exception
            ' The error is shown and swallowed, so _Result stays False and the caller skips
            ' opening the report.
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return _Result
    End Function
#End Region

    
End Class
