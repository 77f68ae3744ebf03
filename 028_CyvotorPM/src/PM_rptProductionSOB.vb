' Fills the filter controls of a production report, gathers the chosen values into a JS_MenuRun
' when Print is clicked, runs a stored procedure with them, and opens the report only if the
' procedure succeeds. Branch and item-group selections are saved under the same session ID before
' the procedure runs. If either save fails, printing stops.
Imports Cyvotor.Libs
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.ALL
Imports Cyvotor.CZ
Imports Cyvotor.FR

Public Class PM_rptProductionSOB
    ''' <summary>
    ''' The user list is filtered with "(IsGroup=0)", and printing is enabled only after every list
    ''' is loaded.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")

        CF_ObjectList1.Data(1, 0)
        CF_ItemList1.Data(0)
        AP_UserList2.Data("(IsGroup=0)")

        Status = 1
        JS_ActionBar1.PrintEnable = True

    End Sub
#Region "Xử lý báo cáo"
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
            ' Joins five controls' selected texts in this order, adding no separator.
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & AP_UserList2.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' The table name embeds JS_OutputName, which RunSP also sends as @OutputName, so the
            ' two stay in step.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_PM_tmpProductionSOB]"
        End With
        ' A False return here, or from SaveN below, ends the handler before RunSP runs.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then
            Exit Sub
        End If
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then
            Exit Sub
        End If
        If RunSP(_FR) Then
            MenuFR.JS_MenuFR(_FR)
        End If
    End Sub

    ''' <summary>
    ''' Returns True only after ExecuteNonQuery completes. On any exception it shows the message and
    ''' returns False.
    ''' </summary>
    Public Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _result As Boolean = False
        Dim _SQLCommand As New SqlCommand
        Dim _SQLConnection As New SqlConnection(AP_Code.CNN)
        Try
            _SQLConnection.Open()
            With _SQLCommand
                .Connection = _SQLConnection
                ' Zero means no timeout, so a long report run waits for the server.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_rptProductionSOB"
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
            _result = True
        Catch Ex As Exception
            JS_sErrShow(Ex.Message, "Thông báo lỗi ...")
        Finally
            _SQLConnection.Close()
            _SQLConnection.Dispose()
            _SQLCommand.Dispose()
        End Try
        Return _result
    End Function
#End Region


End Class
