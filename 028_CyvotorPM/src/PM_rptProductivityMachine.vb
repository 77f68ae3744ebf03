' Builds the productivity-by-machine report from the period, branch, machine, item-group and item
' filters on this form. On Print, the filters are gathered into a JS_MenuRun. The branch and
' item-group selections are saved under its SessionID, and RunSP executes the stored procedure.
' Only when all three steps succeed is the report opened over the output table.
Imports Cyvotor.ALL
Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports System.Data.SqlClient
Imports Cyvotor.Libs.Common

''' <summary>
''' Báo cáo Đánh giá năng suất chạy máy
''' </summary>
Public Class PM_rptProductivityMachine

#Region "Form Events"
#Region "Variables Declaration"
#Region "Handles"
#End Region
#End Region

#Region "Form - Constructor/Destructor"

#End Region

#Region "Form Load"
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_MachineList1.Data("")
        CF_ItemList1.Data(0)
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
#End Region

#Region "ActionBar Events"

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim FR As New JS_MenuRun
        With FR
            .ModuleID = "PM"
            .ReportID = MenuID
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .EntryID = CF_MachineList1.Text
            .ItemID = CF_ItemList1.Text
            ' The option text is the four selectors' TextSelected values joined in the order
            ' branch, machine, item group, item.
            .OptionText = AP_BranchSelect1.TextSelected + CF_MachineList1.TextSelected + CF_ItemGrpSelect1.TextSelected + CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' The table name is "z" plus JS_OutputName plus a fixed suffix, and RunSP passes the
            ' same JS_OutputName as @OutputName, so the two must stay in step.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_PM_tmpProductivityMachine]"
        End With

        ' Both saves are keyed by FR.SessionID, the same value later sent as @SessionID. If either
        ' save returns False, the procedure and report are skipped.
        If Not AP_BranchSelect1.Save(FR.SessionID) Then
            Exit Sub
        End If

        If Not CF_ItemGrpSelect1.SaveN(FR.SessionID) Then
            Exit Sub
        End If

        'Thực thi SP
        If Not RunSP(FR) Then
            Exit Sub
        End If

        MenuFR.JS_MenuFR(FR)
    End Sub

#End Region

#Region "Funtions"

    Public Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim nRet As Boolean = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A timeout of zero lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_rptProductivityMachine"

                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@MachineID", _FR.EntryID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()

            End With
            ' This is reached only if ExecuteNonQuery returns without throwing. Any exception
            ' shows its message and leaves the result False.
            nRet = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' This runs on success and failure alike, so the connection is always closed and
            ' released.
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try

        Return nRet
    End Function

#End Region
#End Region
End Class
