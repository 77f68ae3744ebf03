Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports System.Data.SqlClient

''' <summary>
''' Balance (Trial), stock (End) or movement detail (Detail) of the goods an object holds in stores
''' of kind StoreKind, through OM_rptObjectStore&lt;Kind&gt;, which fills [z(OutputName)_OM_tmpObjectStore&lt;Kind&gt;].
''' Each menu screen of the family sets the two.
''' </summary>
Public Class OM_rptObjectStore

    ''' <summary>
    ''' ReportKind picks the stored procedure and the temp table it fills; "End" passes one date,
    ''' while other kinds pass a range.
    ''' </summary>
    Protected ReportKind As String = "End"
    Protected StoreKind As String = "(1)"

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_ItemList1.Data(0)
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    ''' <summary>
    ''' All three selections are saved under the SessionID that the procedure also receives, and any
    ''' failed save stops before the procedure runs.
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            ' The option value picks the report layout: MenuID "M" with option 2 gives ReportID
            ' "M.2".
            .ReportID = MenuID & "." & JS_Option21.Value.ToString
            .ModuleID = "OM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .iData = JS_iData1.Value
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .ItemID = CF_ItemList1.Text
            .iOption = JS_Option21.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' This reads the table the procedure fills: ReportKind "Trial" reads
            ' [z<OutputName>_OM_tmpObjectStoreTrial].
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_OM_tmpObjectStore" & ReportKind & "]"
        End With
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Exit Sub
        If Not CF_StoreSelect1.Save(_FR.SessionID) Then Exit Sub
        ' The report opens only after the procedure has run without error.
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

    ''' <summary>
    ''' RunSP returns True only when ExecuteNonQuery completes; any exception shows its message and
    ''' leaves the result False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(Common.AP_Code.CNN)
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A timeout of 0 lets the report procedure run with no time limit.
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .CommandText = "OM_rptObjectStore" & ReportKind
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                ' An End report is a stock position at one date, so only Date2 is passed, as
                ' @Date.
                If ReportKind = "End" Then
                    .Parameters.AddWithValue("@Date", _FR.Date2)
                Else
                    .Parameters.AddWithValue("@Date1", _FR.Date1)
                    .Parameters.AddWithValue("@Date2", _FR.Date2)
                End If
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iStore", StoreKind)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Finally closes and disposes the connection and command on success or failure.
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function

End Class
