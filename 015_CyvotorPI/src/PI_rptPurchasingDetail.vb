' Collects filters for a detailed purchasing report, stores the multi-select filters under the
' form's session, runs a stored procedure, and then opens the report. On load the filter controls
' are filled. Print copies the filters into a JS_MenuRun object and saves the branch, item group,
' store and account selections. RunSP then executes the procedure, and the report is shown only if
' that call succeeds.
#Region "Imports"
Imports System.Data.SqlClient
Imports Cyvotor.FR
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common

#End Region

''' -----------------------------------------------------------------------------
''' Project	 : Cyvotor.PI
''' Class	 : PI_rptPurchasingDetail
''' 
''' -----------------------------------------------------------------------------
''' <summary>
''' Bảng kê mua hàng chi tiết
''' </summary>
''' <remarks>
''' </remarks>
''' -----------------------------------------------------------------------------
Public Class PI_rptPurchasingDetail
    Inherits JS_Form

#Region "Các thủ tục sự kiện trên Form"

    
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 2)
        CF_ItemList1.Data(0)
        CF_AccountSelect1.CFID = "AccountID"
        ' Limits the account picker to rows where IsInv is 1.
        CF_AccountSelect1.SQLFillter = "(IsInv=1)"
        Status = 1
        JS_ActionBar1.PrintEnable = True

    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick

        Dim _FR As New JS_MenuRun

        With _FR
            .ReportID = MenuID
            .ModuleID = "PI"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .ItemID = CF_ItemList1.Text
            .iData = CByte(JS_iData1.Value)
            ' Joins the selected-filter captions in a fixed order: branch, object, store, account,
            ' item group, item.
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & CF_StoreSelect1.TextSelected & _
                        CF_AccountSelect1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' The table name is built from JS_OutputName, which RunSP also passes as @OutputName,
            ' so the report reads the table for that same name.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_PI_tmpPurchasingDetail]"
        End With

        ' Stops at the first failed save, before the procedure runs. RunSP passes only SessionID
        ' for these four selections, so they must be saved first.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Exit Sub
        If Not CF_StoreSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_AccountSelect1.Save(_FR.SessionID) Then Exit Sub

        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)

    End Sub

#End Region

#Region "Các hàm dùng chung"


    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean

        Dim SQLcmd As New SqlCommand
        Dim SQLcnn As New SqlConnection(AP_Code.CNN)

        ' Stays False unless ExecuteNonQuery completes. Errors are shown to the user, not
        ' rethrown.
        RunSP = False

        Try
            SQLcnn.Open()
            With SQLcmd
                .Connection = SQLcnn
                ' A timeout of 0 lets the procedure run without an ADO.NET time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PI_rptPurchasingDetail"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs whether or not the call failed, so the connection is always released.
            SQLcnn.Close()
            SQLcnn.Dispose()
            SQLcmd.Dispose()
        End Try

    End Function

#End Region

End Class
