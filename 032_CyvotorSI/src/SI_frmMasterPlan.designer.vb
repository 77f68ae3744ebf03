Partial Class SI_frmMasterPlan
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SI_frmMasterPlan))
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label1 = New System.Windows.Forms.Label
        Me.sptList = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.sptDetail = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.dgvPlan = New Cyvotor.Libs.JS_GridX
        Me.JS_GridBarPlan = New Cyvotor.Libs.JS_GridBar
        Me.tabPlan = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel7 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.dgvOR = New Cyvotor.Libs.JS_GridX
        Me.JS_GridBarOR = New Cyvotor.Libs.JS_GridBar
        Me.tabOR = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.dgvMR = New Cyvotor.Libs.JS_GridX
        Me.JS_GridBarMR = New Cyvotor.Libs.JS_GridBar
        Me.tabMR = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dgvPR = New Cyvotor.Libs.JS_GridX
        Me.JS_GridBarPR = New Cyvotor.Libs.JS_GridBar
        Me.tabPR = New DevComponents.DotNetBar.SuperTabItem
        Me.btnSOID = New DevComponents.DotNetBar.ButtonItem
        Me.btnIAV = New DevComponents.DotNetBar.ButtonItem
        Me.btnRSV = New DevComponents.DotNetBar.ButtonItem
        Me.btnPlan = New DevComponents.DotNetBar.ButtonItem
        Me.btnTools = New DevComponents.DotNetBar.ButtonItem
        Me.btnPlanSum = New DevComponents.DotNetBar.ButtonItem
        Me.btnIVB = New DevComponents.DotNetBar.ButtonItem
        Me.Label2 = New System.Windows.Forms.Label
        Me.sptMaster = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.txtObjectName = New Cyvotor.Libs.JS_TextBox
        Me.txtObjectID = New Cyvotor.Libs.JS_TextBox
        Me.txtSOID = New Cyvotor.Libs.JS_TextBox
        Me.cldDocumentDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label
        Me.txtMemoEG = New Cyvotor.Libs.JS_TextBox
        Me.txtMemoVN = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel
        Me.tabCommon = New DevComponents.DotNetBar.SuperTabItem
        Me.tabDetail = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvList = New Cyvotor.Libs.JS_GridX
        Me.tabList = New DevComponents.DotNetBar.SuperTabItem
        Me.lblSOMRowID = New DevComponents.DotNetBar.LabelItem
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip
        CType(Me.sptList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptList.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.sptDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptDetail.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.dgvPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel7.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.dgvOR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgvMR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvPR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sptMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptMaster.SuspendLayout()
        Me.SuperTabControlPanel4.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'Label1
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(3, 696)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1002, 5)
        Me.Label1.TabIndex = 1
        'sptList
        Me.sptList.ControlBox.CloseBox.Name = ""
        Me.sptList.ControlBox.MenuBox.Name = ""
        Me.sptList.ControlBox.Name = ""
        Me.sptList.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.sptList.ControlBox.MenuBox, Me.sptList.ControlBox.CloseBox})
        Me.sptList.Controls.Add(Me.SuperTabControlPanel2)
        Me.sptList.Controls.Add(Me.SuperTabControlPanel1)
        Me.sptList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sptList.ItemPadding.Left = 3
        Me.sptList.Location = New System.Drawing.Point(3, 3)
        Me.sptList.Name = "sptList"
        Me.sptList.ReorderTabsEnabled = True
        Me.sptList.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptList.SelectedTabIndex = 1
        Me.sptList.Size = New System.Drawing.Size(1002, 693)
        Me.sptList.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptList.TabIndex = 0
        Me.sptList.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabList, Me.tabDetail, Me.lblSOMRowID})
        Me.sptList.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2013
        Me.sptList.Text = "SuperTabControl1"
        'SuperTabControlPanel2
        Me.SuperTabControlPanel2.Controls.Add(Me.sptDetail)
        Me.SuperTabControlPanel2.Controls.Add(Me.Label2)
        Me.SuperTabControlPanel2.Controls.Add(Me.sptMaster)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(1002, 670)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.tabDetail
        'sptDetail
        Me.sptDetail.ControlBox.CloseBox.Name = ""
        Me.sptDetail.ControlBox.MenuBox.Name = ""
        Me.sptDetail.ControlBox.Name = ""
        Me.sptDetail.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.sptDetail.ControlBox.MenuBox, Me.sptDetail.ControlBox.CloseBox})
        Me.sptDetail.Controls.Add(Me.SuperTabControlPanel3)
        Me.sptDetail.Controls.Add(Me.SuperTabControlPanel7)
        Me.sptDetail.Controls.Add(Me.SuperTabControlPanel6)
        Me.sptDetail.Controls.Add(Me.SuperTabControlPanel5)
        Me.sptDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sptDetail.ItemPadding.Left = 5
        Me.sptDetail.Location = New System.Drawing.Point(0, 147)
        Me.sptDetail.Name = "sptDetail"
        Me.sptDetail.ReorderTabsEnabled = True
        Me.sptDetail.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptDetail.SelectedTabIndex = 0
        Me.sptDetail.Size = New System.Drawing.Size(1002, 523)
        Me.sptDetail.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptDetail.TabIndex = 2
        Me.sptDetail.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabPlan, Me.tabPR, Me.tabMR, Me.tabOR, Me.btnSOID, Me.btnIAV, Me.btnRSV, Me.btnPlan, Me.btnTools})
        Me.sptDetail.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.sptDetail.Text = "SuperTabControl2"
        'SuperTabControlPanel3
        Me.SuperTabControlPanel3.Controls.Add(Me.Panel4)
        Me.SuperTabControlPanel3.Controls.Add(Me.JS_GridBarPlan)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(1002, 499)
        Me.SuperTabControlPanel3.TabIndex = 1
        Me.SuperTabControlPanel3.TabItem = Me.tabPlan
        'Panel4
        Me.Panel4.Controls.Add(Me.dgvPlan)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(972, 499)
        Me.Panel4.TabIndex = 3
        'dgvPlan
        Me.dgvPlan.AllowUserToAddRows = False
        Me.dgvPlan.AllowUserToDeleteRows = False
        Me.dgvPlan.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Linen
        Me.dgvPlan.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvPlan.AutoColumnsName = True
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPlan.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle41
        Me.dgvPlan.ControlAutoShow = True
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPlan.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgvPlan.EnabledTop = True
        Me.dgvPlan.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvPlan.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvPlan.IsFindAuto = True
        Me.dgvPlan.IsHideZero = False
        Me.dgvPlan.IsMenu = True
        Me.dgvPlan.IsSearchBarEnable = True
        Me.dgvPlan.IsShow = False
        Me.dgvPlan.IsUseAdvMenu = False
        Me.dgvPlan.IsUsedID = False
        Me.dgvPlan.IsUseSearchBar = True
        Me.dgvPlan.IsUseSummaryBar = True
        Me.dgvPlan.Location = New System.Drawing.Point(56, 44)
        Me.dgvPlan.LockedEdit = True
        Me.dgvPlan.Name = "dgvPlan"
        Me.dgvPlan.RowHeadersWidth = 30
        Me.dgvPlan.ShowRowNumber = True
        Me.dgvPlan.Size = New System.Drawing.Size(137, 97)
        Me.dgvPlan.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvPlan.SQLException = ""
        Me.dgvPlan.SQLNoRow = ""
        Me.dgvPlan.SQLOrder = ""
        Me.dgvPlan.SQLResult = ""
        Me.dgvPlan.SQLSelect = ""
        Me.dgvPlan.SQLWhere = ""
        Me.dgvPlan.TabIndex = 0
        'JS_GridBarPlan
        Me.JS_GridBarPlan.AddEnabled = True
        Me.JS_GridBarPlan.AddTooltip = "Tách dòng"
        Me.JS_GridBarPlan.AddVisible = True
        Me.JS_GridBarPlan.BackColor = System.Drawing.Color.Transparent
        Me.JS_GridBarPlan.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GridBarPlan.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_GridBarPlan.Copy1Enabled = True
        Me.JS_GridBarPlan.Copy1Tooltip = ""
        Me.JS_GridBarPlan.Copy1Visible = False
        Me.JS_GridBarPlan.Copy2Enabled = True
        Me.JS_GridBarPlan.Copy2Tooltip = ""
        Me.JS_GridBarPlan.Copy2Visible = False
        Me.JS_GridBarPlan.Data = Nothing
        Me.JS_GridBarPlan.DataGrid = Nothing
        Me.JS_GridBarPlan.Dock = System.Windows.Forms.DockStyle.Right
        Me.JS_GridBarPlan.DownEnabled = True
        Me.JS_GridBarPlan.DownTooltip = "Dời dòng xuống dưới"
        Me.JS_GridBarPlan.DownVisible = False
        Me.JS_GridBarPlan.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JS_GridBarPlan.Location = New System.Drawing.Point(972, 0)
        Me.JS_GridBarPlan.Name = "JS_GridBarPlan"
        Me.JS_GridBarPlan.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_GridBarPlan.PKID = "RowID"
        Me.JS_GridBarPlan.RemoveEnabled = True
        Me.JS_GridBarPlan.RemoveTooltip = "Xóa dòng"
        Me.JS_GridBarPlan.RemoveVisible = True
        Me.JS_GridBarPlan.Size = New System.Drawing.Size(30, 499)
        Me.JS_GridBarPlan.TabIndex = 2
        Me.JS_GridBarPlan.UpEnabled = True
        Me.JS_GridBarPlan.UpTooltip = "Di chuyển dòng lên trên"
        Me.JS_GridBarPlan.UpVisible = False
        Me.JS_GridBarPlan.Value = CType(0, Byte)
        'tabPlan
        Me.tabPlan.AttachedControl = Me.SuperTabControlPanel3
        Me.tabPlan.GlobalItem = False
        Me.tabPlan.Name = "tabPlan"
        Me.tabPlan.Text = "Kế hoạch tổng"
        'SuperTabControlPanel7
        Me.SuperTabControlPanel7.Controls.Add(Me.Panel3)
        Me.SuperTabControlPanel7.Controls.Add(Me.JS_GridBarOR)
        Me.SuperTabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel7.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel7.Name = "SuperTabControlPanel7"
        Me.SuperTabControlPanel7.Size = New System.Drawing.Size(1002, 499)
        Me.SuperTabControlPanel7.TabIndex = 0
        Me.SuperTabControlPanel7.TabItem = Me.tabOR
        'Panel3
        Me.Panel3.Controls.Add(Me.dgvOR)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(972, 499)
        Me.Panel3.TabIndex = 0
        'dgvOR
        Me.dgvOR.AllowUserToAddRows = False
        Me.dgvOR.AllowUserToDeleteRows = False
        Me.dgvOR.AllowUserToResizeRows = False
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Linen
        Me.dgvOR.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvOR.AutoColumnsName = True
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOR.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvOR.ControlAutoShow = True
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvOR.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgvOR.EnabledTop = True
        Me.dgvOR.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvOR.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvOR.IsFindAuto = True
        Me.dgvOR.IsHideZero = False
        Me.dgvOR.IsMenu = True
        Me.dgvOR.IsSearchBarEnable = True
        Me.dgvOR.IsShow = False
        Me.dgvOR.IsUseAdvMenu = False
        Me.dgvOR.IsUsedID = False
        Me.dgvOR.IsUseSearchBar = True
        Me.dgvOR.IsUseSummaryBar = True
        Me.dgvOR.Location = New System.Drawing.Point(26, 38)
        Me.dgvOR.LockedEdit = True
        Me.dgvOR.Name = "dgvOR"
        Me.dgvOR.RowHeadersWidth = 30
        Me.dgvOR.ShowRowNumber = True
        Me.dgvOR.Size = New System.Drawing.Size(211, 111)
        Me.dgvOR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvOR.SQLException = ""
        Me.dgvOR.SQLNoRow = ""
        Me.dgvOR.SQLOrder = ""
        Me.dgvOR.SQLResult = ""
        Me.dgvOR.SQLSelect = ""
        Me.dgvOR.SQLWhere = ""
        Me.dgvOR.TabIndex = 0
        'JS_GridBarOR
        Me.JS_GridBarOR.AddEnabled = True
        Me.JS_GridBarOR.AddTooltip = "Tách dòng"
        Me.JS_GridBarOR.AddVisible = True
        Me.JS_GridBarOR.BackColor = System.Drawing.Color.Transparent
        Me.JS_GridBarOR.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GridBarOR.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_GridBarOR.Copy1Enabled = True
        Me.JS_GridBarOR.Copy1Tooltip = ""
        Me.JS_GridBarOR.Copy1Visible = False
        Me.JS_GridBarOR.Copy2Enabled = True
        Me.JS_GridBarOR.Copy2Tooltip = ""
        Me.JS_GridBarOR.Copy2Visible = False
        Me.JS_GridBarOR.Data = Nothing
        Me.JS_GridBarOR.DataGrid = Nothing
        Me.JS_GridBarOR.Dock = System.Windows.Forms.DockStyle.Right
        Me.JS_GridBarOR.DownEnabled = True
        Me.JS_GridBarOR.DownTooltip = "Dời dòng xuống dưới"
        Me.JS_GridBarOR.DownVisible = False
        Me.JS_GridBarOR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JS_GridBarOR.Location = New System.Drawing.Point(972, 0)
        Me.JS_GridBarOR.Name = "JS_GridBarOR"
        Me.JS_GridBarOR.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_GridBarOR.PKID = "RowID"
        Me.JS_GridBarOR.RemoveEnabled = True
        Me.JS_GridBarOR.RemoveTooltip = "Xóa dòng"
        Me.JS_GridBarOR.RemoveVisible = True
        Me.JS_GridBarOR.Size = New System.Drawing.Size(30, 499)
        Me.JS_GridBarOR.TabIndex = 1
        Me.JS_GridBarOR.UpEnabled = True
        Me.JS_GridBarOR.UpTooltip = "Di chuyển dòng lên trên"
        Me.JS_GridBarOR.UpVisible = False
        Me.JS_GridBarOR.Value = CType(0, Byte)
        'tabOR
        Me.tabOR.AttachedControl = Me.SuperTabControlPanel7
        Me.tabOR.GlobalItem = False
        Me.tabOR.Name = "tabOR"
        Me.tabOR.Text = "Kế hoạch GC"
        'SuperTabControlPanel6
        Me.SuperTabControlPanel6.Controls.Add(Me.Panel2)
        Me.SuperTabControlPanel6.Controls.Add(Me.JS_GridBarMR)
        Me.SuperTabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel6.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel6.Name = "SuperTabControlPanel6"
        Me.SuperTabControlPanel6.Size = New System.Drawing.Size(1002, 499)
        Me.SuperTabControlPanel6.TabIndex = 0
        Me.SuperTabControlPanel6.TabItem = Me.tabMR
        'Panel2
        Me.Panel2.Controls.Add(Me.dgvMR)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(972, 499)
        Me.Panel2.TabIndex = 0
        'dgvMR
        Me.dgvMR.AllowUserToAddRows = False
        Me.dgvMR.AllowUserToDeleteRows = False
        Me.dgvMR.AllowUserToResizeRows = False
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.Linen
        Me.dgvMR.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle19
        Me.dgvMR.AutoColumnsName = True
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMR.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.dgvMR.ControlAutoShow = True
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMR.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgvMR.EnabledTop = True
        Me.dgvMR.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvMR.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvMR.IsFindAuto = True
        Me.dgvMR.IsHideZero = False
        Me.dgvMR.IsMenu = True
        Me.dgvMR.IsSearchBarEnable = True
        Me.dgvMR.IsShow = False
        Me.dgvMR.IsUseAdvMenu = False
        Me.dgvMR.IsUsedID = False
        Me.dgvMR.IsUseSearchBar = True
        Me.dgvMR.IsUseSummaryBar = True
        Me.dgvMR.Location = New System.Drawing.Point(65, 26)
        Me.dgvMR.LockedEdit = True
        Me.dgvMR.Name = "dgvMR"
        Me.dgvMR.RowHeadersWidth = 30
        Me.dgvMR.ShowRowNumber = True
        Me.dgvMR.Size = New System.Drawing.Size(186, 148)
        Me.dgvMR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvMR.SQLException = ""
        Me.dgvMR.SQLNoRow = ""
        Me.dgvMR.SQLOrder = ""
        Me.dgvMR.SQLResult = ""
        Me.dgvMR.SQLSelect = ""
        Me.dgvMR.SQLWhere = ""
        Me.dgvMR.TabIndex = 0
        'JS_GridBarMR
        Me.JS_GridBarMR.AddEnabled = True
        Me.JS_GridBarMR.AddTooltip = "Tách dòng"
        Me.JS_GridBarMR.AddVisible = True
        Me.JS_GridBarMR.BackColor = System.Drawing.Color.Transparent
        Me.JS_GridBarMR.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GridBarMR.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_GridBarMR.Copy1Enabled = True
        Me.JS_GridBarMR.Copy1Tooltip = ""
        Me.JS_GridBarMR.Copy1Visible = False
        Me.JS_GridBarMR.Copy2Enabled = True
        Me.JS_GridBarMR.Copy2Tooltip = ""
        Me.JS_GridBarMR.Copy2Visible = False
        Me.JS_GridBarMR.Data = Nothing
        Me.JS_GridBarMR.DataGrid = Nothing
        Me.JS_GridBarMR.Dock = System.Windows.Forms.DockStyle.Right
        Me.JS_GridBarMR.DownEnabled = True
        Me.JS_GridBarMR.DownTooltip = "Dời dòng xuống dưới"
        Me.JS_GridBarMR.DownVisible = False
        Me.JS_GridBarMR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JS_GridBarMR.Location = New System.Drawing.Point(972, 0)
        Me.JS_GridBarMR.Name = "JS_GridBarMR"
        Me.JS_GridBarMR.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_GridBarMR.PKID = "RowID"
        Me.JS_GridBarMR.RemoveEnabled = True
        Me.JS_GridBarMR.RemoveTooltip = "Xóa dòng"
        Me.JS_GridBarMR.RemoveVisible = True
        Me.JS_GridBarMR.Size = New System.Drawing.Size(30, 499)
        Me.JS_GridBarMR.TabIndex = 1
        Me.JS_GridBarMR.UpEnabled = True
        Me.JS_GridBarMR.UpTooltip = "Di chuyển dòng lên trên"
        Me.JS_GridBarMR.UpVisible = False
        Me.JS_GridBarMR.Value = CType(0, Byte)
        'tabMR
        Me.tabMR.AttachedControl = Me.SuperTabControlPanel6
        Me.tabMR.GlobalItem = False
        Me.tabMR.Name = "tabMR"
        Me.tabMR.Text = "Kế hoạch SX"
        'SuperTabControlPanel5
        Me.SuperTabControlPanel5.Controls.Add(Me.Panel1)
        Me.SuperTabControlPanel5.Controls.Add(Me.JS_GridBarPR)
        Me.SuperTabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(1002, 499)
        Me.SuperTabControlPanel5.TabIndex = 0
        Me.SuperTabControlPanel5.TabItem = Me.tabPR
        'Panel1
        Me.Panel1.Controls.Add(Me.dgvPR)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(972, 499)
        Me.Panel1.TabIndex = 0
        'dgvPR
        Me.dgvPR.AllowUserToAddRows = False
        Me.dgvPR.AllowUserToDeleteRows = False
        Me.dgvPR.AllowUserToResizeRows = False
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.Linen
        Me.dgvPR.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle22
        Me.dgvPR.AutoColumnsName = True
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPR.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.dgvPR.ControlAutoShow = True
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPR.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgvPR.EnabledTop = True
        Me.dgvPR.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvPR.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvPR.IsFindAuto = True
        Me.dgvPR.IsHideZero = False
        Me.dgvPR.IsMenu = True
        Me.dgvPR.IsSearchBarEnable = True
        Me.dgvPR.IsShow = False
        Me.dgvPR.IsUseAdvMenu = False
        Me.dgvPR.IsUsedID = False
        Me.dgvPR.IsUseSearchBar = True
        Me.dgvPR.IsUseSummaryBar = True
        Me.dgvPR.Location = New System.Drawing.Point(77, 35)
        Me.dgvPR.LockedEdit = True
        Me.dgvPR.Name = "dgvPR"
        Me.dgvPR.RowHeadersWidth = 30
        Me.dgvPR.ShowRowNumber = True
        Me.dgvPR.Size = New System.Drawing.Size(161, 128)
        Me.dgvPR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvPR.SQLException = ""
        Me.dgvPR.SQLNoRow = ""
        Me.dgvPR.SQLOrder = ""
        Me.dgvPR.SQLResult = ""
        Me.dgvPR.SQLSelect = ""
        Me.dgvPR.SQLWhere = ""
        Me.dgvPR.TabIndex = 0
        'JS_GridBarPR
        Me.JS_GridBarPR.AddEnabled = True
        Me.JS_GridBarPR.AddTooltip = "Tách dòng"
        Me.JS_GridBarPR.AddVisible = True
        Me.JS_GridBarPR.BackColor = System.Drawing.Color.Transparent
        Me.JS_GridBarPR.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GridBarPR.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_GridBarPR.Copy1Enabled = True
        Me.JS_GridBarPR.Copy1Tooltip = ""
        Me.JS_GridBarPR.Copy1Visible = False
        Me.JS_GridBarPR.Copy2Enabled = True
        Me.JS_GridBarPR.Copy2Tooltip = ""
        Me.JS_GridBarPR.Copy2Visible = False
        Me.JS_GridBarPR.Data = Nothing
        Me.JS_GridBarPR.DataGrid = Nothing
        Me.JS_GridBarPR.Dock = System.Windows.Forms.DockStyle.Right
        Me.JS_GridBarPR.DownEnabled = True
        Me.JS_GridBarPR.DownTooltip = "Dời dòng xuống dưới"
        Me.JS_GridBarPR.DownVisible = False
        Me.JS_GridBarPR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JS_GridBarPR.Location = New System.Drawing.Point(972, 0)
        Me.JS_GridBarPR.Name = "JS_GridBarPR"
        Me.JS_GridBarPR.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_GridBarPR.PKID = "RowID"
        Me.JS_GridBarPR.RemoveEnabled = True
        Me.JS_GridBarPR.RemoveTooltip = "Xóa dòng"
        Me.JS_GridBarPR.RemoveVisible = True
        Me.JS_GridBarPR.Size = New System.Drawing.Size(30, 499)
        Me.JS_GridBarPR.TabIndex = 1
        Me.JS_GridBarPR.UpEnabled = True
        Me.JS_GridBarPR.UpTooltip = "Di chuyển dòng lên trên"
        Me.JS_GridBarPR.UpVisible = False
        Me.JS_GridBarPR.Value = CType(0, Byte)
        'tabPR
        Me.tabPR.AttachedControl = Me.SuperTabControlPanel5
        Me.tabPR.GlobalItem = False
        Me.tabPR.Name = "tabPR"
        Me.tabPR.Text = "Kế hoạch Mua"
        'btnSOID
        Me.btnSOID.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSOID.Image = Global.Cyvotor.SI.My.Resources.Resources.Right
        Me.btnSOID.Name = "btnSOID"
        Me.btnSOID.Text = "1. Đọc Đơn hàng"
        'btnIAV
        Me.btnIAV.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnIAV.Image = Global.Cyvotor.SI.My.Resources.Resources.Edit
        Me.btnIAV.Name = "btnIAV"
        Me.btnIAV.Text = "2.Tồn kho"
        Me.btnIAV.Tooltip = "Tính tồn kho sẵn sàng"
        'btnRSV
        Me.btnRSV.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnRSV.Image = Global.Cyvotor.SI.My.Resources.Resources.Edit
        Me.btnRSV.Name = "btnRSV"
        Me.btnRSV.Text = "3. Điều chỉnh"
        Me.btnRSV.Tooltip = "Điều chỉnh lượng BTP/NL cần SX/Mua do giảm/tăng sản lượng TP/BTP cần SX/GC"
        'btnPlan
        Me.btnPlan.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPlan.Image = Global.Cyvotor.SI.My.Resources.Resources.Tag
        Me.btnPlan.Name = "btnPlan"
        Me.btnPlan.Text = "4. Chi tiết Kế hoạch"
        'btnTools
        Me.btnTools.AutoExpandOnClick = True
        Me.btnTools.BeginGroup = True
        Me.btnTools.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnTools.Image = Global.Cyvotor.SI.My.Resources.Resources.Tag
        Me.btnTools.Name = "btnTools"
        Me.btnTools.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnPlanSum, Me.btnIVB})
        Me.btnTools.Text = "Tiện ích"
        'btnPlanSum
        Me.btnPlanSum.Name = "btnPlanSum"
        Me.btnPlanSum.Text = "Xem/Sửa tổng số lượng Kế hoạch tổng"
        'btnIVB
        Me.btnIVB.Name = "btnIVB"
        Me.btnIVB.Text = "Kiểm tra tồn kho"
        'Label2
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(0, 142)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1002, 5)
        Me.Label2.TabIndex = 1
        'sptMaster
        Me.sptMaster.ControlBox.CloseBox.Name = ""
        Me.sptMaster.ControlBox.MenuBox.Name = ""
        Me.sptMaster.ControlBox.Name = ""
        Me.sptMaster.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.sptMaster.ControlBox.MenuBox, Me.sptMaster.ControlBox.CloseBox})
        Me.sptMaster.Controls.Add(Me.SuperTabControlPanel4)
        Me.sptMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.sptMaster.Location = New System.Drawing.Point(0, 0)
        Me.sptMaster.Name = "sptMaster"
        Me.sptMaster.ReorderTabsEnabled = True
        Me.sptMaster.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptMaster.SelectedTabIndex = 0
        Me.sptMaster.Size = New System.Drawing.Size(1002, 142)
        Me.sptMaster.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptMaster.TabIndex = 0
        Me.sptMaster.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabCommon})
        Me.sptMaster.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.sptMaster.Text = "SuperTabControl3"
        'SuperTabControlPanel4
        Me.SuperTabControlPanel4.CanvasColor = System.Drawing.Color.SteelBlue
        Me.SuperTabControlPanel4.Controls.Add(Me.JS_Panel1)
        Me.SuperTabControlPanel4.Controls.Add(Me.Label3)
        Me.SuperTabControlPanel4.Controls.Add(Me.JS_Panel2)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(1002, 119)
        Me.SuperTabControlPanel4.TabIndex = 0
        Me.SuperTabControlPanel4.TabItem = Me.tabCommon
        'JS_Panel1
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.txtObjectName)
        Me.JS_Panel1.Controls.Add(Me.txtObjectID)
        Me.JS_Panel1.Controls.Add(Me.txtSOID)
        Me.JS_Panel1.Controls.Add(Me.cldDocumentDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.txtMemoEG)
        Me.JS_Panel1.Controls.Add(Me.txtMemoVN)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel1.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(708, 109)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        'txtObjectName
        Me.txtObjectName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObjectName.BackColor = System.Drawing.SystemColors.Window
        Me.txtObjectName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtObjectName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtObjectName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtObjectName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtObjectName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtObjectName.Border.Class = "TextBoxBorder"
        Me.txtObjectName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtObjectName.Enabled = False
        Me.txtObjectName.FocusHighlightEnabled = True
        Me.txtObjectName.IsASCII = False
        Me.txtObjectName.Location = New System.Drawing.Point(242, 32)
        Me.txtObjectName.LockedEdit = False
        Me.txtObjectName.MaxLength = 250
        Me.txtObjectName.Name = "txtObjectName"
        Me.txtObjectName.PreventEnterBeep = True
        Me.txtObjectName.Size = New System.Drawing.Size(453, 20)
        Me.txtObjectName.TabIndex = 8
        'txtObjectID
        Me.txtObjectID.BackColor = System.Drawing.SystemColors.Window
        Me.txtObjectID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtObjectID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtObjectID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtObjectID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtObjectID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtObjectID.Border.Class = "TextBoxBorder"
        Me.txtObjectID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtObjectID.Enabled = False
        Me.txtObjectID.FocusHighlightEnabled = True
        Me.txtObjectID.IsASCII = False
        Me.txtObjectID.Location = New System.Drawing.Point(115, 32)
        Me.txtObjectID.LockedEdit = False
        Me.txtObjectID.Name = "txtObjectID"
        Me.txtObjectID.PreventEnterBeep = True
        Me.txtObjectID.Size = New System.Drawing.Size(120, 20)
        Me.txtObjectID.TabIndex = 7
        'txtSOID
        Me.txtSOID.BackColor = System.Drawing.SystemColors.Window
        Me.txtSOID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSOID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtSOID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSOID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSOID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSOID.Border.Class = "TextBoxBorder"
        Me.txtSOID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSOID.Enabled = False
        Me.txtSOID.FocusHighlightEnabled = True
        Me.txtSOID.IsASCII = False
        Me.txtSOID.Location = New System.Drawing.Point(115, 10)
        Me.txtSOID.LockedEdit = False
        Me.txtSOID.Name = "txtSOID"
        Me.txtSOID.PreventEnterBeep = True
        Me.txtSOID.Size = New System.Drawing.Size(120, 20)
        Me.txtSOID.TabIndex = 1
        'cldDocumentDate
        Me.cldDocumentDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDocumentDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDocumentDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldDocumentDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldDocumentDate.FocusHighlightEnabled = True
        Me.cldDocumentDate.Format = "dd/MM/yyyy"
        Me.cldDocumentDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDocumentDate.Location = New System.Drawing.Point(345, 10)
        Me.cldDocumentDate.LockedEdit = True
        Me.cldDocumentDate.Mask = "00/00/0000"
        Me.cldDocumentDate.Name = "cldDocumentDate"
        Me.cldDocumentDate.Size = New System.Drawing.Size(80, 20)
        Me.cldDocumentDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cldDocumentDate.TabIndex = 3
        Me.cldDocumentDate.Text = "25062015"
        Me.cldDocumentDate.Value = New Date(2015, 6, 25, 0, 0, 0, 0)
        'JS_Label5
        Me.JS_Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(242, 10)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 2
        Me.JS_Label5.Text = "Ngày lập KH:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        'JS_Label4
        Me.JS_Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 0
        Me.JS_Label4.Text = "Số đơn hàng:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        'JS_Label1
        Me.JS_Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 6
        Me.JS_Label1.Text = "Khách hàng:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        'cmbBranchID
        Me.cmbBranchID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBranchID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbBranchID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.Class = "TextBoxBorder"
        Me.cmbBranchID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbBranchID.Cached = Nothing
        Me.cmbBranchID.CacheID = Nothing
        Me.cmbBranchID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbBranchID.ColumnHeadersVisible = True
        Me.cmbBranchID.ColumnShow = CType(2, Byte)
        Me.cmbBranchID.FillterVisible = False
        Me.cmbBranchID.FocusHighlightEnabled = True
        Me.cmbBranchID.iAllow = CType(0, Byte)
        Me.cmbBranchID.iOption = CType(0, Byte)
        Me.cmbBranchID.IsASCII = True
        Me.cmbBranchID.IsEmbed = False
        Me.cmbBranchID.IsUseSP = False
        Me.cmbBranchID.Location = New System.Drawing.Point(503, 10)
        Me.cmbBranchID.LockedEdit = True
        Me.cmbBranchID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.PreventEnterBeep = True
        Me.cmbBranchID.RowHeadersVisible = True
        Me.cmbBranchID.SelectedIndex = -1
        Me.cmbBranchID.SelectedValue = ""
        Me.cmbBranchID.Size = New System.Drawing.Size(79, 20)
        Me.cmbBranchID.SQLSearchID = Nothing
        Me.cmbBranchID.SQLTableName = Nothing
        Me.cmbBranchID.SQLValueMember = Nothing
        Me.cmbBranchID.TabIndex = 5
        'JS_Label6
        Me.JS_Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(431, 10)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 4
        Me.JS_Label6.Text = "Chi nhánh:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        'txtMemoEG
        Me.txtMemoEG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMemoEG.BackColor = System.Drawing.SystemColors.Window
        Me.txtMemoEG.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMemoEG.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.Class = "TextBoxBorder"
        Me.txtMemoEG.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMemoEG.FocusHighlightEnabled = True
        Me.txtMemoEG.IsASCII = False
        Me.txtMemoEG.Location = New System.Drawing.Point(115, 76)
        Me.txtMemoEG.LockedEdit = True
        Me.txtMemoEG.MaxLength = 250
        Me.txtMemoEG.Name = "txtMemoEG"
        Me.txtMemoEG.PreventEnterBeep = True
        Me.txtMemoEG.Size = New System.Drawing.Size(580, 20)
        Me.txtMemoEG.TabIndex = 11
        'txtMemoVN
        Me.txtMemoVN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMemoVN.BackColor = System.Drawing.SystemColors.Window
        Me.txtMemoVN.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMemoVN.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.Class = "TextBoxBorder"
        Me.txtMemoVN.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMemoVN.FocusHighlightEnabled = True
        Me.txtMemoVN.IsASCII = False
        Me.txtMemoVN.Location = New System.Drawing.Point(115, 54)
        Me.txtMemoVN.LockedEdit = True
        Me.txtMemoVN.MaxLength = 250
        Me.txtMemoVN.Name = "txtMemoVN"
        Me.txtMemoVN.PreventEnterBeep = True
        Me.txtMemoVN.Size = New System.Drawing.Size(580, 20)
        Me.txtMemoVN.TabIndex = 10
        'JS_Label3
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 9
        Me.JS_Label3.Text = "Diễn giải:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        'Label3
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Location = New System.Drawing.Point(713, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(5, 109)
        Me.Label3.TabIndex = 2
        'JS_Panel2
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.JS_Panel2.Location = New System.Drawing.Point(718, 5)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(279, 109)
        Me.JS_Panel2.TabIndex = 1
        Me.JS_Panel2.Value = 0
        'tabCommon
        Me.tabCommon.AttachedControl = Me.SuperTabControlPanel4
        Me.tabCommon.GlobalItem = False
        Me.tabCommon.Name = "tabCommon"
        Me.tabCommon.Text = "Thông tin chung"
        'tabDetail
        Me.tabDetail.AttachedControl = Me.SuperTabControlPanel2
        Me.tabDetail.GlobalItem = False
        Me.tabDetail.Name = "tabDetail"
        Me.tabDetail.Text = "Chi tiết"
        'SuperTabControlPanel1
        Me.SuperTabControlPanel1.Controls.Add(Me.dgvList)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(1002, 670)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.tabList
        'dgvList
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.Linen
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle25
        Me.dgvList.AutoColumnsName = True
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.dgvList.ControlAutoShow = True
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle27
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.EnabledTop = True
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvList.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvList.IsFindAuto = True
        Me.dgvList.IsHideZero = False
        Me.dgvList.IsMenu = True
        Me.dgvList.IsSearchBarEnable = True
        Me.dgvList.IsShow = False
        Me.dgvList.IsUseAdvMenu = False
        Me.dgvList.IsUsedID = False
        Me.dgvList.IsUseSearchBar = True
        Me.dgvList.IsUseSummaryBar = False
        Me.dgvList.Location = New System.Drawing.Point(0, 0)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(1002, 670)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.SQLException = ""
        Me.dgvList.SQLNoRow = ""
        Me.dgvList.SQLOrder = ""
        Me.dgvList.SQLResult = ""
        Me.dgvList.SQLSelect = ""
        Me.dgvList.SQLWhere = ""
        Me.dgvList.TabIndex = 0
        'tabList
        Me.tabList.AttachedControl = Me.SuperTabControlPanel1
        Me.tabList.GlobalItem = False
        Me.tabList.Name = "tabList"
        Me.tabList.Text = "Danh sách"
        'lblSOMRowID
        Me.lblSOMRowID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblSOMRowID.Name = "lblSOMRowID"
        Me.lblSOMRowID.Stretch = True
        Me.lblSOMRowID.Width = 10
        'JS_ActionBar1
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddImage = CType(resources.GetObject("JS_ActionBar1.AddImage"), System.Drawing.Image)
        Me.JS_ActionBar1.AddText = "&Thêm"
        Me.JS_ActionBar1.AddVisible = True
        Me.JS_ActionBar1.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBar1.BarVisible = True
        Me.JS_ActionBar1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_ActionBar1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_ActionBar1.CanAdd = False
        Me.JS_ActionBar1.CanAP = False
        Me.JS_ActionBar1.CanCL = False
        Me.JS_ActionBar1.CanDel = False
        Me.JS_ActionBar1.CanEdit = False
        Me.JS_ActionBar1.CanLK = False
        Me.JS_ActionBar1.CanOP = False
        Me.JS_ActionBar1.CanPrt = False
        Me.JS_ActionBar1.CanRL = False
        Me.JS_ActionBar1.CanUL = False
        Me.JS_ActionBar1.CloseEnable = True
        Me.JS_ActionBar1.CloseText = "Đó&ng"
        Me.JS_ActionBar1.CloseVisible = True
        Me.JS_ActionBar1.DelEnable = True
        Me.JS_ActionBar1.DelText = "&Xóa"
        Me.JS_ActionBar1.DelVisible = True
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 701)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = True
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(1002, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 2
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        'SuperTooltip1
        Me.SuperTooltip1.DefaultTooltipSettings = New DevComponents.DotNetBar.SuperTooltipInfo("", "", "", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray)
        'SI_frmMasterPlan
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.sptList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "SI_frmMasterPlan"
        Me.Text = "Kế hoạch triển khai Đơn hàng"
        CType(Me.sptList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptList.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.sptDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptDetail.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.dgvPlan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel7.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.dgvOR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel6.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.dgvMR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel5.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvPR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sptMaster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptMaster.ResumeLayout(False)
        Me.SuperTabControlPanel4.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
