' Runs the FM_rptPlanOverDue procedure for the chosen asset group, model, asset and end date, then
' opens the report viewer on the table it filled. The branch selection is saved under the session
' ID first, and the viewer opens only when RunSP returns True.
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.FR

' Plan over due (FMY04): the maintenance plan lines past their date at Date2, the report that the
' start page's calendar also runs (AP_frmMenu.RunFMO); the screen of FM_rptAssetOverPlan.
Public Class FM_rptPlanOverDue
    Inherits JS_Form

#Region "My Form"

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Status = 1
        FM_AssetGrpList1.Data("")
        FM_ModelList1.Data("")
        FM_AssetList1.Data("")
        AP_PeriodDate1.Data("")
        ' Date2 starts at today, so by default the report lists lines overdue as of today.
        AP_PeriodDate1.Date2 = Today
        JS_ActionBar1.PrintEnable = True
    End Sub

#End Region

#Region "Print"

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "FM"
            .SessionID = RowID
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .BranchID = AP_BranchSelect1.Text
            .ItemID = FM_AssetList1.Text
            ' JS_MenuRun fields are reused: EntryID carries the asset group, BankID the model and
            ' ItemID the asset, which RunSP sends as @AssetGrpID, @ModelID and @AssetID.
            .EntryID = FM_AssetGrpList1.Text
            .BankID = FM_ModelList1.Text

            .OptionText = AP_BranchSelect1.TextSelected + FM_AssetGrpList1.TextSelected + FM_ModelList1.TextSelected + FM_AssetList1.TextSelected
            .CanPrt = CanPrt
            ' Doubling any ] in the output name keeps it inside the bracketed table name; for a
            ' name a]b the table read is [za]]b_FM_tmpPlanOverDue].
            .SQL = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_FM_tmpPlanOverDue]"
        End With
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim _Comm As New SqlCommand
        Dim _Conn As New SqlConnection(AP_Code.CNN)
        Try
            _Conn.Open()
            With _Comm
                .Connection = _Conn
                .CommandTimeout = 0

                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FM_rptPlanOverDue"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                ' Only Date2 reaches the procedure; Date1 and the periods travel to the viewer
                ' alone.
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@AssetGrpID", _FR.EntryID)
                .Parameters.AddWithValue("@ModelID", _FR.BankID)
                .Parameters.AddWithValue("@AssetID", _FR.ItemID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Conn.Close()
            _Conn.Dispose()
            _Comm.Dispose()
        End Try
    End Function

#End Region

End Class
