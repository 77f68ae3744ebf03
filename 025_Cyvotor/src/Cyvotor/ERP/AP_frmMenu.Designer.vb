Namespace Cyvotor.ERP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AP_frmMenu
    Inherits Cyvotor.Libs.JS_Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tvMenu As System.Windows.Forms.TreeView
    Friend WithEvents barModule As DevComponents.DotNetBar.Bar
    Friend WithEvents lblModule As DevComponents.DotNetBar.LabelItem
    Friend WithEvents btnMenu As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents NavigationBar1 As DevComponents.DotNetBar.NavigationBar
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents tabChart1 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabChart11 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents btnMetro As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabChart19 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents tabChart2 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Chart2 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents tabChart21 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel4 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabChart29 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents btnChart2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents dgvChart2 As Cyvotor.Libs.JS_Grid
    Friend WithEvents SuperTabControl3 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel5 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabNote As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControl4 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel6 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem6 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel7 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabMsg As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents DateNavigator1 As DevComponents.DotNetBar.Schedule.DateNavigator
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents MonthCalendarAdv1 As DevComponents.Editors.DateTimeAdv.MonthCalendarAdv
    Friend WithEvents tvTodoList As DevComponents.AdvTree.AdvTree
    Friend WithEvents NodeConnector1 As DevComponents.AdvTree.NodeConnector
    Friend WithEvents ElementStyle1 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents mnuTreeItem As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuNodeEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNodeDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnWeek As Cyvotor.Libs.JS_Button
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents SuperTabControlPanel8 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabMenuSpc As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents tvMenuSpc As DevComponents.AdvTree.AdvTree
    Friend WithEvents NodeConnector2 As DevComponents.AdvTree.NodeConnector
    Friend WithEvents ElementStyle2 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents mnuMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuMenuSpc As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuMenuSpc1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMenuSpc2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMenuSpc3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMenuSpc4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMenuSpc5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMenu1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMenu2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMenu3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMenu4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SuperTabControlPanel9 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabChart12 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel10 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabChart22 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents dgvChart1 As Cyvotor.Libs.JS_Grid
    Friend WithEvents MetroTilePanel1 As DevComponents.DotNetBar.Metro.MetroTilePanel
    Friend WithEvents mtrGroup As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents mtrSO As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents mtrPO As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents mtrPM As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents mtrPP As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents mtrDebt As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents mtrPN As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents mtrMsg As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents Chart3 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents mtrOM As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents mtrDP As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents sgvMsg As DevComponents.DotNetBar.SuperGrid.SuperGridControl
    Friend WithEvents btnMsg As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuMsg As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuMsgLocked As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMsgReply As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMsgDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuperTabControl1 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel12 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents txtMessage As Cyvotor.Libs.JS_TextBox
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel11 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents lblMarquee As DevComponents.DotNetBar.LabelItem
    Friend WithEvents btnProverb As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnMsgR As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnMsgH As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnAlerts As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnAlert As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnChart1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SuperTabControlPanel13 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabSEO As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents btnAllow As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents CalendarView1 As DevComponents.DotNetBar.Schedule.CalendarView
    Friend WithEvents GridColumn1 As DevComponents.DotNetBar.SuperGrid.GridColumn
    Friend WithEvents GridColumn2 As DevComponents.DotNetBar.SuperGrid.GridColumn
    Friend WithEvents GridColumn3 As DevComponents.DotNetBar.SuperGrid.GridColumn
    Friend WithEvents GridColumn4 As DevComponents.DotNetBar.SuperGrid.GridColumn
    Friend WithEvents GridColumn5 As DevComponents.DotNetBar.SuperGrid.GridColumn
    Friend WithEvents GridColumn6 As DevComponents.DotNetBar.SuperGrid.GridColumn
    Friend WithEvents GridColumn7 As DevComponents.DotNetBar.SuperGrid.GridColumn
    Friend WithEvents GridColumn8 As DevComponents.DotNetBar.SuperGrid.GridColumn
    Friend WithEvents GridColumn9 As DevComponents.DotNetBar.SuperGrid.GridColumn
    Friend WithEvents GridColumn10 As DevComponents.DotNetBar.SuperGrid.GridColumn
End Class
End Namespace
