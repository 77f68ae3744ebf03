Imports Cyvotor.Libs
Imports Cyvotor.ALL
Imports Cyvotor.FR
Imports System.Data.SqlClient

''' <summary>
''' The costing reports of MenuMZ on the pattern of MZ_rptBomCost: period, branch, item group, item and data
''' layer. As for MZ_rptBomCost, the procedure is named after the report (MZ_rptXxx) and fills the table
''' z&lt;OutputName&gt;_MZ_tmpXxx that the report then reads.
''' </summary>
Public Class MZ_rptCost
    ''' <summary>
    ''' The name comes from the runtime type, so a subclass such as MZ_rptFinished runs the
    ''' procedure MZ_rptFinished; renaming a subclass changes the procedure it calls.
    ''' </summary>
    Private ReadOnly Property SPName As String
        Get
            Return Me.GetType.Name
        End Get
    End Property
    Private ReadOnly Property TmpName As String
        Get
            ' E.g. MZ_rptFinished becomes MZ_tmpFinished, so the report reads
            ' [z<OutputName>_MZ_tmpFinished].
            Return Replace(SPName, "MZ_rpt", "MZ_tmp")
        End Get
    End Property

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ItemList1.Data(0)
        Status = 1
        ' Print is the only action this screen offers.
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "MZ"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            ' Only the item list goes to the procedure as a value; the item group is passed
            ' through the session key.
            .ItemID = CF_ItemList1.Text
            .iData = CByte(JS_iData1.Value)
            ' The branch, item group and item captions are joined with no separator.
            .OptionText = AP_BranchSelect1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' JS_OutputName builds this table name and is also passed as @OutputName, so the two
            ' must agree.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_" & TmpName & "]"
        End With
        ' The procedure reads the branch and item-group choices saved under the SessionID.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        ' Item groups are saved with SaveN and branches with Save; if either fails, the procedure
        ' is not run and no report opens.
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Exit Sub
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

    ''' <summary>
    ''' Returns True only once ExecuteNonQuery completes; any exception is shown and the result
    ''' stays False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim Cmm As New SqlCommand
        Dim Cnn As New SqlConnection(AP_Code.CNN())
        Try
            Cnn.Open()
            With Cmm
                .Connection = Cnn
                ' A timeout of 0 puts no time limit on the procedure.
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .CommandText = SPName
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                ' Only the end period (PeriodID2) is sent; PeriodID1 and the dates set on _FR are
                ' not passed.
                .Parameters.AddWithValue("@PeriodID", _FR.PeriodID2)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are released on success and on failure alike.
            Cnn.Close() : Cnn.Dispose() : Cmm.Dispose()
        End Try
    End Function
End Class
