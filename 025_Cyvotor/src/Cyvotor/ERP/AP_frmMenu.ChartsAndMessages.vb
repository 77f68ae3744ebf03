' Handles the favorites tree, the dashboard charts and the message panel of the main menu form.
' Favorite handlers call a stored procedure and then rebuild the favorites tree through
' MenuSpcPLoad. ChartGroup shows the chart tabs for the current application mode and then loads
' either charts 1 and 2 (each a chart picker, a grid and a chart bound to one DataTable) or the
' single pie chart 3. Messages are fetched by bgwMsg, which hands MsgGet to the form's thread with
' Invoke. The shared _IsMsg flag stops a new fetch from starting while one is still running.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports DevComponents.DotNetBar
Imports System.ComponentModel

Namespace Cyvotor.ERP
Partial Public Class AP_frmMenu : Inherits JS_Form
    Private Sub mnuMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMenu1.Click, mnuMenu2.Click, mnuMenu3.Click, mnuMenu4.Click
        ' Only leaf menu nodes can become favorites, so clicks on group nodes do nothing.
        If tvMenu.SelectedNode.Nodes.Count > 0 Then Exit Sub
        ' The favorite group comes from the Tag of whichever of the four menu items was clicked,
        ' and the leaf node's Name is the menu ID.
        JS_fExecuteNonQuery("AP_spMenuFavorite_Add", New String() {"@MenuID", "@UserID", "@FavoriteID"}, New Object() {tvMenu.SelectedNode.Name, JS_UserID, JS_fIsNull(sender.Tag, "")}, True)
        ' Reloads the favorites tree so it shows what the stored procedure changed.
        MenuSpcPLoad()
    End Sub
    Private Sub mnuMenuSpc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMenuSpc2.Click, mnuMenuSpc3.Click, mnuMenuSpc4.Click, mnuMenuSpc5.Click
        If tvMenuSpc.SelectedNode.HasChildNodes Then Exit Sub
        ' In the favorites tree a node's TagString holds the favorite row ID, and the target group
        ' comes from the clicked item's Tag.
        JS_fExecuteNonQuery("AP_spMenuFavorite_Move", New String() {"@RowID", "@FavoriteID"}, New Object() {tvMenuSpc.SelectedNode.TagString, JS_fIsNull(sender.Tag, "")}, True)
        MenuSpcPLoad()
    End Sub
    Private Sub mnuMenuSpc1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMenuSpc1.Click
        If tvMenuSpc.SelectedNode.HasChildNodes Then Exit Sub
        ' Deletes the selected favorite row, using the same leaf-only rule as moving.
        JS_fExecuteNonQuery("AP_spMenuFavorite_Del", New String() {"@RowID"}, New Object() {tvMenuSpc.SelectedNode.TagString}, True)
        MenuSpcPLoad()
    End Sub
    Private Sub tvMenuSpc_NodeDoubleClick(ByVal sender As Object, ByVal e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles tvMenuSpc.NodeDoubleClick
        ' The favorite node's Name is the menu ID, and the same value is passed on to LinkSEO.
        JS_MenuERP(e.Node.Name)
        LinkSEO(e.Node.Name)
    End Sub

#Region "Chart"

    Private Sub ChartGroup()
        ' Application mode 1 selects tabs tagged "HRM" and any other mode selects tabs tagged
        ' "ERP".
        Dim _MenuERP As String = IIf(AP_Application = 1, "HRM", "ERP")
        ' Because the loop runs backwards and sets SelectedTabIndex on every matching tab, the
        ' lowest-index match ends up selected. For example, with tabs HRM, ERP, HRM in mode 1, tab
        ' 2 is selected first, then tab 0.
        For i As Integer = tabChart1.Tabs.Count - 1 To 0 Step -1
            If JS_fIsNull(tabChart1.Tabs(i).Tag, _MenuERP).Equals(_MenuERP) Then
                tabChart1.Tabs(i).Visible = True
                tabChart1.SelectedTabIndex = i
            Else
                tabChart1.Tabs(i).Visible = False
            End If
        Next
        For i2 As Integer = tabChart2.Tabs.Count - 1 To 0 Step -1
            If JS_fIsNull(tabChart2.Tabs(i2).Tag, _MenuERP).Equals(_MenuERP) Then
                tabChart2.Tabs(i2).Visible = True
                tabChart2.SelectedTabIndex = i2
            Else
                tabChart2.Tabs(i2).Visible = False
            End If
        Next
        ' Mode 1 fills the two chart pickers from chart groups "10" and "20". Other modes turn
        ' btnMetro into a plain refresh button and draw chart "101" on Chart3.
        Select Case AP_Application
            Case 1
                ChartMenu1("10")
                ChartMenu2("20")
            Case Else
                btnMetro.ButtonStyle = eButtonStyle.Default
                btnMetro.AutoExpandOnClick = False
                btnMetro.Tooltip = "Click to Refresh"
                Chart3Click("101")
        End Select
    End Sub
    'Chart1
    Private Sub GridChartMenu1()
        ' Columns are bound by DataPropertyName to Remarks and ChartValue, the same fields
        ' Chart1Click plots. With AutoGenerateColumns off, only these two columns appear.
        Dim _col1 As New DataGridViewTextBoxColumn
        With _col1
            .HeaderText = "Chỉ Tiêu"
            .DataPropertyName = "Remarks"
            .Width = 200
        End With

        Dim _col2 As New JS_GridColNumber
        With _col2
            .HeaderText = "Giá Trị"
            .DataPropertyName = "ChartValue"
            .Width = 100
            .DecimalPlaces = 0
        End With

        With dgvChart1
            .AutoColumnsName = True
            .AutoGenerateColumns = False
            .ReadOnly = True
            .Columns.AddRange(New DataGridViewColumn() {_col1, _col2})
        End With
    End Sub
    Private Sub ChartMenu1(ByVal _GroupID As String)
        GridChartMenu1()

        ' _Added records whether a row flagged IsDefault has already been displayed. If several
        ' rows are flagged, each is shown in turn and the last one stays. If none is flagged, the
        ' first item is shown. An empty list leaves the chart untouched.
        Dim _Added As Boolean = False
        Dim _dtChartM As DataTable = New DataTable
        ' Returns the charts of this group that are available for the current application mode and
        ' user. Each row becomes a submenu button whose Tag carries its ChartID.
        _dtChartM = JS_fReturnDataTable("AP_spChartList", New String() {"@GroupID", "@iApp", "@UserID"}, New Object() {_GroupID, AP_Application, JS_UserID}, True)
        btnChart1.SubItems.Clear()
        For Each _drM As DataRow In _dtChartM.Rows
            Dim _btn As New JS_ButtonItem
            With _btn
                .Name = "mnu" + _drM.Item("ChartID").ToString
                .Text = _drM.Item("ChartName")
                .Tag = _drM.Item("ChartID").ToString
            End With
            AddHandler _btn.Click, AddressOf btnChart1_Click
            btnChart1.SubItems.Add(_btn)
            If _drM.Item("IsDefault") Then
                btnChart1_Click(_btn, New EventArgs)
                _Added = True
            End If
        Next
        If Not _Added AndAlso btnChart1.SubItems.Count > 0 Then
            btnChart1_Click(btnChart1.SubItems(0), New System.EventArgs)
        End If
    End Sub
    ''' <summary>
    ''' Text and Tag are read late-bound from the clicked JS_ButtonItem. The caption mirrors the
    ''' chosen chart's name.
    ''' </summary>
    Private Sub btnChart1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        btnChart1.Text = sender.Text
        Chart1Click(sender.Tag)
    End Sub
    Private Sub Chart1Click(ByVal _ChartID As String)
        ' DoEvents lets the form repaint before the blocking database call.
        Application.DoEvents()

        Dim _dtChart As DataTable = New DataTable
        _dtChart = JS_fReturnDataTable("AP_spChartMenu1", New String() {"@ChartID"}, New Object() {_ChartID}, True)

        ' The grid and the chart share one DataTable, so the table view and the pie always show
        ' the same rows.
        dgvChart1.DataSource = _dtChart

        ' Clearing DataSource first drops the previous binding before the new table is attached.
        Chart1.DataSource = Nothing
        Chart1.DataSource = _dtChart

        Chart1.Series(0).XValueMember = "Remarks"
        Chart1.Series(0).YValueMembers = "ChartValue"
        ' The pie uses Remarks as slice labels and ChartValue as slice sizes. The tooltip shows
        ' each value followed by its share of the total.
        Chart1.Series(0).ToolTip = "#VAL(#PERCENT)"
        Chart1.Series(0).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
    End Sub

    'Chart2
    Private Sub GridChartMenu2()
        ' The column names PeriodID, JoinValue, QuitValue and BalValue must match the fields
        ' returned by AP_spChartMenu2 and plotted in Chart2Click.
        Dim _col1 As New DataGridViewTextBoxColumn
        With _col1
            .HeaderText = "Kỳ"
            .DataPropertyName = "PeriodID"
            .Width = 80
        End With

        Dim _col2 As New JS_GridColNumber
        With _col2
            .HeaderText = "Tăng"
            .DataPropertyName = "JoinValue"
            .Width = 100
            .DecimalPlaces = 0
        End With

        Dim _col3 As New JS_GridColNumber
        With _col3
            .HeaderText = "Giảm"
            .DataPropertyName = "QuitValue"
            .Width = 100
            .DecimalPlaces = 0
        End With

        Dim _col4 As New JS_GridColNumber
        With _col4
            .HeaderText = "Đang Làm"
            .DataPropertyName = "BalValue"
            .Width = 100
            .DecimalPlaces = 0
        End With

        With dgvChart2
            .AutoColumnsName = True
            .AutoGenerateColumns = False
            .ReadOnly = True
            .Columns.AddRange(New DataGridViewColumn() {_col1, _col2, _col3, _col4})
        End With
    End Sub
    Private Sub ChartMenu2(ByVal _GroupID As String)
        GridChartMenu2()

        Dim _Added As Boolean = False
        Dim _dtChartM As DataTable = New DataTable
        _dtChartM = JS_fReturnDataTable("AP_spChartList", New String() {"@GroupID", "@iApp", "@UserID"}, New Object() {_GroupID, AP_Application, JS_UserID}, True)
        btnChart2.SubItems.Clear()
        For Each _drM As DataRow In _dtChartM.Rows
            Dim _btn As New JS_ButtonItem
            With _btn
                .Name = "mnu" + _drM.Item("ChartID").ToString
                .Text = _drM.Item("ChartName")
                .Tag = _drM.Item("ChartID").ToString
            End With
            ' Follows the same default-selection rule as ChartMenu1.
            AddHandler _btn.Click, AddressOf mnuChart2_Click
            btnChart2.SubItems.Add(_btn)
            If _drM.Item("IsDefault") Then
                mnuChart2_Click(_btn, New EventArgs)
                _Added = True
            End If
        Next
        If Not _Added AndAlso btnChart2.SubItems.Count > 0 Then
            mnuChart2_Click(btnChart2.SubItems(0), New System.EventArgs)
        End If
    End Sub
    Private Sub mnuChart2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        btnChart2.Text = sender.Text
        Chart2Click(sender.Tag)
    End Sub
    Private Sub Chart2Click(ByVal _ChartID As String)
        Application.DoEvents()

        Dim _dtChart As DataTable = New DataTable
        _dtChart = JS_fReturnDataTable("AP_spChartMenu2", New String() {"@ChartID"}, New Object() {_ChartID}, True)

        dgvChart2.DataSource = _dtChart

        Chart2.DataSource = Nothing
        Chart2.DataSource = _dtChart

        ' Chart2 needs at least three series defined on the form. Each column series plots one
        ' value per period: joins, quits and the balance still working.
        Chart2.Series(0).XValueMember = "PeriodID"
        Chart2.Series(0).YValueMembers = "JoinValue"
        Chart2.Series(0).ToolTip = "#VAL"
        Chart2.Series(0).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Column

        Chart2.Series(1).XValueMember = "PeriodID"
        Chart2.Series(1).YValueMembers = "QuitValue"
        Chart2.Series(1).ToolTip = "#VAL"
        Chart2.Series(1).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Column

        Chart2.Series(2).XValueMember = "PeriodID"
        Chart2.Series(2).YValueMembers = "BalValue"
        Chart2.Series(2).ToolTip = "#VAL"
        Chart2.Series(2).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Column
    End Sub
    'Chart3
    Private Sub Chart3Click(ByVal _ChartID As String)
        ' Chart3 reuses AP_spChartMenu1, so it expects the same Remarks/ChartValue shape as Chart1
        ' but has no grid.
        Application.DoEvents()
        tabChart22.Text = "Nhân viên"

        Dim _dtChart As DataTable = New DataTable

        _dtChart = JS_fReturnDataTable("AP_spChartMenu1", New String() {"@ChartID"}, New Object() {_ChartID}, True)
        Chart3.DataSource = Nothing
        Chart3.DataSource = _dtChart

        Chart3.Series(0).XValueMember = "Remarks"
        Chart3.Series(0).YValueMembers = "ChartValue"
        Chart3.Series(0).ToolTip = "#VAL(#PERCENT)"
        Chart3.Series(0).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
    End Sub

#End Region
#Region "Message"
    Private Sub MsgGrid()
        ' Messages are grouped under their MenuName column, and groups are expanded automatically.
        sgvMsg.ContextMenuStrip = mnuMsg
        With sgvMsg.PrimaryGrid
            .SetGroup(.Columns("MenuName"))
            .AutoExpandSetGroup = True
            .AutoGenerateColumns = False
            .DefaultVisualStyles.CellStyles.Default.Font = _Font1
        End With
    End Sub
    Private Sub MsgGet()
        ' _MsgTime records when the message list was last fetched.
        _MsgTime = Now
        _dtMsg = JS_fReturnDataTable("UT_spMessage_Get", New String() {"@UserID", "@LangID"}, New Object() {JS_UserID, JS_Lang}, True)
        bdsMsg.DataSource = _dtMsg
        ' Unbinding and clearing rows before rebinding keeps old rows from remaining alongside the
        ' new table.
        sgvMsg.PrimaryGrid.DataSource = Nothing
        sgvMsg.PrimaryGrid.Rows.Clear()
        sgvMsg.PrimaryGrid.DataSource = bdsMsg

        Dim _validator As New DevComponents.DotNetBar.Validator.Highlighter
        ' The tab caption carries the count, for example three pending messages give "Thông báo
        ' (3)". An empty result shows the bare caption.
        If _dtMsg.Rows.Count > 0 Then tabMsg.Text = "Thông báo (" & _dtMsg.Rows.Count.ToString & ")" Else tabMsg.Text = "Thông báo"
        tabMsg.Tooltip = "Anh/Chị có " & _dtMsg.Rows.Count.ToString & " Thông báo chưa xử lý"
    End Sub
    Private Sub bgwMsg_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwMsg.DoWork
        ' _IsMsg is set here and cleared only in RunWorkerCompleted, so overlapping fetches are
        ' skipped.
        If _IsMsg Then Exit Sub
        _IsMsg = True

        ' The grid is bound on the form's own thread.
        Me.Invoke(New MethodInvoker(AddressOf MsgGet))
    End Sub
    Private Sub bgwMsg_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwMsg.RunWorkerCompleted
        _IsMsg = False
    End Sub
    Private Sub btnMsgR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMsgR.Click
        ' Checking the flag also avoids calling RunWorkerAsync while the worker is busy, which
        ' BackgroundWorker rejects with an exception.
        If _IsMsg Then Exit Sub
        bgwMsg.RunWorkerAsync()
    End Sub
    Private Sub btnMsgH_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMsgH.Click
        Dim _frm As New Cyvotor.UT.UT_frmMessageList
        With _frm
            .MenuID = "MSG"
            .MdiParent = AP_MainForm
            .DockPanel = AP_DockPanel
            .DockAreas = Cyvotor.Dock.DockAreas.Document
            ' The list form is shown only when JS_FormLoaded reports it as not already loaded.
            If Not JS_FormLoaded(_frm) Then .Show()
        End With
    End Sub
    Private Sub sgvMsg_CellClick(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperGrid.GridCellClickEventArgs) Handles sgvMsg.CellClick
        ' Shows the clicked cell's value in txtMessage on the second tab of SuperTabControl1.
        If Not sgvMsg.ActiveCell Is Nothing Then
            SuperTabControl1.SelectedTabIndex = 1
            txtMessage.Text = sgvMsg.ActiveCell.Value
        End If

        Dim _gr As DevComponents.DotNetBar.SuperGrid.GridRow = TryCast(sgvMsg.ActiveRow, DevComponents.DotNetBar.SuperGrid.GridRow)

        ' Rows already marked read skip the database update.
        If _gr.Cells("IsReaded").Value Then Exit Sub

        Dim _RowID As String = _gr.Cells("RowID").Value
        ' The cell value and the dim gray styling change only when MsgSet reports success, so the
        ' grid never shows a row as read that was not stored as read.
        If MsgSet("IsReaded", _RowID) Then
            _gr.Cells("IsReaded").Value = True
            For Each _cel As DevComponents.DotNetBar.SuperGrid.GridCell In _gr.Cells
                _cel.CellStyles.Default.Font = _Font2
                _cel.CellStyles.Default.TextColor = Color.DimGray
            Next
        End If
    End Sub
    Private Sub sgvMsg_CellDoubleClick(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperGrid.GridCellDoubleClickEventArgs) Handles sgvMsg.CellDoubleClick
        Dim _gr As DevComponents.DotNetBar.SuperGrid.GridRow = TryCast(sgvMsg.ActiveRow, DevComponents.DotNetBar.SuperGrid.GridRow)
        ' EntryID and MenuID identify the document the message refers to, and JS_TransOpen opens
        ' it.
        Dim _RowID As String = _gr.Cells("EntryID").Value
        Dim _MenuID As String = _gr.Cells("MenuID").Value
        Cyvotor.ALL.MenuAll.JS_TransOpen(New JS_MenuRun With {.MenuID = _MenuID, .RowID = _RowID})
    End Sub

    Private Sub sgvMsg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sgvMsg.Click
        ' Any click on the grid also runs MsgReaded, in addition to the cell handlers above.
        MsgReaded()
    End Sub
#End Region

End Class
End Namespace
