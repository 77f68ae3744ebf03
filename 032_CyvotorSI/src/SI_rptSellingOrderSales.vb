' A report form gathers filter choices and has a stored procedure build the sales figures for
' selling orders before opening the printed report. Loading fills the filter lists and turns on
' printing. On print, the period, branch, object, salesperson, creator, item and option values are
' copied into one JS_MenuRun. The branch and item-group selections are then saved under its
' session ID. RunSP executes the procedure, and only on success does MenuFR display the run
' object's query.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports System.Data
Imports Cyvotor.Libs.Subs
Imports Cyvotor.FR
Public Class SI_rptSellingOrderSales

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 1)
        CF_SalesList2.Data(1, 3)
        AP_UserList1.Data("(IsGroup=0)")
        CF_ItemList1.Data(0)
        Status = 1 'Add
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "SI"
            .SessionID = RowID
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            '---------------------------------
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .EmployeeID = CF_SalesList2.Text
            .CreatorID = AP_UserList1.Text
            .ItemID = CF_ItemList1.Text
            .iOption = JS_Option21.Value
            '---------------------------------
            .CanPrt = CanPrt
            ' The header text joins the selected text of the four lists in this order; the item
            ' and item-group choices are not part of it.
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & _
                           CF_SalesList2.TextSelected & AP_UserList1.TextSelected
            ' The table name is built from the same JS_OutputName that RunSP passes as
            ' @OutputName, so the report reads the table the procedure filled.
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_SI_tmpSellingOrderSales]"
        End With

        ' If either selection fails to save, printing stops before the procedure runs.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Exit Sub

        If RunSP(_FR) Then
            MenuFR.JS_MenuFR(_FR)
        End If
    End Sub

    Public Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _RT As Boolean = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(Common.AP_Code.CNN())
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A timeout of zero lets ADO.NET wait without limit for a long-running report.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptSellingOrderSales"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@SalesmanID", _FR.EmployeeID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' This is reached only when ExecuteNonQuery does not throw. Any exception is shown to
            ' the user and leaves the result False.
            _RT = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return _RT
    End Function

    Private Sub JS_Option21_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_Option21.ValueChanged
        ' The period picker is usable only when the option value is 1. With 2, it is disabled, yet
        ' its dates are still read when printing.
        AP_PeriodDate1.Enabled = IIf(JS_Option21.Value = 1, True, False)
    End Sub
End Class
