Namespace Cyvotor.ERP
Partial Class AP_frmMenu
    Inherits Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AP_frmMenu))
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.GridColumn1 = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Me.GridColumn2 = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Me.GridColumn3 = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Me.GridColumn4 = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Me.GridColumn5 = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Me.GridColumn6 = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Me.GridColumn7 = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Me.GridColumn8 = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Me.GridColumn9 = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Me.GridColumn10 = New DevComponents.DotNetBar.SuperGrid.GridColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tvMenu = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.barModule = New DevComponents.DotNetBar.Bar()
        Me.lblModule = New DevComponents.DotNetBar.LabelItem()
        Me.btnMenu = New DevComponents.DotNetBar.ButtonItem()
        Me.NavigationBar1 = New DevComponents.DotNetBar.NavigationBar()
        Me.tabChart1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.tabChart11 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvChart1 = New Cyvotor.Libs.JS_Grid()
        Me.tabChart19 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel9 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.MetroTilePanel1 = New DevComponents.DotNetBar.Metro.MetroTilePanel()
        Me.mtrGroup = New DevComponents.DotNetBar.ItemContainer()
        Me.mtrSO = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.mtrPO = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.mtrPM = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.mtrPP = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.mtrOM = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.mtrDebt = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.mtrDP = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.mtrPN = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.mtrMsg = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.tabChart12 = New DevComponents.DotNetBar.SuperTabItem()
        Me.btnAlerts = New DevComponents.DotNetBar.ButtonItem()
        Me.btnMetro = New DevComponents.DotNetBar.ButtonItem()
        Me.btnAlert = New DevComponents.DotNetBar.ButtonItem()
        Me.btnChart1 = New DevComponents.DotNetBar.ButtonItem()
        Me.tabChart2 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.tabChart21 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvChart2 = New Cyvotor.Libs.JS_Grid()
        Me.tabChart29 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel10 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Chart3 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.tabChart22 = New DevComponents.DotNetBar.SuperTabItem()
        Me.btnChart2 = New DevComponents.DotNetBar.ButtonItem()
        Me.SuperTabControl3 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel11 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.tvTodoList = New DevComponents.AdvTree.AdvTree()
        Me.NodeConnector1 = New DevComponents.AdvTree.NodeConnector()
        Me.ElementStyle1 = New DevComponents.DotNetBar.ElementStyle()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel12 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.txtMessage = New Cyvotor.Libs.JS_TextBox()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.MonthCalendarAdv1 = New DevComponents.Editors.DateTimeAdv.MonthCalendarAdv()
        Me.tabNote = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel13 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.tabSEO = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel8 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.tvMenuSpc = New DevComponents.AdvTree.AdvTree()
        Me.NodeConnector2 = New DevComponents.AdvTree.NodeConnector()
        Me.ElementStyle2 = New DevComponents.DotNetBar.ElementStyle()
        Me.tabMenuSpc = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControl4 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.CalendarView1 = New DevComponents.DotNetBar.Schedule.CalendarView()
        Me.DateNavigator1 = New DevComponents.DotNetBar.Schedule.DateNavigator()
        Me.btnWeek = New Cyvotor.Libs.JS_Button()
        Me.btnAllow = New DevComponents.DotNetBar.ButtonItem()
        Me.SuperTabItem6 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel7 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sgvMsg = New DevComponents.DotNetBar.SuperGrid.SuperGridControl()
        Me.tabMsg = New DevComponents.DotNetBar.SuperTabItem()
        Me.btnMsg = New DevComponents.DotNetBar.ButtonItem()
        Me.btnMsgR = New DevComponents.DotNetBar.ButtonItem()
        Me.btnMsgH = New DevComponents.DotNetBar.ButtonItem()
        Me.lblMarquee = New DevComponents.DotNetBar.LabelItem()
        Me.btnProverb = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuTreeItem = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuNodeEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNodeDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.mnuMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMenu2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMenu3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMenu4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMenuSpc = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuMenuSpc1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMenuSpc2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMenuSpc3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMenuSpc4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMenuSpc5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.mnuMsg = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuMsgReply = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMsgLocked = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMsgDel = New System.Windows.Forms.ToolStripMenuItem()
        Dim MetroTileFrame1 As DevComponents.DotNetBar.Metro.MetroTileFrame = New DevComponents.DotNetBar.Metro.MetroTileFrame()
        Dim MetroTileFrame2 As DevComponents.DotNetBar.Metro.MetroTileFrame = New DevComponents.DotNetBar.Metro.MetroTileFrame()
        Dim MetroTileFrame3 As DevComponents.DotNetBar.Metro.MetroTileFrame = New DevComponents.DotNetBar.Metro.MetroTileFrame()
        Dim MetroTileFrame4 As DevComponents.DotNetBar.Metro.MetroTileFrame = New DevComponents.DotNetBar.Metro.MetroTileFrame()
        Dim MetroTileFrame5 As DevComponents.DotNetBar.Metro.MetroTileFrame = New DevComponents.DotNetBar.Metro.MetroTileFrame()
        Dim MetroTileFrame6 As DevComponents.DotNetBar.Metro.MetroTileFrame = New DevComponents.DotNetBar.Metro.MetroTileFrame()
        Dim MetroTileFrame7 As DevComponents.DotNetBar.Metro.MetroTileFrame = New DevComponents.DotNetBar.Metro.MetroTileFrame()
        Dim MetroTileFrame8 As DevComponents.DotNetBar.Metro.MetroTileFrame = New DevComponents.DotNetBar.Metro.MetroTileFrame()
        Dim MetroTileFrame9 As DevComponents.DotNetBar.Metro.MetroTileFrame = New DevComponents.DotNetBar.Metro.MetroTileFrame()
        Dim MetroTileFrame10 As DevComponents.DotNetBar.Metro.MetroTileFrame = New DevComponents.DotNetBar.Metro.MetroTileFrame()
        Dim MetroTileFrame11 As DevComponents.DotNetBar.Metro.MetroTileFrame = New DevComponents.DotNetBar.Metro.MetroTileFrame()
        Dim MetroTileFrame12 As DevComponents.DotNetBar.Metro.MetroTileFrame = New DevComponents.DotNetBar.Metro.MetroTileFrame()
        Dim MetroTileFrame13 As DevComponents.DotNetBar.Metro.MetroTileFrame = New DevComponents.DotNetBar.Metro.MetroTileFrame()
        Dim MetroTileFrame14 As DevComponents.DotNetBar.Metro.MetroTileFrame = New DevComponents.DotNetBar.Metro.MetroTileFrame()
        Dim MetroTileFrame15 As DevComponents.DotNetBar.Metro.MetroTileFrame = New DevComponents.DotNetBar.Metro.MetroTileFrame()
        Dim MetroTileFrame16 As DevComponents.DotNetBar.Metro.MetroTileFrame = New DevComponents.DotNetBar.Metro.MetroTileFrame()
        Dim MetroTileFrame17 As DevComponents.DotNetBar.Metro.MetroTileFrame = New DevComponents.DotNetBar.Metro.MetroTileFrame()
        Me.Panel1.SuspendLayout()
        CType(Me.barModule, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NavigationBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabChart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabChart1.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.dgvChart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel9.SuspendLayout()
        CType(Me.tabChart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabChart2.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel4.SuspendLayout()
        CType(Me.dgvChart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel10.SuspendLayout()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SuperTabControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl3.SuspendLayout()
        Me.SuperTabControlPanel5.SuspendLayout()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel11.SuspendLayout()
        CType(Me.tvTodoList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel12.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuperTabControlPanel13.SuspendLayout()
        Me.SuperTabControlPanel8.SuspendLayout()
        CType(Me.tvMenuSpc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SuperTabControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl4.SuspendLayout()
        Me.SuperTabControlPanel6.SuspendLayout()
        Me.DateNavigator1.SuspendLayout()
        Me.SuperTabControlPanel7.SuspendLayout()
        Me.mnuTreeItem.SuspendLayout()
        Me.mnuMenu.SuspendLayout()
        Me.mnuMenuSpc.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.mnuMsg.SuspendLayout()
        Me.SuspendLayout()
        '
        'MetroTileFrame1
        '
        MetroTileFrame1.ImageIndent = New System.Drawing.Point(5, 5)
        MetroTileFrame1.ImageTextAlignment = System.Drawing.ContentAlignment.TopCenter
        MetroTileFrame1.Symbol = ChrW(&HF0AC)
        MetroTileFrame1.SymbolSize = 50.0!
        MetroTileFrame1.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Lime
        MetroTileFrame1.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        MetroTileFrame1.TitleText = "Đơn hàng"
        MetroTileFrame1.TitleTextAlignment = System.Drawing.ContentAlignment.BottomCenter
        MetroTileFrame1.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'MetroTileFrame2
        '
        MetroTileFrame2.ImageTextAlignment = System.Drawing.ContentAlignment.TopCenter
        MetroTileFrame2.Symbol = ChrW(&HF0AC)
        MetroTileFrame2.SymbolSize = 50.0!
        MetroTileFrame2.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Blue
        MetroTileFrame2.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        MetroTileFrame2.TitleText = "Đơn hàng"
        MetroTileFrame2.TitleTextAlignment = System.Drawing.ContentAlignment.BottomCenter
        MetroTileFrame2.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'MetroTileFrame3
        '
        MetroTileFrame3.Symbol = ChrW(&HF072)
        MetroTileFrame3.SymbolSize = 50.0!
        MetroTileFrame3.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Orange
        MetroTileFrame3.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        MetroTileFrame3.TitleText = "Đơn đặt hàng"
        MetroTileFrame3.TitleTextAlignment = System.Drawing.ContentAlignment.BottomCenter
        MetroTileFrame3.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'MetroTileFrame4
        '
        MetroTileFrame4.Symbol = ChrW(&HF015)
        MetroTileFrame4.SymbolSize = 30.0!
        MetroTileFrame4.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Blue
        MetroTileFrame4.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        MetroTileFrame4.TitleText = "Lệnh " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sản xuất"
        MetroTileFrame4.TitleTextAlignment = System.Drawing.ContentAlignment.BottomCenter
        MetroTileFrame4.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'MetroTileFrame5
        '
        MetroTileFrame5.Symbol = ChrW(&HF015)
        MetroTileFrame5.SymbolSize = 30.0!
        MetroTileFrame5.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Brown
        MetroTileFrame5.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        MetroTileFrame5.TitleText = "Lệnh sản xuất"
        MetroTileFrame5.TitleTextAlignment = System.Drawing.ContentAlignment.BottomCenter
        MetroTileFrame5.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'MetroTileFrame6
        '
        MetroTileFrame6.ImageTextAlignment = System.Drawing.ContentAlignment.TopCenter
        MetroTileFrame6.Symbol = ChrW(&HF017)
        MetroTileFrame6.SymbolColor = System.Drawing.Color.White
        MetroTileFrame6.SymbolSize = 50.0!
        MetroTileFrame6.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.SkyBlue
        MetroTileFrame6.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        MetroTileFrame6.TitleText = "Kế hoạch" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sản xuất"
        MetroTileFrame6.TitleTextColor = System.Drawing.Color.White
        MetroTileFrame6.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'MetroTileFrame7
        '
        MetroTileFrame7.ImageTextAlignment = System.Drawing.ContentAlignment.TopRight
        MetroTileFrame7.Symbol = ChrW(&HF017)
        MetroTileFrame7.SymbolSize = 50.0!
        MetroTileFrame7.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Magenta
        MetroTileFrame7.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        MetroTileFrame7.TitleText = "Kế hoạch" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sản xuất"
        MetroTileFrame7.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'MetroTileFrame8
        '
        MetroTileFrame8.Symbol = ChrW(&HF071)
        MetroTileFrame8.SymbolSize = 30.0!
        MetroTileFrame8.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Brown
        MetroTileFrame8.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        MetroTileFrame8.TitleText = "Công nợ " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "đến hạn"
        MetroTileFrame8.TitleTextAlignment = System.Drawing.ContentAlignment.BottomRight
        MetroTileFrame8.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'MetroTileFrame9
        '
        MetroTileFrame9.Symbol = ChrW(&HF071)
        MetroTileFrame9.SymbolSize = 30.0!
        MetroTileFrame9.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Red
        MetroTileFrame9.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        MetroTileFrame9.TitleText = "Công nợ " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "đến hạn"
        MetroTileFrame9.TitleTextAlignment = System.Drawing.ContentAlignment.BottomRight
        MetroTileFrame9.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'MetroTileFrame10
        '
        MetroTileFrame10.ImageTextAlignment = System.Drawing.ContentAlignment.BottomRight
        MetroTileFrame10.Symbol = ChrW(&HF022)
        MetroTileFrame10.SymbolSize = 30.0!
        MetroTileFrame10.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.OliveGreen
        MetroTileFrame10.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        MetroTileFrame10.TitleText = "Định" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mức"
        MetroTileFrame10.TitleTextAlignment = System.Drawing.ContentAlignment.TopLeft
        MetroTileFrame10.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'MetroTileFrame11
        '
        MetroTileFrame11.ImageTextAlignment = System.Drawing.ContentAlignment.BottomRight
        MetroTileFrame11.Symbol = ChrW(&HF022)
        MetroTileFrame11.SymbolSize = 30.0!
        MetroTileFrame11.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Blue
        MetroTileFrame11.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        MetroTileFrame11.TitleText = "Định" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mức"
        MetroTileFrame11.TitleTextAlignment = System.Drawing.ContentAlignment.TopLeft
        MetroTileFrame11.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'MetroTileFrame12
        '
        MetroTileFrame12.ImageTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        MetroTileFrame12.Symbol = ChrW(&HF003)
        MetroTileFrame12.SymbolSize = 30.0!
        MetroTileFrame12.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Green
        MetroTileFrame12.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        MetroTileFrame12.TitleText = "Thông" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "báo"
        MetroTileFrame12.TitleTextAlignment = System.Drawing.ContentAlignment.TopRight
        MetroTileFrame12.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'MetroTileFrame13
        '
        MetroTileFrame13.ImageTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        MetroTileFrame13.Symbol = ChrW(&HF003)
        MetroTileFrame13.SymbolSize = 30.0!
        MetroTileFrame13.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.LightGreen
        MetroTileFrame13.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        MetroTileFrame13.TitleText = "Thông" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "báo"
        MetroTileFrame13.TitleTextAlignment = System.Drawing.ContentAlignment.TopRight
        MetroTileFrame13.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'MetroTileFrame14
        '
        MetroTileFrame14.ImageTextAlignment = System.Drawing.ContentAlignment.TopRight
        MetroTileFrame14.Symbol = ChrW(&HF0C0)
        MetroTileFrame14.SymbolSize = 30.0!
        MetroTileFrame14.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.[Default]
        MetroTileFrame14.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        MetroTileFrame14.TitleText = "Lệnh " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gia công"
        MetroTileFrame14.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'MetroTileFrame15
        '
        MetroTileFrame15.ImageTextAlignment = System.Drawing.ContentAlignment.TopRight
        MetroTileFrame15.Symbol = ChrW(&HF0C0)
        MetroTileFrame15.SymbolSize = 30.0!
        MetroTileFrame15.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.[Default]
        MetroTileFrame15.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        MetroTileFrame15.TitleText = "Lệnh " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gia công"
        MetroTileFrame15.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'MetroTileFrame16
        '
        MetroTileFrame16.ImageTextAlignment = System.Drawing.ContentAlignment.TopRight
        MetroTileFrame16.Symbol = ChrW(&HF045)
        MetroTileFrame16.SymbolSize = 30.0!
        MetroTileFrame16.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Olive
        MetroTileFrame16.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        MetroTileFrame16.TitleText = "Đề " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "xuất " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "chi"
        MetroTileFrame16.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'MetroTileFrame17
        '
        MetroTileFrame17.ImageTextAlignment = System.Drawing.ContentAlignment.TopRight
        MetroTileFrame17.Symbol = ChrW(&HF045)
        MetroTileFrame17.SymbolSize = 30.0!
        MetroTileFrame17.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Brown
        MetroTileFrame17.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        MetroTileFrame17.TitleText = "Đề " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "xuất " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "chi"
        MetroTileFrame17.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'GridColumn1
        '
        Me.GridColumn1.DataPropertyName = "MenuName"
        Me.GridColumn1.HeaderText = "Nghiệp Vụ"
        Me.GridColumn1.Name = "MenuName"
        Me.GridColumn1.Visible = False
        '
        'GridColumn2
        '
        Me.GridColumn2.AllowEdit = False
        Me.GridColumn2.CellStyles.Default.ImageAlignment = DevComponents.DotNetBar.SuperGrid.Style.Alignment.TopRight
        Me.GridColumn2.DataPropertyName = "MenuID"
        Me.GridColumn2.HeaderText = "NV"
        Me.GridColumn2.Name = "MenuID"
        Me.GridColumn2.ReadOnly = True
        Me.GridColumn2.Width = 40
        '
        'GridColumn3
        '
        Me.GridColumn3.AllowEdit = False
        Me.GridColumn3.DataPropertyName = "SenderID"
        Me.GridColumn3.HeaderText = "Người gửi"
        Me.GridColumn3.Name = "SenderID"
        '
        'GridColumn4
        '
        Me.GridColumn4.DataPropertyName = "SendDate"
        Me.GridColumn4.EditorType = GetType(DevComponents.DotNetBar.SuperGrid.GridDateTimeInputEditControl)
        Me.GridColumn4.HeaderText = "Ngày gửi"
        Me.GridColumn4.Name = "SendDate"
        Me.GridColumn4.Width = 80
        '
        'GridColumn5
        '
        Me.GridColumn5.AllowEdit = False
        Me.GridColumn5.DataPropertyName = "DocID"
        Me.GridColumn5.HeaderText = "Mã dữ liệu"
        Me.GridColumn5.Name = "DocID"
        Me.GridColumn5.ReadOnly = True
        '
        'GridColumn6
        '
        Me.GridColumn6.AllowEdit = False
        Me.GridColumn6.DataPropertyName = "Subject"
        Me.GridColumn6.HeaderText = "Chủ đề"
        Me.GridColumn6.Name = "Subject"
        Me.GridColumn6.ReadOnly = True
        Me.GridColumn6.Width = 200
        '
        'GridColumn7
        '
        Me.GridColumn7.AllowEdit = False
        Me.GridColumn7.CellStyles.Default.AllowWrap = DevComponents.DotNetBar.SuperGrid.Style.Tbool.[True]
        Me.GridColumn7.DataPropertyName = "Messages"
        Me.GridColumn7.HeaderText = "Nội dung"
        Me.GridColumn7.Name = "Messages"
        Me.GridColumn7.ReadOnly = True
        Me.GridColumn7.RenderType = GetType(DevComponents.DotNetBar.SuperGrid.GridTextBoxXEditControl)
        Me.GridColumn7.Width = 500
        '
        'GridColumn8
        '
        Me.GridColumn8.AllowEdit = False
        Me.GridColumn8.DataPropertyName = "RowID"
        Me.GridColumn8.HeaderText = "RowID"
        Me.GridColumn8.Name = "RowID"
        Me.GridColumn8.ReadOnly = True
        Me.GridColumn8.Visible = False
        '
        'GridColumn9
        '
        Me.GridColumn9.EditorType = GetType(DevComponents.DotNetBar.SuperGrid.GridCheckBoxXEditControl)
        Me.GridColumn9.HeaderText = "IsReaded"
        Me.GridColumn9.Name = "IsReaded"
        Me.GridColumn9.Visible = False
        '
        'GridColumn10
        '
        Me.GridColumn10.AllowEdit = False
        Me.GridColumn10.DataPropertyName = "EntryID"
        Me.GridColumn10.Name = "EntryID"
        Me.GridColumn10.ReadOnly = True
        Me.GridColumn10.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tvMenu)
        Me.Panel1.Controls.Add(Me.barModule)
        Me.Panel1.Controls.Add(Me.NavigationBar1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(250, 656)
        Me.Panel1.TabIndex = 5
        '
        'tvMenu
        '
        Me.tvMenu.BackColor = System.Drawing.SystemColors.Window
        Me.tvMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvMenu.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.tvMenu.ImageIndex = 0
        Me.tvMenu.ImageList = Me.ImageList1
        Me.tvMenu.Location = New System.Drawing.Point(0, 25)
        Me.tvMenu.Name = "tvMenu"
        Me.tvMenu.SelectedImageIndex = 2
        Me.tvMenu.ShowNodeToolTips = True
        Me.tvMenu.Size = New System.Drawing.Size(250, 591)
        Me.tvMenu.TabIndex = 4
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Add")
        Me.ImageList1.Images.SetKeyName(1, "OK")
        Me.ImageList1.Images.SetKeyName(2, "Select")
        Me.ImageList1.Images.SetKeyName(3, "SN")
        Me.ImageList1.Images.SetKeyName(4, "NP")
        Me.ImageList1.Images.SetKeyName(5, "TL")
        Me.ImageList1.Images.SetKeyName(6, "TV")
        Me.ImageList1.Images.SetKeyName(7, "HD")
        Me.ImageList1.Images.SetKeyName(8, "NV")
        '
        'barModule
        '
        Me.barModule.Dock = System.Windows.Forms.DockStyle.Top
        Me.barModule.DockSide = DevComponents.DotNetBar.eDockSide.Document
        Me.barModule.DockTabStripHeight = 0
        Me.barModule.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.barModule.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.lblModule, Me.btnMenu})
        Me.barModule.Location = New System.Drawing.Point(0, 0)
        Me.barModule.Name = "barModule"
        Me.barModule.Size = New System.Drawing.Size(250, 25)
        Me.barModule.Stretch = True
        Me.barModule.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.barModule.TabIndex = 5
        Me.barModule.TabStop = False
        '
        'lblModule
        '
        Me.lblModule.Name = "lblModule"
        Me.lblModule.Stretch = True
        Me.lblModule.Width = 200
        '
        'btnMenu
        '
        Me.btnMenu.BeginGroup = True
        Me.btnMenu.Image = My.Resources.Resources.Notes2
        Me.btnMenu.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.btnMenu.Name = "btnMenu"
        Me.btnMenu.Text = "Menu"
        '
        'NavigationBar1
        '
        Me.NavigationBar1.BackgroundStyle.BackColor1.Color = System.Drawing.SystemColors.Control
        Me.NavigationBar1.BackgroundStyle.Border = DevComponents.DotNetBar.eBorderType.None
        Me.NavigationBar1.BackgroundStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.NavigationBar1.ConfigureAddRemoveVisible = False
        Me.NavigationBar1.ConfigureItemVisible = False
        Me.NavigationBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.NavigationBar1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.NavigationBar1.ItemPaddingBottom = 2
        Me.NavigationBar1.ItemPaddingTop = 2
        Me.NavigationBar1.Location = New System.Drawing.Point(0, 616)
        Me.NavigationBar1.Name = "NavigationBar1"
        Me.NavigationBar1.Size = New System.Drawing.Size(250, 40)
        Me.NavigationBar1.SplitterVisible = True
        Me.NavigationBar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.NavigationBar1.TabIndex = 3
        Me.NavigationBar1.Text = "Module"
        '
        'tabChart1
        '
        Me.tabChart1.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.tabChart1.ControlBox.MenuBox.Name = ""
        Me.tabChart1.ControlBox.Name = ""
        Me.tabChart1.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabChart1.ControlBox.MenuBox, Me.tabChart1.ControlBox.CloseBox})
        Me.tabChart1.Controls.Add(Me.SuperTabControlPanel1)
        Me.tabChart1.Controls.Add(Me.SuperTabControlPanel2)
        Me.tabChart1.Controls.Add(Me.SuperTabControlPanel9)
        Me.tabChart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabChart1.ItemPadding.Left = 5
        Me.tabChart1.Location = New System.Drawing.Point(3, 3)
        Me.tabChart1.Name = "tabChart1"
        Me.tabChart1.ReorderTabsEnabled = True
        Me.tabChart1.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tabChart1.SelectedTabIndex = 2
        Me.tabChart1.Size = New System.Drawing.Size(423, 395)
        Me.tabChart1.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.tabChart1.TabIndex = 6
        Me.tabChart1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabChart11, Me.tabChart12, Me.tabChart19, Me.btnAlerts, Me.btnChart1})
        Me.tabChart1.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.tabChart1.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.CanvasColor = System.Drawing.Color.Transparent
        Me.SuperTabControlPanel1.Controls.Add(Me.Panel2)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(423, 371)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.tabChart11
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Chart1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(423, 371)
        Me.Panel2.TabIndex = 0
        '
        'Chart1
        '
        ChartArea1.BackColor = System.Drawing.Color.Transparent
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.AutoFitMinFontSize = 6
        Legend1.IsTextAutoFit = False
        Legend1.ItemColumnSpacing = 30
        Legend1.MaximumAutoSize = 30.0!
        Legend1.Name = "Legend1"
        Legend1.TextWrapThreshold = 30
        Legend1.TitleFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(0, 0)
        Me.Chart1.Name = "Chart1"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series1.IsValueShownAsLabel = True
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(423, 371)
        Me.Chart1.TabIndex = 0
        Me.Chart1.Text = "Chart1"
        '
        'tabChart11
        '
        Me.tabChart11.AttachedControl = Me.SuperTabControlPanel1
        Me.tabChart11.GlobalItem = False
        Me.tabChart11.Name = "tabChart11"
        Me.tabChart11.Tag = "HRM"
        Me.tabChart11.Text = "Thống kê nhân viên"
        Me.tabChart11.Visible = False
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.dgvChart1)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(423, 371)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.tabChart19
        '
        'dgvChart1
        '
        Me.dgvChart1.AllowUserToAddRows = False
        Me.dgvChart1.AllowUserToDeleteRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Linen
        Me.dgvChart1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvChart1.AutoColumnsName = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvChart1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvChart1.ControlAutoShow = True
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvChart1.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgvChart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvChart1.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvChart1.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvChart1.IsFindAuto = True
        Me.dgvChart1.IsHideZero = False
        Me.dgvChart1.IsMenu = True
        Me.dgvChart1.IsShow = False
        Me.dgvChart1.IsUsedID = False
        Me.dgvChart1.Location = New System.Drawing.Point(0, 0)
        Me.dgvChart1.LockedEdit = False
        Me.dgvChart1.Name = "dgvChart1"
        Me.dgvChart1.ShowRowNumber = True
        Me.dgvChart1.Size = New System.Drawing.Size(423, 371)
        Me.dgvChart1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvChart1.TabIndex = 3
        '
        'tabChart19
        '
        Me.tabChart19.AttachedControl = Me.SuperTabControlPanel2
        Me.tabChart19.GlobalItem = False
        Me.tabChart19.Name = "tabChart19"
        Me.tabChart19.Tag = "HRM"
        Me.tabChart19.Text = "Bảng dữ liệu"
        '
        'SuperTabControlPanel9
        '
        Me.SuperTabControlPanel9.Controls.Add(Me.MetroTilePanel1)
        Me.SuperTabControlPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel9.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel9.Name = "SuperTabControlPanel9"
        Me.SuperTabControlPanel9.Size = New System.Drawing.Size(423, 371)
        Me.SuperTabControlPanel9.TabIndex = 0
        Me.SuperTabControlPanel9.TabItem = Me.tabChart12
        '
        'MetroTilePanel1
        '
        '
        '
        '
        Me.MetroTilePanel1.BackgroundStyle.Class = "MetroTilePanel"
        Me.MetroTilePanel1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MetroTilePanel1.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.MetroTilePanel1.ContainerControlProcessDialogKey = True
        Me.MetroTilePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MetroTilePanel1.DragDropSupport = True
        Me.MetroTilePanel1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mtrGroup})
        Me.MetroTilePanel1.ItemSpacing = 5
        Me.MetroTilePanel1.Location = New System.Drawing.Point(0, 0)
        Me.MetroTilePanel1.MultiLine = True
        Me.MetroTilePanel1.Name = "MetroTilePanel1"
        Me.MetroTilePanel1.Size = New System.Drawing.Size(423, 371)
        Me.MetroTilePanel1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.MetroTilePanel1.TabIndex = 0
        '
        'mtrGroup
        '
        Me.mtrGroup.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.mtrGroup.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.mtrGroup.ItemSpacing = 5
        Me.mtrGroup.MultiLine = True
        Me.mtrGroup.Name = "mtrGroup"
        Me.mtrGroup.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mtrSO, Me.mtrPO, Me.mtrPM, Me.mtrPP, Me.mtrOM, Me.mtrDebt, Me.mtrDP, Me.mtrPN, Me.mtrMsg})
        Me.mtrGroup.TitleStyle.Class = "MetroTileGroupTitle"
        Me.mtrGroup.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.mtrGroup.TitleStyle.WordWrap = True
        '
        'mtrSO
        '
        Me.mtrSO.AutoRotateFramesInterval = 10000
        Me.mtrSO.Frames.Add(MetroTileFrame1)
        Me.mtrSO.Frames.Add(MetroTileFrame2)
        Me.mtrSO.ImageIndent = New System.Drawing.Point(5, 5)
        Me.mtrSO.ImageTextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.mtrSO.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Center
        Me.mtrSO.Name = "mtrSO"
        Me.mtrSO.NotificationMarkOffset = New System.Drawing.Point(-5, -5)
        Me.mtrSO.NotificationMarkPosition = DevComponents.DotNetBar.eNotificationMarkPosition.TopLeft
        Me.mtrSO.NotificationMarkSize = 30
        Me.mtrSO.Symbol = ChrW(&HF0AC)
        Me.mtrSO.SymbolColor = System.Drawing.Color.Empty
        Me.mtrSO.SymbolSize = 50.0!
        Me.mtrSO.Tag = "SO"
        Me.mtrSO.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Lime
        Me.mtrSO.TileSize = New System.Drawing.Size(185, 100)
        Me.mtrSO.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.mtrSO.TitleText = "Đơn hàng"
        Me.mtrSO.TitleTextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.mtrSO.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mtrSO.Tooltip = "Có 10 Đơn hàng thuộc diện cảnh báo"
        '
        'mtrPO
        '
        Me.mtrPO.AutoRotateFramesInterval = 15000
        Me.mtrPO.Frames.Add(MetroTileFrame3)
        Me.mtrPO.Name = "mtrPO"
        Me.mtrPO.NotificationMarkPosition = DevComponents.DotNetBar.eNotificationMarkPosition.TopLeft
        Me.mtrPO.Symbol = ChrW(&HF072)
        Me.mtrPO.SymbolColor = System.Drawing.Color.Empty
        Me.mtrPO.SymbolSize = 50.0!
        Me.mtrPO.Tag = "PO"
        Me.mtrPO.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Orange
        Me.mtrPO.TileSize = New System.Drawing.Size(185, 100)
        Me.mtrPO.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.mtrPO.TitleText = "Đơn đặt hàng"
        Me.mtrPO.TitleTextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.mtrPO.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'mtrPM
        '
        Me.mtrPM.AutoRotateFramesInterval = 20000
        Me.mtrPM.Frames.Add(MetroTileFrame4)
        Me.mtrPM.Frames.Add(MetroTileFrame5)
        Me.mtrPM.Name = "mtrPM"
        Me.mtrPM.NotificationMarkPosition = DevComponents.DotNetBar.eNotificationMarkPosition.TopLeft
        Me.mtrPM.Symbol = ChrW(&HF015)
        Me.mtrPM.SymbolColor = System.Drawing.Color.Empty
        Me.mtrPM.SymbolSize = 30.0!
        Me.mtrPM.Tag = "PM"
        Me.mtrPM.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Blue
        Me.mtrPM.TileSize = New System.Drawing.Size(90, 100)
        Me.mtrPM.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.mtrPM.TitleText = "Lệnh " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sản xuất"
        Me.mtrPM.TitleTextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.mtrPM.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'mtrPP
        '
        Me.mtrPP.AutoRotateFramesInterval = 25000
        Me.mtrPP.Frames.Add(MetroTileFrame6)
        Me.mtrPP.Frames.Add(MetroTileFrame7)
        Me.mtrPP.ImageTextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.mtrPP.Name = "mtrPP"
        Me.mtrPP.NotificationMarkPosition = DevComponents.DotNetBar.eNotificationMarkPosition.BottomRight
        Me.mtrPP.Symbol = ChrW(&HF017)
        Me.mtrPP.SymbolColor = System.Drawing.Color.White
        Me.mtrPP.SymbolSize = 50.0!
        Me.mtrPP.Tag = "PP"
        Me.mtrPP.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.SkyBlue
        Me.mtrPP.TileSize = New System.Drawing.Size(185, 100)
        Me.mtrPP.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.mtrPP.TitleText = "Kế hoạch" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sản xuất"
        Me.mtrPP.TitleTextColor = System.Drawing.Color.White
        Me.mtrPP.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'mtrOM
        '
        Me.mtrOM.AutoRotateFramesInterval = 45000
        Me.mtrOM.Frames.Add(MetroTileFrame14)
        Me.mtrOM.Frames.Add(MetroTileFrame15)
        Me.mtrOM.ImageTextAlignment = System.Drawing.ContentAlignment.TopRight
        Me.mtrOM.Name = "mtrOM"
        Me.mtrOM.Symbol = ChrW(&HF0C0)
        Me.mtrOM.SymbolColor = System.Drawing.Color.Empty
        Me.mtrOM.SymbolSize = 30.0!
        Me.mtrOM.Tag = "OM"
        Me.mtrOM.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.[Default]
        Me.mtrOM.TileSize = New System.Drawing.Size(90, 100)
        Me.mtrOM.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.mtrOM.TitleText = "Lệnh " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gia công"
        Me.mtrOM.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'mtrDebt
        '
        Me.mtrDebt.AutoRotateFramesInterval = 25000
        Me.mtrDebt.Frames.Add(MetroTileFrame8)
        Me.mtrDebt.Frames.Add(MetroTileFrame9)
        Me.mtrDebt.Name = "mtrDebt"
        Me.mtrDebt.NotificationMarkPosition = DevComponents.DotNetBar.eNotificationMarkPosition.TopLeft
        Me.mtrDebt.Symbol = ChrW(&HF071)
        Me.mtrDebt.SymbolColor = System.Drawing.Color.Empty
        Me.mtrDebt.SymbolSize = 30.0!
        Me.mtrDebt.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Brown
        Me.mtrDebt.TileSize = New System.Drawing.Size(90, 100)
        Me.mtrDebt.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.mtrDebt.TitleText = "Công nợ " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "đến hạn"
        Me.mtrDebt.TitleTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.mtrDebt.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'mtrDP
        '
        Me.mtrDP.AutoRotateFramesInterval = 40000
        Me.mtrDP.Frames.Add(MetroTileFrame16)
        Me.mtrDP.Frames.Add(MetroTileFrame17)
        Me.mtrDP.ImageTextAlignment = System.Drawing.ContentAlignment.TopRight
        Me.mtrDP.Name = "mtrDP"
        Me.mtrDP.Symbol = ChrW(&HF045)
        Me.mtrDP.SymbolColor = System.Drawing.Color.Empty
        Me.mtrDP.SymbolSize = 30.0!
        Me.mtrDP.Tag = "DP"
        Me.mtrDP.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Olive
        Me.mtrDP.TileSize = New System.Drawing.Size(90, 100)
        Me.mtrDP.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.mtrDP.TitleText = "Đề " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "xuất " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "chi"
        Me.mtrDP.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'mtrPN
        '
        Me.mtrPN.AutoRotateFramesInterval = 30000
        Me.mtrPN.Frames.Add(MetroTileFrame10)
        Me.mtrPN.Frames.Add(MetroTileFrame11)
        Me.mtrPN.ImageTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.mtrPN.Name = "mtrPN"
        Me.mtrPN.NotificationMarkPosition = DevComponents.DotNetBar.eNotificationMarkPosition.BottomLeft
        Me.mtrPN.Symbol = ChrW(&HF022)
        Me.mtrPN.SymbolColor = System.Drawing.Color.Empty
        Me.mtrPN.SymbolSize = 30.0!
        Me.mtrPN.Tag = "PN"
        Me.mtrPN.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.OliveGreen
        Me.mtrPN.TileSize = New System.Drawing.Size(90, 100)
        Me.mtrPN.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.mtrPN.TitleText = "Định" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mức"
        Me.mtrPN.TitleTextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.mtrPN.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'mtrMsg
        '
        Me.mtrMsg.AutoRotateFramesInterval = 35000
        Me.mtrMsg.Frames.Add(MetroTileFrame12)
        Me.mtrMsg.Frames.Add(MetroTileFrame13)
        Me.mtrMsg.ImageTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.mtrMsg.Name = "mtrMsg"
        Me.mtrMsg.NotificationMarkPosition = DevComponents.DotNetBar.eNotificationMarkPosition.BottomRight
        Me.mtrMsg.Symbol = ChrW(&HF003)
        Me.mtrMsg.SymbolColor = System.Drawing.Color.Empty
        Me.mtrMsg.SymbolSize = 30.0!
        Me.mtrMsg.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Green
        Me.mtrMsg.TileSize = New System.Drawing.Size(90, 100)
        Me.mtrMsg.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.mtrMsg.TitleText = "Thông" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "báo"
        Me.mtrMsg.TitleTextAlignment = System.Drawing.ContentAlignment.TopRight
        Me.mtrMsg.TitleTextFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'tabChart12
        '
        Me.tabChart12.AttachedControl = Me.SuperTabControlPanel9
        Me.tabChart12.GlobalItem = False
        Me.tabChart12.Name = "tabChart12"
        Me.tabChart12.Tag = "ERP"
        Me.tabChart12.Text = "Cảnh báo"
        Me.tabChart12.Visible = False
        '
        'btnAlerts
        '
        Me.btnAlerts.AutoExpandOnClick = True
        Me.btnAlerts.Image = My.Resources.Resources.Warni
        Me.btnAlerts.Name = "btnAlerts"
        Me.btnAlerts.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnMetro, Me.btnAlert})
        Me.btnAlerts.Tag = "ERP"
        '
        'btnMetro
        '
        Me.btnMetro.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnMetro.Name = "btnMetro"
        Me.btnMetro.Symbol = ChrW(&HF021)
        Me.btnMetro.SymbolSize = 12.0!
        Me.btnMetro.Text = "Làm tươi dữ liệu"
        '
        'btnAlert
        '
        Me.btnAlert.Image = My.Resources.Resources.Warni
        Me.btnAlert.Name = "btnAlert"
        Me.btnAlert.Text = "Thông tin cảnh báo"
        '
        'btnChart1
        '
        Me.btnChart1.AutoExpandOnClick = True
        Me.btnChart1.Name = "btnChart1"
        Me.btnChart1.Tag = "HRM"
        Me.btnChart1.Text = "HRM"
        '
        'tabChart2
        '
        Me.tabChart2.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.tabChart2.ControlBox.MenuBox.Name = ""
        Me.tabChart2.ControlBox.Name = ""
        Me.tabChart2.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabChart2.ControlBox.MenuBox, Me.tabChart2.ControlBox.CloseBox})
        Me.tabChart2.Controls.Add(Me.SuperTabControlPanel3)
        Me.tabChart2.Controls.Add(Me.SuperTabControlPanel4)
        Me.tabChart2.Controls.Add(Me.SuperTabControlPanel10)
        Me.tabChart2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabChart2.ItemPadding.Left = 5
        Me.tabChart2.Location = New System.Drawing.Point(432, 3)
        Me.tabChart2.Name = "tabChart2"
        Me.tabChart2.ReorderTabsEnabled = True
        Me.tabChart2.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tabChart2.SelectedTabIndex = 2
        Me.tabChart2.Size = New System.Drawing.Size(423, 395)
        Me.tabChart2.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.tabChart2.TabIndex = 7
        Me.tabChart2.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabChart21, Me.tabChart22, Me.tabChart29, Me.btnChart2})
        Me.tabChart2.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.tabChart2.Text = "SuperTabControl2"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.CanvasColor = System.Drawing.Color.Transparent
        Me.SuperTabControlPanel3.Controls.Add(Me.Panel3)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(423, 371)
        Me.SuperTabControlPanel3.TabIndex = 1
        Me.SuperTabControlPanel3.TabItem = Me.tabChart21
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Chart2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(423, 371)
        Me.Panel3.TabIndex = 0
        '
        'Chart2
        '
        ChartArea2.AxisX.Crossing = -1.7976931348623157E+308R
        ChartArea2.AxisX.IsLabelAutoFit = False
        ChartArea2.AxisX.LabelAutoFitMaxFontSize = 8
        ChartArea2.AxisX.LabelAutoFitStyle = CType((((((System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.StaggeredLabels) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.LabelsAngleStep30) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.LabelsAngleStep45) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.WordWrap), System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles)
        ChartArea2.AxisX.LabelStyle.Angle = 45
        ChartArea2.AxisX.MajorGrid.Enabled = False
        ChartArea2.AxisY.MajorGrid.Enabled = False
        ChartArea2.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea2)
        Me.Chart2.Dock = System.Windows.Forms.DockStyle.Fill
        Legend2.AutoFitMinFontSize = 6
        Legend2.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend2.IsTextAutoFit = False
        Legend2.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend2.Name = "Legend1"
        Me.Chart2.Legends.Add(Legend2)
        Me.Chart2.Location = New System.Drawing.Point(0, 0)
        Me.Chart2.Name = "Chart2"
        Series2.ChartArea = "ChartArea1"
        Series2.Color = System.Drawing.Color.Gold
        Series2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series2.IsValueShownAsLabel = True
        Series2.Legend = "Legend1"
        Series2.LegendText = "Tăng"
        Series2.Name = "Series2"
        Series3.ChartArea = "ChartArea1"
        Series3.Color = System.Drawing.Color.OrangeRed
        Series3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series3.IsValueShownAsLabel = True
        Series3.Legend = "Legend1"
        Series3.LegendText = "Giảm"
        Series3.Name = "Series3"
        Series4.ChartArea = "ChartArea1"
        Series4.Color = System.Drawing.Color.LightSeaGreen
        Series4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series4.IsValueShownAsLabel = True
        Series4.Legend = "Legend1"
        Series4.LegendText = "Đang làm"
        Series4.Name = "Series4"
        Me.Chart2.Series.Add(Series2)
        Me.Chart2.Series.Add(Series3)
        Me.Chart2.Series.Add(Series4)
        Me.Chart2.Size = New System.Drawing.Size(423, 371)
        Me.Chart2.TabIndex = 0
        Me.Chart2.Text = "Chart2"
        '
        'tabChart21
        '
        Me.tabChart21.AttachedControl = Me.SuperTabControlPanel3
        Me.tabChart21.GlobalItem = False
        Me.tabChart21.Name = "tabChart21"
        Me.tabChart21.Tag = "HRM"
        Me.tabChart21.Text = "Biến động nhân sự"
        Me.tabChart21.Visible = False
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.Controls.Add(Me.dgvChart2)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(423, 395)
        Me.SuperTabControlPanel4.TabIndex = 0
        Me.SuperTabControlPanel4.TabItem = Me.tabChart29
        '
        'dgvChart2
        '
        Me.dgvChart2.AllowUserToAddRows = False
        Me.dgvChart2.AllowUserToDeleteRows = False
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.Linen
        Me.dgvChart2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvChart2.AutoColumnsName = True
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvChart2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvChart2.ControlAutoShow = True
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvChart2.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgvChart2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvChart2.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvChart2.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvChart2.IsFindAuto = True
        Me.dgvChart2.IsHideZero = False
        Me.dgvChart2.IsMenu = True
        Me.dgvChart2.IsShow = False
        Me.dgvChart2.IsUsedID = False
        Me.dgvChart2.Location = New System.Drawing.Point(0, 0)
        Me.dgvChart2.LockedEdit = False
        Me.dgvChart2.Name = "dgvChart2"
        Me.dgvChart2.ShowRowNumber = True
        Me.dgvChart2.Size = New System.Drawing.Size(423, 395)
        Me.dgvChart2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvChart2.TabIndex = 2
        '
        'tabChart29
        '
        Me.tabChart29.AttachedControl = Me.SuperTabControlPanel4
        Me.tabChart29.GlobalItem = False
        Me.tabChart29.Name = "tabChart29"
        Me.tabChart29.Tag = "HRM"
        Me.tabChart29.Text = "Bảng dữ liệu"
        '
        'SuperTabControlPanel10
        '
        Me.SuperTabControlPanel10.Controls.Add(Me.Chart3)
        Me.SuperTabControlPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel10.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel10.Name = "SuperTabControlPanel10"
        Me.SuperTabControlPanel10.Size = New System.Drawing.Size(423, 395)
        Me.SuperTabControlPanel10.TabIndex = 0
        Me.SuperTabControlPanel10.TabItem = Me.tabChart22
        '
        'Chart3
        '
        ChartArea3.Name = "ChartArea1"
        Me.Chart3.ChartAreas.Add(ChartArea3)
        Me.Chart3.Dock = System.Windows.Forms.DockStyle.Fill
        Legend3.Name = "Legend1"
        Me.Chart3.Legends.Add(Legend3)
        Me.Chart3.Location = New System.Drawing.Point(0, 0)
        Me.Chart3.Name = "Chart3"
        Series5.ChartArea = "ChartArea1"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series5.Legend = "Legend1"
        Series5.Name = "Series1"
        Me.Chart3.Series.Add(Series5)
        Me.Chart3.Size = New System.Drawing.Size(423, 395)
        Me.Chart3.TabIndex = 0
        Me.Chart3.Text = "Chart3"
        '
        'tabChart22
        '
        Me.tabChart22.AttachedControl = Me.SuperTabControlPanel10
        Me.tabChart22.GlobalItem = False
        Me.tabChart22.Name = "tabChart22"
        Me.tabChart22.Tag = "ERP"
        Me.tabChart22.Text = "Doanh số"
        Me.tabChart22.Visible = False
        '
        'btnChart2
        '
        Me.btnChart2.AutoExpandOnClick = True
        Me.btnChart2.Name = "btnChart2"
        Me.btnChart2.Tag = "HRM"
        Me.btnChart2.Text = "Chart Text 2"
        '
        'SuperTabControl3
        '
        Me.SuperTabControl3.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.SuperTabControl3.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl3.ControlBox.Name = ""
        Me.SuperTabControl3.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl3.ControlBox.MenuBox, Me.SuperTabControl3.ControlBox.CloseBox})
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel5)
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel13)
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel8)
        Me.SuperTabControl3.Dock = System.Windows.Forms.DockStyle.Right
        Me.SuperTabControl3.Location = New System.Drawing.Point(1121, 3)
        Me.SuperTabControl3.Name = "SuperTabControl3"
        Me.SuperTabControl3.ReorderTabsEnabled = True
        Me.SuperTabControl3.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl3.SelectedTabIndex = 0
        Me.SuperTabControl3.Size = New System.Drawing.Size(220, 656)
        Me.SuperTabControl3.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl3.TabIndex = 8
        Me.SuperTabControl3.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabNote, Me.tabMenuSpc, Me.tabSEO})
        Me.SuperTabControl3.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.SuperTabControl3.Text = "Nhắc việc"
        '
        'SuperTabControlPanel5
        '
        Me.SuperTabControlPanel5.AutoScroll = True
        Me.SuperTabControlPanel5.Controls.Add(Me.SuperTabControl1)
        Me.SuperTabControlPanel5.Controls.Add(Me.Panel4)
        Me.SuperTabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(220, 633)
        Me.SuperTabControlPanel5.TabIndex = 1
        Me.SuperTabControlPanel5.TabItem = Me.tabNote
        '
        'SuperTabControl1
        '
        Me.SuperTabControl1.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.SuperTabControl1.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl1.ControlBox.Name = ""
        Me.SuperTabControl1.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl1.ControlBox.MenuBox, Me.SuperTabControl1.ControlBox.CloseBox})
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel11)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel12)
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl1.Location = New System.Drawing.Point(0, 204)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.ReorderTabsEnabled = True
        Me.SuperTabControl1.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl1.SelectedTabIndex = 1
        Me.SuperTabControl1.Size = New System.Drawing.Size(220, 429)
        Me.SuperTabControl1.TabAlignment = DevComponents.DotNetBar.eTabStripAlignment.Bottom
        Me.SuperTabControl1.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl1.TabIndex = 2
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2})
        Me.SuperTabControl1.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.ThemedTabSelectedText
        '
        'SuperTabControlPanel11
        '
        Me.SuperTabControlPanel11.Controls.Add(Me.tvTodoList)
        Me.SuperTabControlPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel11.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel11.Name = "SuperTabControlPanel11"
        Me.SuperTabControlPanel11.Size = New System.Drawing.Size(220, 406)
        Me.SuperTabControlPanel11.TabIndex = 1
        Me.SuperTabControlPanel11.TabItem = Me.SuperTabItem1
        '
        'tvTodoList
        '
        Me.tvTodoList.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.tvTodoList.AllowDrop = True
        Me.tvTodoList.BackColor = System.Drawing.SystemColors.Window
        Me.tvTodoList.BackgroundStyle.Class = "TreeBorderKey"
        Me.tvTodoList.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tvTodoList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvTodoList.Location = New System.Drawing.Point(0, 0)
        Me.tvTodoList.Name = "tvTodoList"
        Me.tvTodoList.NodesConnector = Me.NodeConnector1
        Me.tvTodoList.NodeStyle = Me.ElementStyle1
        Me.tvTodoList.PathSeparator = ";"
        Me.tvTodoList.Size = New System.Drawing.Size(220, 406)
        Me.tvTodoList.Styles.Add(Me.ElementStyle1)
        Me.tvTodoList.TabIndex = 1
        Me.tvTodoList.View = DevComponents.AdvTree.eView.Tile
        '
        'NodeConnector1
        '
        Me.NodeConnector1.LineColor = System.Drawing.SystemColors.ControlText
        '
        'ElementStyle1
        '
        Me.ElementStyle1.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElementStyle1.Name = "ElementStyle1"
        Me.ElementStyle1.TextColor = System.Drawing.SystemColors.ControlText
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel11
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "Nhắc việc"
        '
        'SuperTabControlPanel12
        '
        Me.SuperTabControlPanel12.Controls.Add(Me.txtMessage)
        Me.SuperTabControlPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel12.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel12.Name = "SuperTabControlPanel12"
        Me.SuperTabControlPanel12.Size = New System.Drawing.Size(220, 406)
        Me.SuperTabControlPanel12.TabIndex = 0
        Me.SuperTabControlPanel12.TabItem = Me.SuperTabItem2
        '
        'txtMessage
        '
        Me.txtMessage.BackColor = System.Drawing.SystemColors.Window
        Me.txtMessage.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMessage.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMessage.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMessage.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMessage.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMessage.Border.Class = "TextBoxBorder"
        Me.txtMessage.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMessage.FocusHighlightEnabled = True
        Me.txtMessage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtMessage.IsASCII = False
        Me.txtMessage.Location = New System.Drawing.Point(0, 0)
        Me.txtMessage.LockedEdit = False
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.PreventEnterBeep = True
        Me.txtMessage.ReadOnly = True
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtMessage.Size = New System.Drawing.Size(220, 406)
        Me.txtMessage.TabIndex = 0
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel12
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "Thông báo"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.MonthCalendarAdv1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(220, 204)
        Me.Panel4.TabIndex = 0
        '
        'MonthCalendarAdv1
        '
        Me.MonthCalendarAdv1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MonthCalendarAdv1.AnnuallyMarkedDates = New Date(-1) {}
        Me.MonthCalendarAdv1.AutoSize = True
        Me.MonthCalendarAdv1.BackgroundStyle.Class = "MonthCalendarAdv"
        Me.MonthCalendarAdv1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MonthCalendarAdv1.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MonthCalendarAdv1.ContainerControlProcessDialogKey = True
        Me.MonthCalendarAdv1.DaySize = New System.Drawing.Size(30, 20)
        Me.MonthCalendarAdv1.DisplayMonth = New Date(2012, 11, 14, 0, 0, 0, 0)
        Me.MonthCalendarAdv1.Location = New System.Drawing.Point(5, 4)
        Me.MonthCalendarAdv1.MarkedDates = New Date(-1) {}
        Me.MonthCalendarAdv1.MaxDate = New Date(2020, 12, 31, 0, 0, 0, 0)
        Me.MonthCalendarAdv1.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
        Me.MonthCalendarAdv1.MonthlyMarkedDates = New Date(-1) {}
        Me.MonthCalendarAdv1.Name = "MonthCalendarAdv1"
        Me.MonthCalendarAdv1.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.MonthCalendarAdv1.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.MonthCalendarAdv1.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.MonthCalendarAdv1.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MonthCalendarAdv1.ShowTodayMarker = False
        Me.MonthCalendarAdv1.Size = New System.Drawing.Size(212, 196)
        Me.MonthCalendarAdv1.TabIndex = 0
        Me.MonthCalendarAdv1.TodayButtonVisible = True
        Me.MonthCalendarAdv1.TwoLetterDayName = False
        Me.MonthCalendarAdv1.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        '
        'tabNote
        '
        Me.tabNote.AttachedControl = Me.SuperTabControlPanel5
        Me.tabNote.GlobalItem = False
        Me.tabNote.Name = "tabNote"
        Me.tabNote.Text = "Nhắc việc"
        '
        'SuperTabControlPanel13
        '
        Me.SuperTabControlPanel13.Controls.Add(Me.WebBrowser1)
        Me.SuperTabControlPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel13.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel13.Name = "SuperTabControlPanel13"
        Me.SuperTabControlPanel13.Size = New System.Drawing.Size(220, 656)
        Me.SuperTabControlPanel13.TabIndex = 0
        Me.SuperTabControlPanel13.TabItem = Me.tabSEO
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(220, 656)
        Me.WebBrowser1.TabIndex = 1
        '
        'tabSEO
        '
        Me.tabSEO.AttachedControl = Me.SuperTabControlPanel13
        Me.tabSEO.GlobalItem = False
        Me.tabSEO.Name = "tabSEO"
        Me.tabSEO.Text = "SEO"
        Me.tabSEO.Tooltip = "Tab này chỉ phục vụ cho mục đích chạy SEO trang web"
        '
        'SuperTabControlPanel8
        '
        Me.SuperTabControlPanel8.Controls.Add(Me.tvMenuSpc)
        Me.SuperTabControlPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel8.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel8.Name = "SuperTabControlPanel8"
        Me.SuperTabControlPanel8.Size = New System.Drawing.Size(220, 656)
        Me.SuperTabControlPanel8.TabIndex = 0
        Me.SuperTabControlPanel8.TabItem = Me.tabMenuSpc
        '
        'tvMenuSpc
        '
        Me.tvMenuSpc.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.tvMenuSpc.AllowDrop = True
        Me.tvMenuSpc.BackColor = System.Drawing.SystemColors.Window
        Me.tvMenuSpc.BackgroundStyle.Class = "TreeBorderKey"
        Me.tvMenuSpc.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tvMenuSpc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvMenuSpc.Location = New System.Drawing.Point(0, 0)
        Me.tvMenuSpc.Name = "tvMenuSpc"
        Me.tvMenuSpc.NodesConnector = Me.NodeConnector2
        Me.tvMenuSpc.NodeStyle = Me.ElementStyle2
        Me.tvMenuSpc.PathSeparator = ";"
        Me.tvMenuSpc.Size = New System.Drawing.Size(220, 656)
        Me.tvMenuSpc.Styles.Add(Me.ElementStyle2)
        Me.tvMenuSpc.TabIndex = 2
        Me.tvMenuSpc.TileSize = New System.Drawing.Size(184, 20)
        '
        'NodeConnector2
        '
        Me.NodeConnector2.LineColor = System.Drawing.SystemColors.ControlText
        '
        'ElementStyle2
        '
        Me.ElementStyle2.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElementStyle2.Name = "ElementStyle2"
        Me.ElementStyle2.TextColor = System.Drawing.SystemColors.ControlText
        '
        'tabMenuSpc
        '
        Me.tabMenuSpc.AttachedControl = Me.SuperTabControlPanel8
        Me.tabMenuSpc.GlobalItem = False
        Me.tabMenuSpc.Name = "tabMenuSpc"
        Me.tabMenuSpc.Text = "Menu Cá Nhân"
        '
        'SuperTabControl4
        '
        Me.SuperTabControl4.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.SuperTabControl4.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl4.ControlBox.Name = ""
        Me.SuperTabControl4.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl4.ControlBox.MenuBox, Me.SuperTabControl4.ControlBox.CloseBox})
        Me.SuperTabControl4.Controls.Add(Me.SuperTabControlPanel6)
        Me.SuperTabControl4.Controls.Add(Me.SuperTabControlPanel7)
        Me.SuperTabControl4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SuperTabControl4.ItemPadding.Left = 5
        Me.SuperTabControl4.Location = New System.Drawing.Point(258, 409)
        Me.SuperTabControl4.Name = "SuperTabControl4"
        Me.SuperTabControl4.ReorderTabsEnabled = False
        Me.SuperTabControl4.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl4.SelectedTabIndex = 0
        Me.SuperTabControl4.Size = New System.Drawing.Size(858, 250)
        Me.SuperTabControl4.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl4.TabIndex = 9
        Me.SuperTabControl4.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem6, Me.tabMsg, Me.btnMsg, Me.lblMarquee, Me.btnProverb})
        Me.SuperTabControl4.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.SuperTabControl4.Text = "Sự kiện"
        '
        'SuperTabControlPanel6
        '
        Me.SuperTabControlPanel6.Controls.Add(Me.CalendarView1)
        Me.SuperTabControlPanel6.Controls.Add(Me.DateNavigator1)
        Me.SuperTabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel6.Location = New System.Drawing.Point(0, 25)
        Me.SuperTabControlPanel6.Name = "SuperTabControlPanel6"
        Me.SuperTabControlPanel6.Size = New System.Drawing.Size(858, 225)
        Me.SuperTabControlPanel6.TabIndex = 1
        Me.SuperTabControlPanel6.TabItem = Me.SuperTabItem6
        '
        'CalendarView1
        '
        '
        '
        '
        Me.CalendarView1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CalendarView1.ContainerControlProcessDialogKey = True
        Me.CalendarView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarView1.Is24HourFormat = True
        Me.CalendarView1.Location = New System.Drawing.Point(0, 30)
        Me.CalendarView1.MultiUserTabHeight = 19
        Me.CalendarView1.Name = "CalendarView1"
        Me.CalendarView1.SelectedView = DevComponents.DotNetBar.Schedule.eCalendarView.Day
        Me.CalendarView1.ShowOnlyWorkDayHours = True
        Me.CalendarView1.Size = New System.Drawing.Size(858, 195)
        Me.CalendarView1.TabIndex = 1
        Me.CalendarView1.Text = "CalendarView1"
        Me.CalendarView1.TimeIndicator.BorderColor = System.Drawing.Color.Empty
        Me.CalendarView1.TimeIndicator.Tag = Nothing
        Me.CalendarView1.TimeSlotDuration = 30
        '
        'DateNavigator1
        '
        Me.DateNavigator1.CalendarView = Me.CalendarView1
        '
        '
        '
        Me.DateNavigator1.CanvasColor = System.Drawing.SystemColors.Control
        Me.DateNavigator1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.DateNavigator1.Controls.Add(Me.btnWeek)
        '
        '
        '
        Me.DateNavigator1.DisabledBackColor = System.Drawing.Color.Empty
        Me.DateNavigator1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DateNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.DateNavigator1.Name = "DateNavigator1"
        Me.DateNavigator1.Size = New System.Drawing.Size(858, 30)
        '
        '
        '
        Me.DateNavigator1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DateNavigator1.TabIndex = 0
        '
        'btnWeek
        '
        Me.btnWeek.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnWeek.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnWeek.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnWeek.Location = New System.Drawing.Point(789, 4)
        Me.btnWeek.LockedEdit = False
        Me.btnWeek.Name = "btnWeek"
        Me.btnWeek.Size = New System.Drawing.Size(64, 22)
        Me.btnWeek.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnWeek.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnAllow})
        Me.btnWeek.TabIndex = 3
        Me.btnWeek.Tag2 = Nothing
        Me.btnWeek.Text = "Tuần"
        '
        'btnAllow
        '
        Me.btnAllow.GlobalItem = False
        Me.btnAllow.Name = "btnAllow"
        Me.btnAllow.Text = "Cấp quyền cảnh báo lịch"
        '
        'SuperTabItem6
        '
        Me.SuperTabItem6.AttachedControl = Me.SuperTabControlPanel6
        Me.SuperTabItem6.GlobalItem = False
        Me.SuperTabItem6.Name = "SuperTabItem6"
        Me.SuperTabItem6.Text = "Sự kiện"
        '
        'SuperTabControlPanel7
        '
        Me.SuperTabControlPanel7.Controls.Add(Me.sgvMsg)
        Me.SuperTabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel7.Location = New System.Drawing.Point(0, 25)
        Me.SuperTabControlPanel7.Name = "SuperTabControlPanel7"
        Me.SuperTabControlPanel7.Size = New System.Drawing.Size(858, 225)
        Me.SuperTabControlPanel7.TabIndex = 0
        Me.SuperTabControlPanel7.TabItem = Me.tabMsg
        '
        'sgvMsg
        '
        Me.sgvMsg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sgvMsg.ExpandButtonType = DevComponents.DotNetBar.SuperGrid.ExpandButtonType.Triangle
        Me.sgvMsg.FilterExprColors.SysFunction = System.Drawing.Color.DarkRed
        Me.sgvMsg.Location = New System.Drawing.Point(0, 0)
        Me.sgvMsg.Name = "sgvMsg"
        '
        '
        '
        Me.sgvMsg.PrimaryGrid.AutoExpandSetGroup = True
        Me.sgvMsg.PrimaryGrid.AutoGenerateColumns = False
        Me.sgvMsg.PrimaryGrid.ColumnHeader.RowHeight = 22
        Me.sgvMsg.PrimaryGrid.Columns.Add(Me.GridColumn1)
        Me.sgvMsg.PrimaryGrid.Columns.Add(Me.GridColumn2)
        Me.sgvMsg.PrimaryGrid.Columns.Add(Me.GridColumn3)
        Me.sgvMsg.PrimaryGrid.Columns.Add(Me.GridColumn4)
        Me.sgvMsg.PrimaryGrid.Columns.Add(Me.GridColumn5)
        Me.sgvMsg.PrimaryGrid.Columns.Add(Me.GridColumn6)
        Me.sgvMsg.PrimaryGrid.Columns.Add(Me.GridColumn7)
        Me.sgvMsg.PrimaryGrid.Columns.Add(Me.GridColumn8)
        Me.sgvMsg.PrimaryGrid.Columns.Add(Me.GridColumn9)
        Me.sgvMsg.PrimaryGrid.Columns.Add(Me.GridColumn10)
        Me.sgvMsg.PrimaryGrid.ExpandButtonType = DevComponents.DotNetBar.SuperGrid.ExpandButtonType.Triangle
        Me.sgvMsg.PrimaryGrid.GroupByRow.GroupBoxLayout = DevComponents.DotNetBar.SuperGrid.GroupBoxLayout.Explorer
        Me.sgvMsg.PrimaryGrid.MultiSelect = False
        Me.sgvMsg.PrimaryGrid.ReadOnly = True
        Me.sgvMsg.PrimaryGrid.ShowRowGridIndex = True
        Me.sgvMsg.PrimaryGrid.ShowTreeButtons = True
        Me.sgvMsg.PrimaryGrid.ShowTreeLines = True
        Me.sgvMsg.PrimaryGrid.Title.RowHeaderVisibility = DevComponents.DotNetBar.SuperGrid.RowHeaderVisibility.Hidden
        Me.sgvMsg.Size = New System.Drawing.Size(858, 225)
        Me.sgvMsg.TabIndex = 0
        '
        'tabMsg
        '
        Me.tabMsg.AttachedControl = Me.SuperTabControlPanel7
        Me.tabMsg.GlobalItem = False
        Me.tabMsg.Name = "tabMsg"
        Me.tabMsg.Text = "Thông báo"
        '
        'btnMsg
        '
        Me.btnMsg.AutoExpandOnClick = True
        Me.btnMsg.Image = My.Resources.Resources.email_go
        Me.btnMsg.Name = "btnMsg"
        Me.btnMsg.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnMsgR, Me.btnMsgH})
        Me.btnMsg.Text = "Messages"
        '
        'btnMsgR
        '
        Me.btnMsgR.Image = My.Resources.Resources.email_add
        Me.btnMsgR.Name = "btnMsgR"
        Me.btnMsgR.Text = "Nhận tin nhắn mới"
        '
        'btnMsgH
        '
        Me.btnMsgH.Image = My.Resources.Resources.email_link
        Me.btnMsgH.Name = "btnMsgH"
        Me.btnMsgH.Text = "Lịch sử tin nhắn"
        '
        'lblMarquee
        '
        Me.lblMarquee.BeginGroup = True
        Me.lblMarquee.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMarquee.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMarquee.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Center
        Me.lblMarquee.Name = "lblMarquee"
        Me.lblMarquee.WordWrap = True
        '
        'btnProverb
        '
        Me.btnProverb.BeginGroup = True
        Me.btnProverb.Name = "btnProverb"
        Me.btnProverb.Symbol = ChrW(&HF061)
        Me.btnProverb.SymbolSize = 14.0!
        '
        'mnuTreeItem
        '
        Me.mnuTreeItem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNodeEdit, Me.mnuNodeDel})
        Me.mnuTreeItem.Name = "mnuTreeItem"
        Me.mnuTreeItem.Size = New System.Drawing.Size(95, 48)
        '
        'mnuNodeEdit
        '
        Me.mnuNodeEdit.Image = My.Resources.Resources.OK
        Me.mnuNodeEdit.Name = "mnuNodeEdit"
        Me.mnuNodeEdit.Size = New System.Drawing.Size(94, 22)
        Me.mnuNodeEdit.Text = "Sửa"
        '
        'mnuNodeDel
        '
        Me.mnuNodeDel.Image = My.Resources.Resources.Del
        Me.mnuNodeDel.Name = "mnuNodeDel"
        Me.mnuNodeDel.Size = New System.Drawing.Size(94, 22)
        Me.mnuNodeDel.Text = "Xóa"
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "AD")
        Me.ImageList2.Images.SetKeyName(1, "CF")
        Me.ImageList2.Images.SetKeyName(2, "CB")
        Me.ImageList2.Images.SetKeyName(3, "HR")
        Me.ImageList2.Images.SetKeyName(4, "HT")
        Me.ImageList2.Images.SetKeyName(5, "HP")
        Me.ImageList2.Images.SetKeyName(6, "HI")
        Me.ImageList2.Images.SetKeyName(7, "UT")
        Me.ImageList2.Images.SetKeyName(8, "LB")
        Me.ImageList2.Images.SetKeyName(9, "BS")
        Me.ImageList2.Images.SetKeyName(10, "PI")
        Me.ImageList2.Images.SetKeyName(11, "SI")
        Me.ImageList2.Images.SetKeyName(12, "CB")
        Me.ImageList2.Images.SetKeyName(13, "FA")
        Me.ImageList2.Images.SetKeyName(14, "OM")
        Me.ImageList2.Images.SetKeyName(15, "GJ")
        Me.ImageList2.Images.SetKeyName(16, "IV")
        Me.ImageList2.Images.SetKeyName(17, "PM")
        Me.ImageList2.Images.SetKeyName(18, "RM")
        Me.ImageList2.Images.SetKeyName(19, "DM")
        Me.ImageList2.Images.SetKeyName(20, "TX")
        Me.ImageList2.Images.SetKeyName(21, "MZ")
        Me.ImageList2.Images.SetKeyName(22, "FM")
        Me.ImageList2.Images.SetKeyName(23, "SC")
        Me.ImageList2.Images.SetKeyName(24, "QC")
        '
        'mnuMenu
        '
        Me.mnuMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMenu1, Me.mnuMenu2, Me.mnuMenu3, Me.mnuMenu4})
        Me.mnuMenu.Name = "mnuMenu"
        Me.mnuMenu.Size = New System.Drawing.Size(239, 92)
        '
        'mnuMenu1
        '
        Me.mnuMenu1.Image = CType(resources.GetObject("mnuMenu1.Image"), System.Drawing.Image)
        Me.mnuMenu1.Name = "mnuMenu1"
        Me.mnuMenu1.Size = New System.Drawing.Size(238, 22)
        Me.mnuMenu1.Tag = "A"
        Me.mnuMenu1.Text = "Chức năng đặc biệt"
        '
        'mnuMenu2
        '
        Me.mnuMenu2.Image = CType(resources.GetObject("mnuMenu2.Image"), System.Drawing.Image)
        Me.mnuMenu2.Name = "mnuMenu2"
        Me.mnuMenu2.Size = New System.Drawing.Size(238, 22)
        Me.mnuMenu2.Tag = "B"
        Me.mnuMenu2.Text = "Chức năng sử dụng hàng ngày"
        '
        'mnuMenu3
        '
        Me.mnuMenu3.Image = CType(resources.GetObject("mnuMenu3.Image"), System.Drawing.Image)
        Me.mnuMenu3.Name = "mnuMenu3"
        Me.mnuMenu3.Size = New System.Drawing.Size(238, 22)
        Me.mnuMenu3.Tag = "C"
        Me.mnuMenu3.Text = "Chức năng sử dụng cuối tháng"
        '
        'mnuMenu4
        '
        Me.mnuMenu4.Image = CType(resources.GetObject("mnuMenu4.Image"), System.Drawing.Image)
        Me.mnuMenu4.Name = "mnuMenu4"
        Me.mnuMenu4.Size = New System.Drawing.Size(238, 22)
        Me.mnuMenu4.Tag = "D"
        Me.mnuMenu4.Text = "Chức năng sử dụng cuối năm"
        '
        'mnuMenuSpc
        '
        Me.mnuMenuSpc.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMenuSpc1, Me.mnuMenuSpc2, Me.mnuMenuSpc3, Me.mnuMenuSpc4, Me.mnuMenuSpc5})
        Me.mnuMenuSpc.Name = "mnuMenuSpc"
        Me.mnuMenuSpc.Size = New System.Drawing.Size(180, 114)
        '
        'mnuMenuSpc1
        '
        Me.mnuMenuSpc1.Image = My.Resources.Resources.Del
        Me.mnuMenuSpc1.Name = "mnuMenuSpc1"
        Me.mnuMenuSpc1.Size = New System.Drawing.Size(179, 22)
        Me.mnuMenuSpc1.Tag = ""
        Me.mnuMenuSpc1.Text = "Xóa khỏi danh sách"
        '
        'mnuMenuSpc2
        '
        Me.mnuMenuSpc2.Image = My.Resources.Resources.Next1
        Me.mnuMenuSpc2.Name = "mnuMenuSpc2"
        Me.mnuMenuSpc2.Size = New System.Drawing.Size(179, 22)
        Me.mnuMenuSpc2.Tag = "A"
        Me.mnuMenuSpc2.Text = "Chức năng đặc biệt"
        '
        'mnuMenuSpc3
        '
        Me.mnuMenuSpc3.Image = My.Resources.Resources.Next1
        Me.mnuMenuSpc3.Name = "mnuMenuSpc3"
        Me.mnuMenuSpc3.Size = New System.Drawing.Size(179, 22)
        Me.mnuMenuSpc3.Tag = "B"
        Me.mnuMenuSpc3.Text = "Sử dụng Hàng ngày"
        '
        'mnuMenuSpc4
        '
        Me.mnuMenuSpc4.Image = My.Resources.Resources.Next1
        Me.mnuMenuSpc4.Name = "mnuMenuSpc4"
        Me.mnuMenuSpc4.Size = New System.Drawing.Size(179, 22)
        Me.mnuMenuSpc4.Tag = "C"
        Me.mnuMenuSpc4.Text = "Sử dụng cuối tháng"
        '
        'mnuMenuSpc5
        '
        Me.mnuMenuSpc5.Image = My.Resources.Resources.Next1
        Me.mnuMenuSpc5.Name = "mnuMenuSpc5"
        Me.mnuMenuSpc5.Size = New System.Drawing.Size(179, 22)
        Me.mnuMenuSpc5.Tag = "D"
        Me.mnuMenuSpc5.Text = "Sử dụng cuối năm"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(258, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(858, 401)
        Me.Panel5.TabIndex = 10
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.tabChart2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.tabChart1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(858, 401)
        Me.TableLayoutPanel1.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(253, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(5, 656)
        Me.Label1.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label2.Location = New System.Drawing.Point(1116, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(5, 656)
        Me.Label2.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label3.Location = New System.Drawing.Point(258, 404)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(858, 5)
        Me.Label3.TabIndex = 13
        '
        'mnuMsg
        '
        Me.mnuMsg.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMsgReply, Me.mnuMsgLocked, Me.mnuMsgDel})
        Me.mnuMsg.Name = "mnuMsg"
        Me.mnuMsg.Size = New System.Drawing.Size(142, 70)
        '
        'mnuMsgReply
        '
        Me.mnuMsgReply.Image = My.Resources.Resources.Back
        Me.mnuMsgReply.Name = "mnuMsgReply"
        Me.mnuMsgReply.Size = New System.Drawing.Size(141, 22)
        Me.mnuMsgReply.Text = "Trả lời"
        '
        'mnuMsgLocked
        '
        Me.mnuMsgLocked.Image = My.Resources.Resources.OK
        Me.mnuMsgLocked.Name = "mnuMsgLocked"
        Me.mnuMsgLocked.Size = New System.Drawing.Size(141, 22)
        Me.mnuMsgLocked.Text = "Đã thực hiện"
        '
        'mnuMsgDel
        '
        Me.mnuMsgDel.Image = My.Resources.Resources.Del
        Me.mnuMsgDel.Name = "mnuMsgDel"
        Me.mnuMsgDel.Size = New System.Drawing.Size(141, 22)
        Me.mnuMsgDel.Text = "Xóa tin nhắn"
        '
        'AP_frmMenu
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1344, 662)
        Me.CloseButton = False
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.SuperTabControl4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.SuperTabControl3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "AP_frmMenu"
        Me.TabText = "Menu"
        Me.Text = "Menu"
        Me.Panel1.ResumeLayout(False)
        CType(Me.barModule, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NavigationBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabChart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabChart1.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.dgvChart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel9.ResumeLayout(False)
        CType(Me.tabChart2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabChart2.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel4.ResumeLayout(False)
        CType(Me.dgvChart2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel10.ResumeLayout(False)
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SuperTabControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl3.ResumeLayout(False)
        Me.SuperTabControlPanel5.ResumeLayout(False)
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel11.ResumeLayout(False)
        CType(Me.tvTodoList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel12.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.SuperTabControlPanel13.ResumeLayout(False)
        Me.SuperTabControlPanel8.ResumeLayout(False)
        CType(Me.tvMenuSpc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SuperTabControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl4.ResumeLayout(False)
        Me.SuperTabControlPanel6.ResumeLayout(False)
        Me.DateNavigator1.ResumeLayout(False)
        Me.DateNavigator1.PerformLayout()
        Me.SuperTabControlPanel7.ResumeLayout(False)
        Me.mnuTreeItem.ResumeLayout(False)
        Me.mnuMenu.ResumeLayout(False)
        Me.mnuMenuSpc.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.mnuMsg.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
