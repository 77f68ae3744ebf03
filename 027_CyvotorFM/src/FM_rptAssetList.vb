' Builds a filtered asset list report. On load the group, model and asset pickers are filled with
' an empty filter and Print is enabled. Print collects the filters into a JS_MenuRun, saves the
' branch selection under the session ID, and runs the FM_rptAssetList stored procedure. The report
' opens only after both steps succeed.
#Region "Imports"
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports System.Data.SqlClient
#End Region

Public Class FM_rptAssetList
    Inherits JS_Form
#Region "Sub Form Load"
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Status = 1
        FM_AssetGrpList1.Data("")
        FM_ModelList1.Data("")
        FM_AssetList1.Data("")
        JS_ActionBar1.PrintEnable = True
    End Sub
#End Region

#Region "Sub Print"
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "FM"
            .SessionID = RowID
            .BranchID = AP_BranchSelect1.Text
            .ItemID = FM_AssetList1.Text
            .EntryID = FM_AssetGrpList1.Text
            .BankID = FM_ModelList1.Text
            ' The selected texts are joined in branch, group, model, asset order, with no
            ' separator.
            .OptionText = AP_BranchSelect1.TextSelected + FM_AssetGrpList1.TextSelected + FM_ModelList1.TextSelected + FM_AssetList1.TextSelected
            .CanPrt = CanPrt
            ' All three SELECTs use the z + JS_OutputName prefix, the same name passed to the
            ' procedure as @OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName + "_FM_tmpAssetList]"
            .SQL1 = "SELECT * FROM [z" & JS_OutputName + "_FM_tmpAssetList1]"
            .SQL2 = "SELECT * FROM [z" & JS_OutputName + "_FM_tmpAssetList2]"
        End With

        ' If the branch selection cannot be saved for this session, printing stops before the
        ' procedure runs.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub

        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)

    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim m_Sqlcommand As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)
        RunSP = False
        Try
            cnn.Open()
            With m_Sqlcommand
                .Connection = cnn
                ' A timeout of zero removes the time limit, so a long report run is not cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FM_rptAssetList"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                ' The asset group is stored in EntryID and the model in BankID, so the parameters
                ' read them back from those fields.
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
            cnn.Close()
            cnn.Dispose()
            m_Sqlcommand.Dispose()
        End Try
    End Function
#End Region

End Class
