' Builds a report from filter choices on the form. On load, the filter controls are filled. On
' print, the chosen period, branch, object, creator, item and option are copied into a JS_MenuRun,
' and the branch and item-group selections are saved under its session. RunSP then calls the
' PM_rptProductionSOF stored procedure, and only if that succeeds is the run handed to MenuFR to
' display.
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.FR

Public Class PM_rptProductionSOS

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_ItemList1.Data(0)
        AP_UserList2.Data("(IsGroup=0)")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick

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
            .iOption = grbOption.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & AP_UserList2.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = Me.CanPrt
            ' The viewer reads a table named from JS_OutputName, and the same name is passed to
            ' the procedure as @OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_PM_tmpProductionSOF]"
        End With
        ' Both selections are saved under the session before the procedure runs. If either save
        ' fails, printing stops and nothing is run.
        With AP_BranchSelect1
            If Not .Save(_FR.SessionID) Then Exit Sub
        End With
        With CF_ItemGrpSelect1
            If Not .SaveN(_FR.SessionID) Then Exit Sub
        End With


        ' The viewer opens only when RunSP returns True, meaning the procedure finished without an
        ' exception.
        If Me.RunSP(_FR) Then
            MenuFR.JS_MenuFR(_FR)
        End If
    End Sub

    Public Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim value As Boolean = False
        Dim cmd As New SqlCommand
        Dim sqlConn As SqlConnection = Nothing
        Try
            sqlConn = New SqlConnection(AP_Code.CNN())
            sqlConn.Open()
            With cmd
                .Connection = sqlConn
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_rptProductionSOF"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@SOID", _FR.EntryID)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            value = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            If sqlConn IsNot Nothing Then
                sqlConn.Close()
                sqlConn.Dispose()
            End If
            cmd.Dispose()
        End Try
        Return value
    End Function

    Private Sub opt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt2.Click, opt1.Click
        ' Copies the clicked button's Value into grbOption, which PrintClick reads as iOption.
        grbOption.Value = sender.Value
        sender.Checked = True
        ' The period picker is enabled only while opt1 is checked.
        AP_PeriodDate1.Enabled = IIf(opt1.Checked = True, True, False)

    End Sub
End Class
