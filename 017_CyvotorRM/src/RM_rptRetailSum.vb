' Runs a retail summary report form. Loading initializes the period and item pickers and enables
' printing. Printing gathers the filter choices into a JS_MenuRun object and passes its session ID
' to the branch, item-group and shift selectors' save calls. It then runs a stored procedure and
' opens the report viewer only if that procedure succeeded.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR.MenuFR

Public Class RM_rptRetailSum
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ItemList1.Data(0)

        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun

        With _FR
            .ReportID = MenuID
            .ModuleID = "RM"
            .SessionID = RowID

            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .CreatorID = AP_UserList1.Text
            .ItemID = CF_ItemList1.Text

            .iData = 1

            ' Joins the display text of all five selectors, including shift and item group, which
            ' are not passed as separate fields.
            .OptionText = AP_BranchSelect1.TextSelected & _
                AP_UserList1.TextSelected & _
                HC_ShiftSelect1.TextSelected & _
                CF_ItemGrpSelect1.TextSelected & _
                CF_ItemList1.TextSelected

            .CanPrt = CanPrt

            ' Uses the same JS_OutputName that RunSP passes as @OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_RM_tmpRetailReport]"
        End With

        ' If any save fails, the method exits before the procedure runs, so nothing is printed.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Exit Sub
        If Not HC_ShiftSelect1.Save(_FR.SessionID) Then Exit Sub

        If RunSP(_FR) Then
            Cyvotor.FR.MenuFR.JS_MenuFR(_FR)
        End If

    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        ' Stays False unless ExecuteNonQuery completes; an exception's message goes to JS_sErrShow
        ' instead.
        RunSP = False
        Dim cmd As SqlCommand = New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A timeout of 0 lets the command wait without limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure

                .CommandText = "RM_rptRetailReport"

                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)

                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)

                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs whether or not the command succeeded, so the connection is always closed.
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function
End Class
