' Lists items in a grid and prints barcode labels for the rows the user marks. On load the grid is
' configured and searched, and the find handler fills a DataTable from RM_spBarcode using the
' grid's filter. One BindingSource feeds both the grid and the action bar. Printing gathers rows
' with a positive iPrint value into an item list under a new session ID and saves it. It then runs
' RM_rptBarcode with that session ID, and only on success opens the report and closes the form
' with OK.
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Common
Imports Cyvotor.ALL
Imports Cyvotor.FR
Imports Cyvotor.Libs

Public Class RM_frmBarcode
    Inherits JS_Form
    Private _dt As New DataTable
    Private WithEvents bds As New BindingSource
    '-----------------------------------------------------------------------------------------------------
    Private Sub Grid()
        Dim ColBar As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .EnterMode = JS_GridX.EnterModeValue.MoveBack
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = False
            .CreatePanel()
            ' The grid's SQLException filter depends on AP_Application: a value of 1 selects IsHRM
            ' rows, and any other value selects IsERP rows.
            If AP_Application = 1 Then .SQLException = "(IsHRM=1)" Else .SQLException = "(IsERP=1)"
            .SQLNoRow = "(ItemID='')"
            .SQLOrder = "ItemID"
        End With

    End Sub
    '-----------------------------------------------------------------------------------------------------
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grid()
        dgvList.Find()
    End Sub
    '-----------------------------------------------------------------------------------------------------
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        ' Each search replaces _dt with a fresh result built from the grid's current SQLWhere.
        _dt = JS_fReturnDataTable("RM_spBarcode", New String() {"@Where"}, New Object() {dgvList.SQLWhere}, True)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        Status = 1
        ' Printing is enabled only when rows exist and CanPrt allows it.
        If dgvList.RowCount > 0 Then
            JS_ActionBar1.PrintEnable = CanPrt
        Else
            JS_ActionBar1.PrintEnable = False
        End If
    End Sub
    '-----------------------------------------------------------------------------------------------------
    Private Sub Print()
        Dim BarList As New AP_ItemList
        With dgvList
            ' A new session ID per print run keeps this run's rows apart from other runs.
            BarList.SessionID = JS_NewID
            For I As Integer = 0 To .RowCount - 1
                ' Rows with iPrint of 0 or less are skipped. For example, iPrint 3 adds one row
                ' with InvQty 3.
                If .Item("iPrint", I).Value > 0 Then
                    BarList.InvAcctID = ""
                    BarList.StoreID = ""
                    BarList.LocationID = ""
                    BarList.ItemID = CStr(.Item("ItemID", I).Value)
                    ' Only ItemID and InvQty vary per row; the other fields are fixed constants.
                    BarList.ColorID = "ZZZ"
                    BarList.ItemSize = 0
                    BarList.InvQty = .Item("iPrint", I).Value
                    BarList.VolQty = 0
                    BarList.RowAdd()
                End If
            Next
        End With
        ' The list is saved even when no row was marked, and the procedure still runs.
        BarList.Save()
        Dim MR As New JS_MenuRun
        With MR
            .ModuleID = "RM"
            .ReportID = MenuID
            .CanPrt = MenuRun.CanPrt
            .SessionID = BarList.SessionID
            ' The table name uses the same JS_OutputName that RunSP passes as @OutputName.
            .SQL = "SELECT * FROM [z" + Common.JS_OutputName + "_RM_tmpBarcode]"
        End With

        If RunSP(MR) Then
            MenuFR.JS_MenuFR(MR)
            Me.DialogResult = DialogResult.OK
        End If
    End Sub
    '-----------------------------------------------------------------------------------------------------
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        ' The result stays False if any step throws.
        RunSP = False
        Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim CNN As SqlClient.SqlConnection = New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            CNN.Open()
            With Cmd
                .Connection = CNN
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "RM_rptBarcode"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            ' The error is shown rather than rethrown, so Print sees False and skips the report.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are released whether or not the call succeeded.
            CNN.Close()
            CNN.Dispose()
            Cmd.Dispose()
        End Try
    End Function
    '-----------------------------------------------------------------------------------------------------
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print()
    End Sub
End Class
