' Builds and prints the import/export report. On load it initialises the period, item and object
' pickers and enables printing. On print it fills a JS_MenuRun with the chosen period, dates,
' branch, object, item and option values, saves the branch, store and item-group selections under
' the session ID, and runs the IV_rptIEImportExport procedure. Only when that call succeeds is the
' run object handed to the report viewer.
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Imports Cyvotor.ALL

Public Class IV_rptIEImportExport

    Private _AP As New JS_APSetup
    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ItemList1.Data(0)
        CF_ObjectList1.Data(1, 0)
        '------
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

  
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim FR As New Libs.JS_MenuRun
        With FR
            .ReportID = MenuID
            .ModuleID = "IV"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            '-------
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .ItemID = CF_ItemList1.Text
            .iData = JS_iData1.Value
            .Year1 = 3
            .iOption = JS_Option31.Value
            '---------------
            .OptionText = AP_BranchSelect1.TextSelected + CF_StoreSelect1.TextSelected + _
                          CF_ItemGrpSelect1.TextSelected + CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            '-----------------
            .SQL = "SELECT * FROM [z" + JS_OutputName + "_IV_tmpIEImportExport]"
        End With
        '-------------------------
        If AP_BranchSelect1.Save(FR.SessionID) = False Then Exit Sub
        If CF_StoreSelect1.Save(FR.SessionID) = False Then Exit Sub
        If CF_ItemGrpSelect1.SaveN(FR.SessionID) = False Then Exit Sub
        '--------
        If RunSP(FR) = True Then
            Cyvotor.FR.MenuFR.JS_MenuFR(FR)
        End If
    End Sub
    ''' <summary>
    ''' Returns True only if ExecuteNonQuery finishes without throwing; any exception is shown to
    ''' the user and gives False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim result As Boolean = False
        Dim Comm As New SqlClient.SqlCommand
        Dim Conn As New SqlConnection(Common.AP_Code.CNN)
        Try
            Conn.Open()
            With Comm
                .Connection = Conn
                ' A timeout of 0 sets no time limit, so a long report run waits as long as the
                ' procedure takes.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_rptIEImportExport"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", Cyvotor.Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            '-------------------
            result = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Conn.Close()
            Conn.Dispose()
            Comm.Dispose()
        End Try
        '-----
        Return result
    End Function

End Class
