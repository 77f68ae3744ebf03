Partial Class QC_frmChecking
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QC_frmChecking))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.sptList = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sptDetail = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvItem = New Cyvotor.Libs.JS_GridX()
        Me.tabPlan = New DevComponents.DotNetBar.SuperTabItem()
        Me.btnDocID = New DevComponents.DotNetBar.ButtonItem()
        Me.ExpandableSplitter1 = New DevComponents.DotNetBar.ExpandableSplitter()
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgvSub = New Cyvotor.Libs.JS_GridX()
        Me.JS_GridBarS = New Cyvotor.Libs.JS_GridBar()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.sptMaster = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel()
        Me.btnDel = New Cyvotor.Libs.JS_Button()
        Me.btnPost = New Cyvotor.Libs.JS_Button()
        Me.cmbQCTransID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.chkIsPosted = New Cyvotor.Libs.JS_CheckBox()
        Me.cmbDebtAcctID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label35 = New Cyvotor.Libs.JS_Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.txtObjectName = New Cyvotor.Libs.JS_TextBox()
        Me.cmbObjectID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.cldDocumentDate = New Cyvotor.Libs.JS_Date()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.btnID = New Cyvotor.Libs.JS_Button()
        Me.txtDocumentID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.txtMemoEG = New Cyvotor.Libs.JS_TextBox()
        Me.txtMemoVN = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.tabCommon = New DevComponents.DotNetBar.SuperTabItem()
        Me.tabDetail = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvList = New Cyvotor.Libs.JS_GridX()
        Me.tabList = New DevComponents.DotNetBar.SuperTabItem()
        Me.lblStampID = New DevComponents.DotNetBar.LabelItem()
        Me.lblMRowID = New DevComponents.DotNetBar.LabelItem()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        CType(Me.sptList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptList.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.sptDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptDetail.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        CType(Me.dgvItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvSub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sptMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptMaster.SuspendLayout()
        Me.SuperTabControlPanel4.SuspendLayout()
        Me.JS_Panel2.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(3, 696)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1002, 5)
        Me.Label1.TabIndex = 1
        '
        'sptList
        '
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
        Me.sptList.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabList, Me.tabDetail, Me.lblStampID, Me.lblMRowID})
        Me.sptList.TabStyle = CType(6, DevComponents.DotNetBar.eSuperTabStyle)
        Me.sptList.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.sptDetail)
        Me.SuperTabControlPanel2.Controls.Add(Me.ExpandableSplitter1)
        Me.SuperTabControlPanel2.Controls.Add(Me.SuperTabControl1)
        Me.SuperTabControlPanel2.Controls.Add(Me.Label2)
        Me.SuperTabControlPanel2.Controls.Add(Me.sptMaster)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(1002, 670)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.tabDetail
        '
        'sptDetail
        '
        Me.sptDetail.ControlBox.CloseBox.Name = ""
        Me.sptDetail.ControlBox.MenuBox.Name = ""
        Me.sptDetail.ControlBox.Name = ""
        Me.sptDetail.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.sptDetail.ControlBox.MenuBox, Me.sptDetail.ControlBox.CloseBox})
        Me.sptDetail.Controls.Add(Me.SuperTabControlPanel3)
        Me.sptDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sptDetail.ItemPadding.Left = 5
        Me.sptDetail.Location = New System.Drawing.Point(0, 149)
        Me.sptDetail.Name = "sptDetail"
        Me.sptDetail.ReorderTabsEnabled = True
        Me.sptDetail.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptDetail.SelectedTabIndex = 0
        Me.sptDetail.Size = New System.Drawing.Size(420, 521)
        Me.sptDetail.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptDetail.TabIndex = 2
        Me.sptDetail.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabPlan, Me.btnDocID})
        Me.sptDetail.TabStyle = CType(1, DevComponents.DotNetBar.eSuperTabStyle)
        Me.sptDetail.Text = "SuperTabControl2"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.dgvItem)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(420, 498)
        Me.SuperTabControlPanel3.TabIndex = 1
        Me.SuperTabControlPanel3.TabItem = Me.tabPlan
        '
        'dgvItem
        '
        Me.dgvItem.AllowUserToAddRows = False
        Me.dgvItem.AllowUserToDeleteRows = False
        Me.dgvItem.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Linen
        Me.dgvItem.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvItem.AutoColumnsName = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvItem.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvItem.ControlAutoShow = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvItem.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvItem.EnabledTop = True
        Me.dgvItem.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvItem.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvItem.IsFindAuto = True
        Me.dgvItem.IsHideZero = False
        Me.dgvItem.IsMenu = True
        Me.dgvItem.IsSearchBarEnable = True
        Me.dgvItem.IsShow = False
        Me.dgvItem.IsUseAdvMenu = False
        Me.dgvItem.IsUsedID = False
        Me.dgvItem.IsUseSearchBar = True
        Me.dgvItem.IsUseSummaryBar = True
        Me.dgvItem.Location = New System.Drawing.Point(168, 167)
        Me.dgvItem.LockedEdit = True
        Me.dgvItem.Name = "dgvItem"
        Me.dgvItem.RowHeadersWidth = 30
        Me.dgvItem.ShowRowNumber = True
        Me.dgvItem.Size = New System.Drawing.Size(199, 97)
        Me.dgvItem.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvItem.SQLException = ""
        Me.dgvItem.SQLNoRow = ""
        Me.dgvItem.SQLOrder = ""
        Me.dgvItem.SQLResult = ""
        Me.dgvItem.SQLSelect = ""
        Me.dgvItem.SQLWhere = ""
        Me.dgvItem.TabIndex = 0
        '
        'tabPlan
        '
        Me.tabPlan.AttachedControl = Me.SuperTabControlPanel3
        Me.tabPlan.GlobalItem = False
        Me.tabPlan.Name = "tabPlan"
        Me.tabPlan.Text = "Hàng kiểm tra"
        '
        'btnDocID
        '
        Me.btnDocID.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnDocID.Name = "btnDocID"
        Me.btnDocID.Symbol = ChrW(&HF063)
        Me.btnDocID.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnDocID.SymbolSize = 12.0!
        Me.btnDocID.Text = "Đọc Chứng từ"
        '
        'ExpandableSplitter1
        '
        Me.ExpandableSplitter1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ExpandableSplitter1.BackColor2 = System.Drawing.Color.Empty
        Me.ExpandableSplitter1.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandableSplitter1.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandableSplitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.ExpandableSplitter1.ExpandableControl = Me.SuperTabControl1
        Me.ExpandableSplitter1.ExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(75, Byte), Integer))
        Me.ExpandableSplitter1.ExpandFillColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground2
        Me.ExpandableSplitter1.ExpandLineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ExpandableSplitter1.ExpandLineColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandableSplitter1.GripDarkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ExpandableSplitter1.GripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandableSplitter1.GripLightColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.ExpandableSplitter1.GripLightColorSchemePart = CType(41, DevComponents.DotNetBar.eColorSchemePart)
        Me.ExpandableSplitter1.HotBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.ExpandableSplitter1.HotBackColor2 = System.Drawing.Color.Empty
        Me.ExpandableSplitter1.HotBackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandableSplitter1.HotBackColorSchemePart = CType(18, DevComponents.DotNetBar.eColorSchemePart)
        Me.ExpandableSplitter1.HotExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(75, Byte), Integer))
        Me.ExpandableSplitter1.HotExpandFillColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground2
        Me.ExpandableSplitter1.HotExpandLineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ExpandableSplitter1.HotExpandLineColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandableSplitter1.HotGripDarkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ExpandableSplitter1.HotGripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandableSplitter1.HotGripLightColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.ExpandableSplitter1.HotGripLightColorSchemePart = CType(41, DevComponents.DotNetBar.eColorSchemePart)
        Me.ExpandableSplitter1.Location = New System.Drawing.Point(420, 149)
        Me.ExpandableSplitter1.Name = "ExpandableSplitter1"
        Me.ExpandableSplitter1.Size = New System.Drawing.Size(6, 521)
        Me.ExpandableSplitter1.Style = CType(1, DevComponents.DotNetBar.eSplitterStyle)
        Me.ExpandableSplitter1.TabIndex = 3
        Me.ExpandableSplitter1.TabStop = False
        '
        'SuperTabControl1
        '
        Me.SuperTabControl1.ControlBox.CloseBox.Name = ""
        Me.SuperTabControl1.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl1.ControlBox.Name = ""
        Me.SuperTabControl1.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl1.ControlBox.MenuBox, Me.SuperTabControl1.ControlBox.CloseBox})
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel5)
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Right
        Me.SuperTabControl1.Location = New System.Drawing.Point(426, 149)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.ReorderTabsEnabled = True
        Me.SuperTabControl1.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl1.SelectedTabIndex = 0
        Me.SuperTabControl1.Size = New System.Drawing.Size(576, 521)
        Me.SuperTabControl1.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl1.TabIndex = 4
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1})
        Me.SuperTabControl1.TabStyle = CType(1, DevComponents.DotNetBar.eSuperTabStyle)
        '
        'SuperTabControlPanel5
        '
        Me.SuperTabControlPanel5.Controls.Add(Me.Panel1)
        Me.SuperTabControlPanel5.Controls.Add(Me.JS_GridBarS)
        Me.SuperTabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(576, 498)
        Me.SuperTabControlPanel5.TabIndex = 1
        Me.SuperTabControlPanel5.TabItem = Me.SuperTabItem1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvSub)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(546, 498)
        Me.Panel1.TabIndex = 3
        '
        'dgvSub
        '
        Me.dgvSub.AllowUserToAddRows = False
        Me.dgvSub.AllowUserToDeleteRows = False
        Me.dgvSub.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Linen
        Me.dgvSub.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvSub.AutoColumnsName = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSub.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvSub.ControlAutoShow = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSub.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvSub.EnabledTop = True
        Me.dgvSub.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvSub.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvSub.IsFindAuto = True
        Me.dgvSub.IsHideZero = False
        Me.dgvSub.IsMenu = True
        Me.dgvSub.IsSearchBarEnable = True
        Me.dgvSub.IsShow = False
        Me.dgvSub.IsUseAdvMenu = False
        Me.dgvSub.IsUsedID = False
        Me.dgvSub.IsUseSearchBar = True
        Me.dgvSub.IsUseSummaryBar = True
        Me.dgvSub.Location = New System.Drawing.Point(32, 59)
        Me.dgvSub.LockedEdit = True
        Me.dgvSub.Name = "dgvSub"
        Me.dgvSub.RowHeadersWidth = 30
        Me.dgvSub.ShowRowNumber = True
        Me.dgvSub.Size = New System.Drawing.Size(199, 97)
        Me.dgvSub.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvSub.SQLException = ""
        Me.dgvSub.SQLNoRow = ""
        Me.dgvSub.SQLOrder = ""
        Me.dgvSub.SQLResult = ""
        Me.dgvSub.SQLSelect = ""
        Me.dgvSub.SQLWhere = ""
        Me.dgvSub.TabIndex = 1
        '
        'JS_GridBarS
        '
        Me.JS_GridBarS.AddEnabled = True
        Me.JS_GridBarS.AddTooltip = "Tách dòng"
        Me.JS_GridBarS.AddVisible = True
        Me.JS_GridBarS.BackColor = System.Drawing.Color.Transparent
        Me.JS_GridBarS.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GridBarS.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_GridBarS.Copy1Enabled = True
        Me.JS_GridBarS.Copy1Tooltip = ""
        Me.JS_GridBarS.Copy1Visible = False
        Me.JS_GridBarS.Copy2Enabled = True
        Me.JS_GridBarS.Copy2Tooltip = ""
        Me.JS_GridBarS.Copy2Visible = False
        Me.JS_GridBarS.Data = Nothing
        Me.JS_GridBarS.DataGrid = Nothing
        Me.JS_GridBarS.Dock = System.Windows.Forms.DockStyle.Right
        Me.JS_GridBarS.DownEnabled = True
        Me.JS_GridBarS.DownTooltip = "Dời dòng xuống dưới"
        Me.JS_GridBarS.DownVisible = True
        Me.JS_GridBarS.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JS_GridBarS.Location = New System.Drawing.Point(546, 0)
        Me.JS_GridBarS.Name = "JS_GridBarS"
        Me.JS_GridBarS.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_GridBarS.PKID = "RowID"
        Me.JS_GridBarS.RemoveEnabled = True
        Me.JS_GridBarS.RemoveTooltip = "Xóa dòng"
        Me.JS_GridBarS.RemoveVisible = True
        Me.JS_GridBarS.Size = New System.Drawing.Size(30, 498)
        Me.JS_GridBarS.TabIndex = 2
        Me.JS_GridBarS.UpEnabled = True
        Me.JS_GridBarS.UpTooltip = "Di chuyển dòng lên trên"
        Me.JS_GridBarS.UpVisible = True
        Me.JS_GridBarS.Value = CType(0, Byte)
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel5
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "Chi tiết lỗi"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(0, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1002, 5)
        Me.Label2.TabIndex = 1
        '
        'sptMaster
        '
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
        Me.sptMaster.Size = New System.Drawing.Size(1002, 144)
        Me.sptMaster.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptMaster.TabIndex = 0
        Me.sptMaster.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabCommon})
        Me.sptMaster.TabStyle = CType(1, DevComponents.DotNetBar.eSuperTabStyle)
        Me.sptMaster.Text = "SuperTabControl3"
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.CanvasColor = System.Drawing.Color.SteelBlue
        Me.SuperTabControlPanel4.Controls.Add(Me.JS_Panel2)
        Me.SuperTabControlPanel4.Controls.Add(Me.Label3)
        Me.SuperTabControlPanel4.Controls.Add(Me.JS_Panel1)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(1002, 121)
        Me.SuperTabControlPanel4.TabIndex = 0
        Me.SuperTabControlPanel4.TabItem = Me.tabCommon
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.btnDel)
        Me.JS_Panel2.Controls.Add(Me.btnPost)
        Me.JS_Panel2.Controls.Add(Me.cmbQCTransID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label5)
        Me.JS_Panel2.Controls.Add(Me.chkIsPosted)
        Me.JS_Panel2.Controls.Add(Me.cmbDebtAcctID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label35)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel2.Location = New System.Drawing.Point(562, 5)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(435, 111)
        Me.JS_Panel2.TabIndex = 1
        Me.JS_Panel2.Value = 0
        '
        'btnDel
        '
        Me.btnDel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDel.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnDel.Location = New System.Drawing.Point(281, 34)
        Me.btnDel.LockedEdit = False
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(141, 20)
        Me.btnDel.Style = CType(6, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnDel.Symbol = ChrW(&HF00D)
        Me.btnDel.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnDel.SymbolSize = 12.0!
        Me.btnDel.TabIndex = 6
        Me.btnDel.TabStop = False
        Me.btnDel.Tag2 = Nothing
        Me.btnDel.Text = "Hủy Cập nhật công nợ"
        '
        'btnPost
        '
        Me.btnPost.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPost.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnPost.Location = New System.Drawing.Point(281, 12)
        Me.btnPost.LockedEdit = False
        Me.btnPost.Name = "btnPost"
        Me.btnPost.Size = New System.Drawing.Size(141, 20)
        Me.btnPost.Style = CType(6, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnPost.Symbol = ChrW(&HF00C)
        Me.btnPost.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPost.SymbolSize = 12.0!
        Me.btnPost.TabIndex = 5
        Me.btnPost.TabStop = False
        Me.btnPost.Tag2 = Nothing
        Me.btnPost.Text = "Cập nhật lại công nợ"
        '
        'cmbQCTransID
        '
        Me.cmbQCTransID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbQCTransID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbQCTransID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbQCTransID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbQCTransID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbQCTransID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbQCTransID.Border.Class = "TextBoxBorder"
        Me.cmbQCTransID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbQCTransID.Cached = Nothing
        Me.cmbQCTransID.CacheID = vbNullString
        Me.cmbQCTransID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbQCTransID.ColumnHeadersVisible = True
        Me.cmbQCTransID.ColumnShow = CType(2, Byte)
        Me.cmbQCTransID.FillterVisible = False
        Me.cmbQCTransID.FocusHighlightEnabled = True
        Me.cmbQCTransID.iAllow = CType(0, Byte)
        Me.cmbQCTransID.iOption = CType(0, Byte)
        Me.cmbQCTransID.IsASCII = True
        Me.cmbQCTransID.IsEmbed = False
        Me.cmbQCTransID.IsUseSP = False
        Me.cmbQCTransID.Location = New System.Drawing.Point(135, 12)
        Me.cmbQCTransID.LockedEdit = True
        Me.cmbQCTransID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbQCTransID.Name = "cmbQCTransID"
        Me.cmbQCTransID.PreventEnterBeep = True
        Me.cmbQCTransID.RowHeadersVisible = True
        Me.cmbQCTransID.SelectedIndex = -1
        Me.cmbQCTransID.SelectedValue = ""
        Me.cmbQCTransID.Size = New System.Drawing.Size(100, 20)
        Me.cmbQCTransID.SQLSearchID = vbNullString
        Me.cmbQCTransID.SQLTableName = Nothing
        Me.cmbQCTransID.SQLValueMember = Nothing
        Me.cmbQCTransID.TabIndex = 1
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(12, 12)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(121, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 0
        Me.JS_Label5.Text = "Kiểm tra cho nghiệp vụ:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'chkIsPosted
        '
        Me.chkIsPosted.AutoSize = True
        Me.chkIsPosted.Enabled = False
        Me.chkIsPosted.Location = New System.Drawing.Point(12, 57)
        Me.chkIsPosted.LockedEdit = False
        Me.chkIsPosted.Name = "chkIsPosted"
        Me.chkIsPosted.Size = New System.Drawing.Size(141, 18)
        Me.chkIsPosted.TabIndex = 4
        Me.chkIsPosted.TabStop = False
        Me.chkIsPosted.Text = "Đã cập nhật lại công nợ"
        Me.chkIsPosted.UseVisualStyleBackColor = True
        '
        'cmbDebtAcctID
        '
        Me.cmbDebtAcctID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDebtAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDebtAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbDebtAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDebtAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDebtAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDebtAcctID.Border.Class = "TextBoxBorder"
        Me.cmbDebtAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbDebtAcctID.Cached = Nothing
        Me.cmbDebtAcctID.CacheID = vbNullString
        Me.cmbDebtAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbDebtAcctID.ColumnHeadersVisible = True
        Me.cmbDebtAcctID.ColumnShow = CType(2, Byte)
        Me.cmbDebtAcctID.FillterVisible = False
        Me.cmbDebtAcctID.FocusHighlightEnabled = True
        Me.cmbDebtAcctID.iAllow = CType(0, Byte)
        Me.cmbDebtAcctID.iOption = CType(0, Byte)
        Me.cmbDebtAcctID.IsASCII = True
        Me.cmbDebtAcctID.IsEmbed = False
        Me.cmbDebtAcctID.IsUseSP = False
        Me.cmbDebtAcctID.Location = New System.Drawing.Point(135, 34)
        Me.cmbDebtAcctID.LockedEdit = True
        Me.cmbDebtAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbDebtAcctID.Name = "cmbDebtAcctID"
        Me.cmbDebtAcctID.PreventEnterBeep = True
        Me.cmbDebtAcctID.RowHeadersVisible = True
        Me.cmbDebtAcctID.SelectedIndex = -1
        Me.cmbDebtAcctID.SelectedValue = ""
        Me.cmbDebtAcctID.Size = New System.Drawing.Size(100, 20)
        Me.cmbDebtAcctID.SQLSearchID = vbNullString
        Me.cmbDebtAcctID.SQLTableName = Nothing
        Me.cmbDebtAcctID.SQLValueMember = Nothing
        Me.cmbDebtAcctID.TabIndex = 3
        '
        'JS_Label35
        '
        Me.JS_Label35.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label35.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label35.ForeColor = System.Drawing.Color.White
        Me.JS_Label35.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label35.GradientRightToLeft = False
        Me.JS_Label35.Location = New System.Drawing.Point(12, 34)
        Me.JS_Label35.Name = "JS_Label35"
        Me.JS_Label35.Size = New System.Drawing.Size(121, 20)
        Me.JS_Label35.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label35.TabIndex = 2
        Me.JS_Label35.Text = "Tài khoản công nợ:"
        Me.JS_Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label35.UseGradient = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(557, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(5, 111)
        Me.Label3.TabIndex = 2
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.txtObjectName)
        Me.JS_Panel1.Controls.Add(Me.cmbObjectID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.cldDocumentDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.btnID)
        Me.JS_Panel1.Controls.Add(Me.txtDocumentID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.txtMemoEG)
        Me.JS_Panel1.Controls.Add(Me.txtMemoVN)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.JS_Panel1.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(552, 111)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'txtObjectName
        '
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
        Me.txtObjectName.Location = New System.Drawing.Point(245, 34)
        Me.txtObjectName.LockedEdit = False
        Me.txtObjectName.Name = "txtObjectName"
        Me.txtObjectName.PreventEnterBeep = True
        Me.txtObjectName.Size = New System.Drawing.Size(292, 20)
        Me.txtObjectName.TabIndex = 10
        '
        'cmbObjectID
        '
        Me.cmbObjectID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbObjectID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbObjectID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbObjectID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbObjectID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbObjectID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbObjectID.Border.Class = "TextBoxBorder"
        Me.cmbObjectID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbObjectID.Cached = Nothing
        Me.cmbObjectID.CacheID = vbNullString
        Me.cmbObjectID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbObjectID.ColumnHeadersVisible = True
        Me.cmbObjectID.ColumnShow = CType(2, Byte)
        Me.cmbObjectID.FillterVisible = False
        Me.cmbObjectID.FocusHighlightEnabled = True
        Me.cmbObjectID.iAllow = CType(0, Byte)
        Me.cmbObjectID.iOption = CType(0, Byte)
        Me.cmbObjectID.IsASCII = True
        Me.cmbObjectID.IsEmbed = False
        Me.cmbObjectID.IsUseSP = False
        Me.cmbObjectID.Location = New System.Drawing.Point(117, 34)
        Me.cmbObjectID.LockedEdit = True
        Me.cmbObjectID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbObjectID.Name = "cmbObjectID"
        Me.cmbObjectID.PreventEnterBeep = True
        Me.cmbObjectID.RowHeadersVisible = True
        Me.cmbObjectID.SelectedIndex = -1
        Me.cmbObjectID.SelectedValue = ""
        Me.cmbObjectID.Size = New System.Drawing.Size(120, 20)
        Me.cmbObjectID.SQLSearchID = vbNullString
        Me.cmbObjectID.SQLTableName = Nothing
        Me.cmbObjectID.SQLValueMember = Nothing
        Me.cmbObjectID.TabIndex = 9
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(14, 34)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 8
        Me.JS_Label4.Text = "Đối tượng:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'cmbBranchID
        '
        Me.cmbBranchID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBranchID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbBranchID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.Class = "TextBoxBorder"
        Me.cmbBranchID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbBranchID.Cached = Nothing
        Me.cmbBranchID.CacheID = vbNullString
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
        Me.cmbBranchID.Location = New System.Drawing.Point(477, 12)
        Me.cmbBranchID.LockedEdit = True
        Me.cmbBranchID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.PreventEnterBeep = True
        Me.cmbBranchID.RowHeadersVisible = True
        Me.cmbBranchID.SelectedIndex = -1
        Me.cmbBranchID.SelectedValue = ""
        Me.cmbBranchID.Size = New System.Drawing.Size(60, 20)
        Me.cmbBranchID.SQLSearchID = vbNullString
        Me.cmbBranchID.SQLTableName = Nothing
        Me.cmbBranchID.SQLValueMember = Nothing
        Me.cmbBranchID.TabIndex = 6
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(405, 12)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 5
        Me.JS_Label6.Text = "Chi nhánh:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'cldDocumentDate
        '
        '
        '
        '
        Me.cldDocumentDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDocumentDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDocumentDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldDocumentDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldDocumentDate.FocusHighlightEnabled = True
        Me.cldDocumentDate.Format = "Short"
        Me.cldDocumentDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDocumentDate.Location = New System.Drawing.Point(317, 12)
        Me.cldDocumentDate.LockedEdit = True
        Me.cldDocumentDate.Mask = "00/00/0000"
        Me.cldDocumentDate.Name = "cldDocumentDate"
        Me.cldDocumentDate.Size = New System.Drawing.Size(80, 20)
        Me.cldDocumentDate.TabIndex = 4
        Me.cldDocumentDate.Text = "18072013"
        Me.cldDocumentDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(245, 12)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 3
        Me.JS_Label2.Text = "Ngày lập:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'btnID
        '
        Me.btnID.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnID.ColorTable = CType(8, DevComponents.DotNetBar.eButtonColor)
        Me.btnID.Location = New System.Drawing.Point(219, 14)
        Me.btnID.LockedEdit = False
        Me.btnID.Name = "btnID"
        Me.btnID.Size = New System.Drawing.Size(16, 16)
        Me.btnID.Style = CType(6, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnID.TabIndex = 2
        Me.btnID.TabStop = False
        Me.btnID.Tag2 = Nothing
        Me.btnID.Text = "..."
        '
        'txtDocumentID
        '
        Me.txtDocumentID.BackColor = System.Drawing.SystemColors.Window
        Me.txtDocumentID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDocumentID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.Class = "TextBoxBorder"
        Me.txtDocumentID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDocumentID.FocusHighlightEnabled = True
        Me.txtDocumentID.IsASCII = True
        Me.txtDocumentID.Location = New System.Drawing.Point(117, 12)
        Me.txtDocumentID.LockedEdit = True
        Me.txtDocumentID.MaxLength = 15
        Me.txtDocumentID.Name = "txtDocumentID"
        Me.txtDocumentID.PreventEnterBeep = True
        Me.txtDocumentID.Size = New System.Drawing.Size(120, 20)
        Me.txtDocumentID.TabIndex = 1
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(14, 12)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Số chứng từ:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'txtMemoEG
        '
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
        Me.txtMemoEG.Location = New System.Drawing.Point(116, 78)
        Me.txtMemoEG.LockedEdit = True
        Me.txtMemoEG.MaxLength = 250
        Me.txtMemoEG.Name = "txtMemoEG"
        Me.txtMemoEG.PreventEnterBeep = True
        Me.txtMemoEG.Size = New System.Drawing.Size(421, 20)
        Me.txtMemoEG.TabIndex = 13
        '
        'txtMemoVN
        '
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
        Me.txtMemoVN.Location = New System.Drawing.Point(116, 56)
        Me.txtMemoVN.LockedEdit = True
        Me.txtMemoVN.MaxLength = 250
        Me.txtMemoVN.Name = "txtMemoVN"
        Me.txtMemoVN.PreventEnterBeep = True
        Me.txtMemoVN.Size = New System.Drawing.Size(421, 20)
        Me.txtMemoVN.TabIndex = 12
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(14, 56)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 11
        Me.JS_Label3.Text = "Nội dung:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'tabCommon
        '
        Me.tabCommon.AttachedControl = Me.SuperTabControlPanel4
        Me.tabCommon.GlobalItem = False
        Me.tabCommon.Name = "tabCommon"
        Me.tabCommon.Text = "3.Thông tin chung"
        '
        'tabDetail
        '
        Me.tabDetail.AttachedControl = Me.SuperTabControlPanel2
        Me.tabDetail.GlobalItem = False
        Me.tabDetail.Name = "tabDetail"
        Me.tabDetail.Text = "2.Chi tiết"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.dgvList)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(1002, 670)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.tabList
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Linen
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvList.AutoColumnsName = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvList.ControlAutoShow = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle9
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
        '
        'tabList
        '
        Me.tabList.AttachedControl = Me.SuperTabControlPanel1
        Me.tabList.GlobalItem = False
        Me.tabList.Name = "tabList"
        Me.tabList.Text = "1.Danh sách"
        '
        'lblStampID
        '
        Me.lblStampID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblStampID.Name = "lblStampID"
        Me.lblStampID.Stretch = True
        Me.lblStampID.Width = 10
        '
        'lblMRowID
        '
        Me.lblMRowID.Name = "lblMRowID"
        Me.lblMRowID.Stretch = True
        '
        'JS_ActionBar1
        '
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
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.DefaultTooltipSettings = New DevComponents.DotNetBar.SuperTooltipInfo("", "", "", Nothing, Nothing, CType(17, DevComponents.DotNetBar.eTooltipColor))
        '
        'QC_frmChecking
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.sptList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "QC_frmChecking"
        Me.Text = "Kiểm tra chất lượng"
        CType(Me.sptList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptList.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.sptDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptDetail.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        CType(Me.dgvItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel5.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sptMaster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptMaster.ResumeLayout(False)
        Me.SuperTabControlPanel4.ResumeLayout(False)
        Me.JS_Panel2.ResumeLayout(False)
        Me.JS_Panel2.PerformLayout()
        Me.JS_Panel1.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
