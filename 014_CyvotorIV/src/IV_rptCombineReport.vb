' Gathers report filters from the form's controls, prepares the data on the server, then hands off
' to the report viewer. On print, a JS_MenuRun is filled with the period, object, item and option
' choices. The item-group and branch selections are then saved under the session ID, and the
' stored procedure IV_rptCombineReport is run with the same values. Each step must succeed before
' the next one runs, and any failure stops the print at that point.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Public Class IV_rptCombineReport
   
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Status = 1
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_ItemList1.Data(0)
        JS_ActionBar1.PrintEnable = True

    End Sub
   

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            ' The report ID joins the menu ID and the chosen option, so menu ID IV01 with option 2
            ' gives IV01.2.
            .ReportID = MenuID & "." & optIC.Value.ToString
            .ModuleID = "IV"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .ObjectID = CF_ObjectList1.Text
            .ItemID = CF_ItemList1.Text
            .iOption = CInt(optIC.Value)
            .iData = CByte(JS_iData1.Value)
            .OptionText = AP_BranchSelect1.TextSelected + CF_ObjectList1.TextSelected + CF_ItemGrpSelect1.TextSelected + CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' Doubling ] escapes it inside the bracketed table name. The table read here is named
            ' from the same JS_OutputName that is passed to the procedure as @OutputName.
            .SQL = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_IV_tmpCombineReport]"
        End With
        With CF_ItemGrpSelect1
            If Not .SaveN(_FR.SessionID) Then Exit Sub
        End With
        With AP_BranchSelect1
            If Not .Save(_FR.SessionID) Then Exit Sub
        End With
        If Not RunSP(_FR) Then Exit Sub
        FR.MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim Cmd As New SqlCommand
        Dim CNN As New SqlConnection(AP_Code.CNN())
        Try
            CNN.Open()
            With Cmd
                .Connection = CNN
                ' A timeout of zero removes the command time limit, so long report runs are not
                ' cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_rptCombineReport"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' This is reached only when the procedure ran without an exception. Errors go to
            ' JS_sErrShow and leave the result False.
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Close()
            CNN.Dispose()
            Cmd.Dispose()
        End Try
    End Function
End Class
