' Gathers report filters, has a stored procedure fill an output table, then opens the report from
' that table. Load fills the filter lists and enables printing. The print click copies the filters
' into a JS_MenuRun and saves the branch and item-group choices under its session ID. It then
' calls RunSP and shows the report only if RunSP returns True.
Imports Cyvotor.ALL
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient
Imports Cyvotor.FR
Imports System.Windows.Forms

Public Class PM_rptProductionSOP
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_ItemList1.Data(0)
        AP_UserList2.Data("(IsGroup=0)")

        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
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
            .CreatorID = AP_UserList2.Text

            .ItemID = CF_ItemList1.Text
            .iOption = optSO.Value
            ' The selected-text descriptions of each filter are joined in a fixed order with no
            ' separator added here.
            .OptionText = AP_BranchSelect1.TextSelected + CF_ObjectList1.TextSelected + AP_UserList2.TextSelected + CF_ItemGrpSelect1.TextSelected + CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' The table name uses the same JS_OutputName that RunSP passes as @OutputName, so the
            ' report reads whatever the procedure wrote under that name.
            .SQL = "SELECT * FROM [z" + Common.JS_OutputName + "_PM_tmpProductionSOP]"
        End With

        ' Either save failing stops the print before the procedure runs.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Exit Sub
        If RunSP(_FR) Then
            MenuFR.JS_MenuFR(_FR)
        End If
    End Sub

    Public Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _Ok As Boolean
        Dim CMD As New SqlCommand
        Dim CNN As New SqlConnection(Common.AP_Code.CNN())

        Try
            CNN.Open()
            With CMD
                .Connection = CNN
                ' A timeout of zero lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_rptProductionSOP"

                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@SOID", _FR.EntryID)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)

                .ExecuteNonQuery()
            End With

            ' This line is reached only if ExecuteNonQuery did not throw. On an error _Ok keeps
            ' its default False, so the caller skips the report.
            _Ok = True

        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The Finally block releases the connection and command on both success and failure.
            CNN.Close()
            CNN.Dispose()
            CMD.Dispose()
        End Try

        Return _Ok

    End Function


End Class
