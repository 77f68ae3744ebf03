Partial Class PM_frmProductionOrder
    Inherits Cyvotor.Libs.JS_Form

    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle79 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle81 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle82 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle83 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle85 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle86 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle87 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle88 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle89 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PM_frmProductionOrder))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.sptList = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sptDetail = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgvF = New Cyvotor.Libs.JS_GridX()
        Me.JS_GridBarF = New Cyvotor.Libs.JS_GridBar()
        Me.tabFItem = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel7 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.dgvM = New Cyvotor.Libs.JS_GridX()
        Me.JS_GridBarM = New Cyvotor.Libs.JS_GridBar()
        Me.tabMItem = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.dgvS = New Cyvotor.Libs.JS_GridX()
        Me.JS_GridBarS = New Cyvotor.Libs.JS_GridBar()
        Me.tabSItem = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel8 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.dgvJ = New Cyvotor.Libs.JS_GridX()
        Me.JS_GridBarJ = New Cyvotor.Libs.JS_GridBar()
        Me.tabJob = New DevComponents.DotNetBar.SuperTabItem()
        Me.btnCalcM = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCalcJ = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPP = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPPID = New DevComponents.DotNetBar.ButtonItem()
        Me.btnMQID = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSOID = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSMP = New DevComponents.DotNetBar.ButtonItem()
        Me.btnTools = New DevComponents.DotNetBar.ButtonItem()
        Me.btnIVB = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem2 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCFI = New DevComponents.DotNetBar.ButtonItem()
        Me.btnBOM = New DevComponents.DotNetBar.ButtonItem()
        Me.btnScrap = New DevComponents.DotNetBar.ButtonItem()
        Me.btnAlloF = New DevComponents.DotNetBar.ButtonItem()
        Me.btnAlloM = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuDelZero = New DevComponents.DotNetBar.ButtonItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.sptGeneral = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.txtProfileName = New Cyvotor.Libs.JS_TextBox()
        Me.cmbProfileID = New Cyvotor.Libs.JS_ComboEx()
        Me.cmbFactoryID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label22 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.txtObjectName = New Cyvotor.Libs.JS_TextBox()
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.txtMemoEG = New Cyvotor.Libs.JS_TextBox()
        Me.cmbObjectID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.txtMemoVN = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.cldDocumentDate = New Cyvotor.Libs.JS_Date()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.btnID = New Cyvotor.Libs.JS_Button()
        Me.txtDocumentID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel()
        Me.chkIsAllowLessZero = New Cyvotor.Libs.JS_CheckBox()
        Me.nudiApp = New Cyvotor.Libs.JS_NumericUpDown()
        Me.txtiAppName = New Cyvotor.Libs.JS_TextBox()
        Me.cmbiStatus = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label()
        Me.txtiStatusName = New Cyvotor.Libs.JS_TextBox()
        Me.cmbExecutorID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label()
        Me.tabGeneral = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.txtRemarks = New Cyvotor.Libs.JS_TextBox()
        Me.tabOther = New DevComponents.DotNetBar.SuperTabItem()
        Me.btnText = New DevComponents.DotNetBar.ButtonItem()
        Me.tabDoc = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvList = New Cyvotor.Libs.JS_GridX()
        Me.tabList = New DevComponents.DotNetBar.SuperTabItem()
        Me.lblMRowID = New DevComponents.DotNetBar.LabelItem()
        Me.lblStampID = New DevComponents.DotNetBar.LabelItem()
        Me.lblPPID = New DevComponents.DotNetBar.LabelItem()
        Me.lblSOID = New DevComponents.DotNetBar.LabelItem()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        CType(Me.sptList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptList.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.sptDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptDetail.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel7.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgvM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.dgvS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel8.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.dgvJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sptGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptGeneral.SuspendLayout()
        Me.SuperTabControlPanel4.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.JS_Panel2.SuspendLayout()
        CType(Me.nudiApp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel6.SuspendLayout()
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
        Me.Label1.Size = New System.Drawing.Size(1278, 5)
        Me.Label1.TabIndex = 1
        '
        'sptList
        '
        '
        '
        '
        Me.sptList.ControlBox.CloseBox.Name = ""
        '
        '
        '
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
        Me.sptList.Size = New System.Drawing.Size(1278, 693)
        Me.sptList.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptList.TabIndex = 0
        Me.sptList.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabList, Me.tabDoc, Me.lblMRowID, Me.lblStampID, Me.lblPPID, Me.lblSOID})
        Me.sptList.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.BlueMarble
        Me.sptList.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.sptDetail)
        Me.SuperTabControlPanel2.Controls.Add(Me.Label2)
        Me.SuperTabControlPanel2.Controls.Add(Me.sptGeneral)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(1278, 670)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.tabDoc
        '
        'sptDetail
        '
        '
        '
        '
        Me.sptDetail.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.sptDetail.ControlBox.MenuBox.Name = ""
        Me.sptDetail.ControlBox.Name = ""
        Me.sptDetail.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.sptDetail.ControlBox.MenuBox, Me.sptDetail.ControlBox.CloseBox})
        Me.sptDetail.Controls.Add(Me.SuperTabControlPanel3)
        Me.sptDetail.Controls.Add(Me.SuperTabControlPanel7)
        Me.sptDetail.Controls.Add(Me.SuperTabControlPanel5)
        Me.sptDetail.Controls.Add(Me.SuperTabControlPanel8)
        Me.sptDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sptDetail.ItemPadding.Left = 5
        Me.sptDetail.Location = New System.Drawing.Point(0, 144)
        Me.sptDetail.Name = "sptDetail"
        Me.sptDetail.ReorderTabsEnabled = True
        Me.sptDetail.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptDetail.SelectedTabIndex = 0
        Me.sptDetail.Size = New System.Drawing.Size(1278, 526)
        Me.sptDetail.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptDetail.TabIndex = 2
        Me.sptDetail.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabFItem, Me.tabMItem, Me.tabSItem, Me.tabJob, Me.btnCalcM, Me.btnCalcJ, Me.btnPP, Me.btnPPID, Me.btnMQID, Me.btnSOID, Me.btnSMP, Me.btnTools})
        Me.sptDetail.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.sptDetail.Text = "SuperTabControl2"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.Panel1)
        Me.SuperTabControlPanel3.Controls.Add(Me.JS_GridBarF)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(1278, 502)
        Me.SuperTabControlPanel3.TabIndex = 1
        Me.SuperTabControlPanel3.TabItem = Me.tabFItem
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvF)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1248, 502)
        Me.Panel1.TabIndex = 0
        '
        'dgvF
        '
        Me.dgvF.AllowUserToAddRows = False
        Me.dgvF.AllowUserToDeleteRows = False
        Me.dgvF.AllowUserToResizeRows = False
        DataGridViewCellStyle76.BackColor = System.Drawing.Color.Linen
        Me.dgvF.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle76
        Me.dgvF.AutoColumnsName = True
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle77.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle77.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle77.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle77.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle77.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle77.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvF.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle77
        Me.dgvF.ControlAutoShow = True
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle79.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle79.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle79.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle79.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle79.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle79.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvF.DefaultCellStyle = DataGridViewCellStyle79
        Me.dgvF.EnabledTop = True
        Me.dgvF.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvF.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvF.IsFindAuto = True
        Me.dgvF.IsHideZero = False
        Me.dgvF.IsMenu = True
        Me.dgvF.IsSearchBarEnable = True
        Me.dgvF.IsShow = False
        Me.dgvF.IsUseAdvMenu = False
        Me.dgvF.IsUsedID = True
        Me.dgvF.IsUseSearchBar = True
        Me.dgvF.IsUseSummaryBar = True
        Me.dgvF.Location = New System.Drawing.Point(50, 37)
        Me.dgvF.LockedEdit = True
        Me.dgvF.Name = "dgvF"
        Me.dgvF.RowHeadersWidth = 30
        Me.dgvF.ShowRowNumber = True
        Me.dgvF.Size = New System.Drawing.Size(117, 101)
        Me.dgvF.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvF.SQLException = ""
        Me.dgvF.SQLNoRow = ""
        Me.dgvF.SQLOrder = ""
        Me.dgvF.SQLResult = ""
        Me.dgvF.SQLSelect = ""
        Me.dgvF.SQLWhere = ""
        Me.dgvF.TabIndex = 0
        '
        'JS_GridBarF
        '
        Me.JS_GridBarF.AddEnabled = True
        Me.JS_GridBarF.AddTooltip = "Tách dòng"
        Me.JS_GridBarF.AddVisible = True
        Me.JS_GridBarF.BackColor = System.Drawing.Color.Transparent
        Me.JS_GridBarF.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GridBarF.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_GridBarF.Copy1Enabled = True
        Me.JS_GridBarF.Copy1Tooltip = ""
        Me.JS_GridBarF.Copy1Visible = False
        Me.JS_GridBarF.Copy2Enabled = True
        Me.JS_GridBarF.Copy2Tooltip = ""
        Me.JS_GridBarF.Copy2Visible = False
        Me.JS_GridBarF.Data = Nothing
        Me.JS_GridBarF.DataGrid = Nothing
        Me.JS_GridBarF.Dock = System.Windows.Forms.DockStyle.Right
        Me.JS_GridBarF.DownEnabled = True
        Me.JS_GridBarF.DownTooltip = "Dời dòng xuống dưới"
        Me.JS_GridBarF.DownVisible = False
        Me.JS_GridBarF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JS_GridBarF.Location = New System.Drawing.Point(1248, 0)
        Me.JS_GridBarF.Name = "JS_GridBarF"
        Me.JS_GridBarF.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_GridBarF.PKID = "RowID"
        Me.JS_GridBarF.RemoveEnabled = True
        Me.JS_GridBarF.RemoveTooltip = "Xóa dòng"
        Me.JS_GridBarF.RemoveVisible = True
        Me.JS_GridBarF.Size = New System.Drawing.Size(30, 502)
        Me.JS_GridBarF.TabIndex = 1
        Me.JS_GridBarF.UpEnabled = True
        Me.JS_GridBarF.UpTooltip = "Di chuyển dòng lên trên"
        Me.JS_GridBarF.UpVisible = False
        Me.JS_GridBarF.Value = CType(0, Byte)
        '
        'tabFItem
        '
        Me.tabFItem.AttachedControl = Me.SuperTabControlPanel3
        Me.tabFItem.GlobalItem = False
        Me.tabFItem.Name = "tabFItem"
        Me.tabFItem.Text = "3.Sản phẩm"
        '
        'SuperTabControlPanel7
        '
        Me.SuperTabControlPanel7.Controls.Add(Me.Panel2)
        Me.SuperTabControlPanel7.Controls.Add(Me.JS_GridBarM)
        Me.SuperTabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel7.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel7.Name = "SuperTabControlPanel7"
        Me.SuperTabControlPanel7.Size = New System.Drawing.Size(1278, 502)
        Me.SuperTabControlPanel7.TabIndex = 0
        Me.SuperTabControlPanel7.TabItem = Me.tabMItem
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.dgvM)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1248, 502)
        Me.Panel2.TabIndex = 1
        '
        'dgvM
        '
        Me.dgvM.AllowUserToAddRows = False
        Me.dgvM.AllowUserToDeleteRows = False
        Me.dgvM.AllowUserToResizeRows = False
        DataGridViewCellStyle81.BackColor = System.Drawing.Color.Linen
        Me.dgvM.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle81
        Me.dgvM.AutoColumnsName = True
        DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle82.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle82.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle82.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle82.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle82.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle82.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle82
        Me.dgvM.ControlAutoShow = True
        DataGridViewCellStyle83.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle83.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle83.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle83.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle83.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle83.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle83.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvM.DefaultCellStyle = DataGridViewCellStyle83
        Me.dgvM.EnabledTop = True
        Me.dgvM.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvM.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvM.IsFindAuto = True
        Me.dgvM.IsHideZero = False
        Me.dgvM.IsMenu = True
        Me.dgvM.IsSearchBarEnable = True
        Me.dgvM.IsShow = False
        Me.dgvM.IsUseAdvMenu = False
        Me.dgvM.IsUsedID = False
        Me.dgvM.IsUseSearchBar = True
        Me.dgvM.IsUseSummaryBar = True
        Me.dgvM.Location = New System.Drawing.Point(62, 53)
        Me.dgvM.LockedEdit = True
        Me.dgvM.Name = "dgvM"
        Me.dgvM.RowHeadersWidth = 30
        Me.dgvM.ShowRowNumber = True
        Me.dgvM.Size = New System.Drawing.Size(188, 113)
        Me.dgvM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvM.SQLException = ""
        Me.dgvM.SQLNoRow = ""
        Me.dgvM.SQLOrder = ""
        Me.dgvM.SQLResult = ""
        Me.dgvM.SQLSelect = ""
        Me.dgvM.SQLWhere = ""
        Me.dgvM.TabIndex = 0
        '
        'JS_GridBarM
        '
        Me.JS_GridBarM.AddEnabled = True
        Me.JS_GridBarM.AddTooltip = "Tách dòng"
        Me.JS_GridBarM.AddVisible = True
        Me.JS_GridBarM.BackColor = System.Drawing.Color.Transparent
        Me.JS_GridBarM.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GridBarM.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_GridBarM.Copy1Enabled = True
        Me.JS_GridBarM.Copy1Tooltip = ""
        Me.JS_GridBarM.Copy1Visible = False
        Me.JS_GridBarM.Copy2Enabled = True
        Me.JS_GridBarM.Copy2Tooltip = ""
        Me.JS_GridBarM.Copy2Visible = False
        Me.JS_GridBarM.Data = Nothing
        Me.JS_GridBarM.DataGrid = Nothing
        Me.JS_GridBarM.Dock = System.Windows.Forms.DockStyle.Right
        Me.JS_GridBarM.DownEnabled = True
        Me.JS_GridBarM.DownTooltip = "Dời dòng xuống dưới"
        Me.JS_GridBarM.DownVisible = False
        Me.JS_GridBarM.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JS_GridBarM.Location = New System.Drawing.Point(1248, 0)
        Me.JS_GridBarM.Name = "JS_GridBarM"
        Me.JS_GridBarM.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_GridBarM.PKID = "RowID"
        Me.JS_GridBarM.RemoveEnabled = True
        Me.JS_GridBarM.RemoveTooltip = "Xóa dòng"
        Me.JS_GridBarM.RemoveVisible = True
        Me.JS_GridBarM.Size = New System.Drawing.Size(30, 502)
        Me.JS_GridBarM.TabIndex = 2
        Me.JS_GridBarM.UpEnabled = True
        Me.JS_GridBarM.UpTooltip = "Di chuyển dòng lên trên"
        Me.JS_GridBarM.UpVisible = False
        Me.JS_GridBarM.Value = CType(0, Byte)
        '
        'tabMItem
        '
        Me.tabMItem.AttachedControl = Me.SuperTabControlPanel7
        Me.tabMItem.GlobalItem = False
        Me.tabMItem.Name = "tabMItem"
        Me.tabMItem.Text = "4.Nguyên liệu"
        '
        'SuperTabControlPanel5
        '
        Me.SuperTabControlPanel5.Controls.Add(Me.Panel3)
        Me.SuperTabControlPanel5.Controls.Add(Me.JS_GridBarS)
        Me.SuperTabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(1278, 502)
        Me.SuperTabControlPanel5.TabIndex = 0
        Me.SuperTabControlPanel5.TabItem = Me.tabSItem
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.dgvS)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1248, 502)
        Me.Panel3.TabIndex = 2
        '
        'dgvS
        '
        Me.dgvS.AllowUserToAddRows = False
        Me.dgvS.AllowUserToDeleteRows = False
        Me.dgvS.AllowUserToResizeRows = False
        DataGridViewCellStyle85.BackColor = System.Drawing.Color.Linen
        Me.dgvS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle85
        Me.dgvS.AutoColumnsName = True
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle86.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle86.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle86.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle86.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle86.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle86.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle86
        Me.dgvS.ControlAutoShow = True
        DataGridViewCellStyle87.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle87.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle87.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle87.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle87.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle87.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle87.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvS.DefaultCellStyle = DataGridViewCellStyle87
        Me.dgvS.EnabledTop = True
        Me.dgvS.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvS.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvS.IsFindAuto = True
        Me.dgvS.IsHideZero = False
        Me.dgvS.IsMenu = True
        Me.dgvS.IsSearchBarEnable = True
        Me.dgvS.IsShow = False
        Me.dgvS.IsUseAdvMenu = False
        Me.dgvS.IsUsedID = True
        Me.dgvS.IsUseSearchBar = True
        Me.dgvS.IsUseSummaryBar = True
        Me.dgvS.Location = New System.Drawing.Point(150, 58)
        Me.dgvS.LockedEdit = True
        Me.dgvS.Name = "dgvS"
        Me.dgvS.RowHeadersWidth = 30
        Me.dgvS.ShowRowNumber = True
        Me.dgvS.Size = New System.Drawing.Size(116, 79)
        Me.dgvS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvS.SQLException = ""
        Me.dgvS.SQLNoRow = ""
        Me.dgvS.SQLOrder = ""
        Me.dgvS.SQLResult = ""
        Me.dgvS.SQLSelect = ""
        Me.dgvS.SQLWhere = ""
        Me.dgvS.TabIndex = 1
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
        Me.JS_GridBarS.DownVisible = False
        Me.JS_GridBarS.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JS_GridBarS.Location = New System.Drawing.Point(1248, 0)
        Me.JS_GridBarS.Name = "JS_GridBarS"
        Me.JS_GridBarS.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_GridBarS.PKID = "RowID"
        Me.JS_GridBarS.RemoveEnabled = True
        Me.JS_GridBarS.RemoveTooltip = "Xóa dòng"
        Me.JS_GridBarS.RemoveVisible = True
        Me.JS_GridBarS.Size = New System.Drawing.Size(30, 502)
        Me.JS_GridBarS.TabIndex = 3
        Me.JS_GridBarS.UpEnabled = True
        Me.JS_GridBarS.UpTooltip = "Di chuyển dòng lên trên"
        Me.JS_GridBarS.UpVisible = False
        Me.JS_GridBarS.Value = CType(0, Byte)
        '
        'tabSItem
        '
        Me.tabSItem.AttachedControl = Me.SuperTabControlPanel5
        Me.tabSItem.GlobalItem = False
        Me.tabSItem.Name = "tabSItem"
        Me.tabSItem.Text = "5.Phế liệu thu hồi"
        '
        'SuperTabControlPanel8
        '
        Me.SuperTabControlPanel8.Controls.Add(Me.Panel4)
        Me.SuperTabControlPanel8.Controls.Add(Me.JS_GridBarJ)
        Me.SuperTabControlPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel8.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel8.Name = "SuperTabControlPanel8"
        Me.SuperTabControlPanel8.Size = New System.Drawing.Size(1278, 502)
        Me.SuperTabControlPanel8.TabIndex = 0
        Me.SuperTabControlPanel8.TabItem = Me.tabJob
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.dgvJ)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1248, 502)
        Me.Panel4.TabIndex = 4
        '
        'dgvJ
        '
        Me.dgvJ.AllowUserToAddRows = False
        Me.dgvJ.AllowUserToDeleteRows = False
        Me.dgvJ.AllowUserToResizeRows = False
        DataGridViewCellStyle88.BackColor = System.Drawing.Color.Linen
        Me.dgvJ.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle88
        Me.dgvJ.AutoColumnsName = True
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle89.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle89.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle89.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle89.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle89.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle89.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvJ.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle89
        Me.dgvJ.ControlAutoShow = True
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle78.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle78.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle78.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle78.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle78.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle78.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvJ.DefaultCellStyle = DataGridViewCellStyle78
        Me.dgvJ.EnabledTop = True
        Me.dgvJ.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvJ.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvJ.IsFindAuto = True
        Me.dgvJ.IsHideZero = False
        Me.dgvJ.IsMenu = True
        Me.dgvJ.IsSearchBarEnable = True
        Me.dgvJ.IsShow = False
        Me.dgvJ.IsUseAdvMenu = False
        Me.dgvJ.IsUsedID = True
        Me.dgvJ.IsUseSearchBar = True
        Me.dgvJ.IsUseSummaryBar = True
        Me.dgvJ.Location = New System.Drawing.Point(150, 58)
        Me.dgvJ.LockedEdit = True
        Me.dgvJ.Name = "dgvJ"
        Me.dgvJ.RowHeadersWidth = 30
        Me.dgvJ.ShowRowNumber = True
        Me.dgvJ.Size = New System.Drawing.Size(116, 79)
        Me.dgvJ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvJ.SQLException = ""
        Me.dgvJ.SQLNoRow = ""
        Me.dgvJ.SQLOrder = ""
        Me.dgvJ.SQLResult = ""
        Me.dgvJ.SQLSelect = ""
        Me.dgvJ.SQLWhere = ""
        Me.dgvJ.TabIndex = 1
        '
        'JS_GridBarJ
        '
        Me.JS_GridBarJ.AddEnabled = True
        Me.JS_GridBarJ.AddTooltip = "Tách dòng"
        Me.JS_GridBarJ.AddVisible = True
        Me.JS_GridBarJ.BackColor = System.Drawing.Color.Transparent
        Me.JS_GridBarJ.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GridBarJ.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_GridBarJ.Copy1Enabled = True
        Me.JS_GridBarJ.Copy1Tooltip = ""
        Me.JS_GridBarJ.Copy1Visible = False
        Me.JS_GridBarJ.Copy2Enabled = True
        Me.JS_GridBarJ.Copy2Tooltip = ""
        Me.JS_GridBarJ.Copy2Visible = False
        Me.JS_GridBarJ.Data = Nothing
        Me.JS_GridBarJ.DataGrid = Nothing
        Me.JS_GridBarJ.Dock = System.Windows.Forms.DockStyle.Right
        Me.JS_GridBarJ.DownEnabled = True
        Me.JS_GridBarJ.DownTooltip = "Dời dòng xuống dưới"
        Me.JS_GridBarJ.DownVisible = False
        Me.JS_GridBarJ.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JS_GridBarJ.Location = New System.Drawing.Point(1248, 0)
        Me.JS_GridBarJ.Name = "JS_GridBarJ"
        Me.JS_GridBarJ.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_GridBarJ.PKID = "RowID"
        Me.JS_GridBarJ.RemoveEnabled = True
        Me.JS_GridBarJ.RemoveTooltip = "Xóa dòng"
        Me.JS_GridBarJ.RemoveVisible = True
        Me.JS_GridBarJ.Size = New System.Drawing.Size(30, 502)
        Me.JS_GridBarJ.TabIndex = 5
        Me.JS_GridBarJ.UpEnabled = True
        Me.JS_GridBarJ.UpTooltip = "Di chuyển dòng lên trên"
        Me.JS_GridBarJ.UpVisible = False
        Me.JS_GridBarJ.Value = CType(0, Byte)
        '
        'tabJob
        '
        Me.tabJob.AttachedControl = Me.SuperTabControlPanel8
        Me.tabJob.GlobalItem = False
        Me.tabJob.Name = "tabJob"
        Me.tabJob.Text = "6.Công việc Thực hiện"
        '
        'btnCalcM
        '
        Me.btnCalcM.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnCalcM.Image = Global.Cyvotor.PM.My.Resources.Resources.Calc
        Me.btnCalcM.Name = "btnCalcM"
        Me.btnCalcM.Text = "7.Tính NVL"
        Me.btnCalcM.Tooltip = "Tính toán số lượng TP/BTP/NVL cần sản xuất, cần sử dụng"
        '
        'btnCalcJ
        '
        Me.btnCalcJ.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnCalcJ.Image = Global.Cyvotor.PM.My.Resources.Resources.Tag
        Me.btnCalcJ.Name = "btnCalcJ"
        Me.btnCalcJ.Text = "Tính CVTH"
        '
        'btnPP
        '
        Me.btnPP.BeginGroup = True
        Me.btnPP.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPP.Image = Global.Cyvotor.PM.My.Resources.Resources.Right
        Me.btnPP.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.btnPP.Name = "btnPP"
        Me.btnPP.Text = "8.Chọn KHSX"
        Me.btnPP.Tooltip = "Tạo Kế hoạch sản xuất theo Đơn hàng"
        '
        'btnPPID
        '
        Me.btnPPID.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPPID.Image = Global.Cyvotor.PM.My.Resources.Resources.Tag
        Me.btnPPID.Name = "btnPPID"
        Me.btnPPID.Text = "<u>B.</u> Đọc KHSX"
        '
        'btnMQID
        '
        Me.btnMQID.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnMQID.Image = Global.Cyvotor.PM.My.Resources.Resources.Tag
        Me.btnMQID.Name = "btnMQID"
        Me.btnMQID.Text = "<u>Q.</u> Đọc YCSX"
        '
        'btnSOID
        '
        Me.btnSOID.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSOID.Image = Global.Cyvotor.PM.My.Resources.Resources.Tag
        Me.btnSOID.Name = "btnSOID"
        Me.btnSOID.Text = "<u>S.</u> Đọc SO"
        '
        'btnSMP
        '
        Me.btnSMP.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSMP.Image = Global.Cyvotor.PM.My.Resources.Resources.Tag
        Me.btnSMP.Name = "btnSMP"
        Me.btnSMP.Text = "<u></u> Đọc KHTK"
        Me.btnSMP.Tooltip = "Lấy dữ liệu từ Kế hoạch triển khai Đơn hàng"
        '
        'btnTools
        '
        Me.btnTools.AutoExpandOnClick = True
        Me.btnTools.BeginGroup = True
        Me.btnTools.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnTools.Image = Global.Cyvotor.PM.My.Resources.Resources.Tag
        Me.btnTools.Name = "btnTools"
        Me.btnTools.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnIVB, Me.btnCFI, Me.btnBOM, Me.btnScrap, Me.btnAlloF, Me.btnAlloM, Me.mnuDelZero})
        Me.btnTools.Text = "Tiện ích"
        '
        'btnIVB
        '
        Me.btnIVB.BeginGroup = True
        Me.btnIVB.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnIVB.Image = Global.Cyvotor.PM.My.Resources.Resources.Tag
        Me.btnIVB.Name = "btnIVB"
        Me.btnIVB.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem2})
        Me.btnIVB.Text = "Kiểm tra tồn kho"
        '
        'ButtonItem2
        '
        Me.ButtonItem2.Name = "ButtonItem2"
        Me.ButtonItem2.Text = "ButtonItem2"
        '
        'btnCFI
        '
        Me.btnCFI.BeginGroup = True
        Me.btnCFI.Name = "btnCFI"
        Me.btnCFI.Symbol = ChrW(&HF00B)
        Me.btnCFI.SymbolSize = 12.0!
        Me.btnCFI.Text = "Nhập nhanh Sản phẩm"
        '
        'btnBOM
        '
        Me.btnBOM.Name = "btnBOM"
        Me.btnBOM.Symbol = ChrW(&HF074)
        Me.btnBOM.SymbolSize = 12.0!
        Me.btnBOM.Text = "Thay đổi Nguyên phụ liệu"
        '
        'btnScrap
        '
        Me.btnScrap.Name = "btnScrap"
        Me.btnScrap.Symbol = ChrW(&HF014)
        Me.btnScrap.SymbolSize = 12.0!
        Me.btnScrap.Text = "Khai báo Mã phế liệu thu hồi"
        Me.btnScrap.Tooltip = "Khai báo mã phế liệu có thể thu hồi"
        '
        'btnAlloF
        '
        Me.btnAlloF.BeginGroup = True
        Me.btnAlloF.Name = "btnAlloF"
        Me.btnAlloF.Symbol = ChrW(&HF055)
        Me.btnAlloF.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAlloF.SymbolSize = 12.0!
        Me.btnAlloF.Text = "Xem/Sửa Tổng số lượng Sản phẩm"
        Me.btnAlloF.Tooltip = "Nếu 1 mã sản phẩm có nhiều dòng, tiện ích này cho phép nhập số tổng, và phần mềm " & _
            "tự tính lại số lượng cho từng dòng"
        '
        'btnAlloM
        '
        Me.btnAlloM.Name = "btnAlloM"
        Me.btnAlloM.Symbol = ChrW(&HF055)
        Me.btnAlloM.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAlloM.SymbolSize = 12.0!
        Me.btnAlloM.Text = "Xem/Sửa Tổng số lượng Nguyên phụ liệu"
        Me.btnAlloM.Tooltip = "Nếu 1 Mã NPL có nhiều dòng, tiện ích này cho phép nhập số tổng, và phần mềm tự tí" & _
            "nh lại số lượng cho từng dòng"
        '
        'mnuDelZero
        '
        Me.mnuDelZero.BeginGroup = True
        Me.mnuDelZero.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.mnuDelZero.Image = Global.Cyvotor.PM.My.Resources.Resources.Del
        Me.mnuDelZero.Name = "mnuDelZero"
        Me.mnuDelZero.Text = "Xóa tất cả dòng Số lượng = 0"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(0, 139)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1278, 5)
        Me.Label2.TabIndex = 1
        '
        'sptGeneral
        '
        '
        '
        '
        Me.sptGeneral.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.sptGeneral.ControlBox.MenuBox.Name = ""
        Me.sptGeneral.ControlBox.Name = ""
        Me.sptGeneral.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.sptGeneral.ControlBox.MenuBox, Me.sptGeneral.ControlBox.CloseBox})
        Me.sptGeneral.Controls.Add(Me.SuperTabControlPanel4)
        Me.sptGeneral.Controls.Add(Me.SuperTabControlPanel6)
        Me.sptGeneral.Dock = System.Windows.Forms.DockStyle.Top
        Me.sptGeneral.ItemPadding.Left = 5
        Me.sptGeneral.Location = New System.Drawing.Point(0, 0)
        Me.sptGeneral.Name = "sptGeneral"
        Me.sptGeneral.ReorderTabsEnabled = True
        Me.sptGeneral.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptGeneral.SelectedTabIndex = 0
        Me.sptGeneral.Size = New System.Drawing.Size(1278, 139)
        Me.sptGeneral.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptGeneral.TabIndex = 0
        Me.sptGeneral.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabGeneral, Me.tabOther, Me.btnText})
        Me.sptGeneral.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.sptGeneral.Text = "SuperTabControl3"
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.CanvasColor = System.Drawing.Color.SteelBlue
        Me.SuperTabControlPanel4.Controls.Add(Me.JS_Panel1)
        Me.SuperTabControlPanel4.Controls.Add(Me.Label3)
        Me.SuperTabControlPanel4.Controls.Add(Me.JS_Panel2)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(1278, 115)
        Me.SuperTabControlPanel4.TabIndex = 0
        Me.SuperTabControlPanel4.TabItem = Me.tabGeneral
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.txtProfileName)
        Me.JS_Panel1.Controls.Add(Me.cmbProfileID)
        Me.JS_Panel1.Controls.Add(Me.cmbFactoryID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label22)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.txtObjectName)
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.txtMemoEG)
        Me.JS_Panel1.Controls.Add(Me.cmbObjectID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.txtMemoVN)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.cldDocumentDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.btnID)
        Me.JS_Panel1.Controls.Add(Me.txtDocumentID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel1.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(984, 105)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'txtProfileName
        '
        Me.txtProfileName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtProfileName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtProfileName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtProfileName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtProfileName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtProfileName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtProfileName.Border.Class = "TextBoxBorder"
        Me.txtProfileName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtProfileName.Enabled = False
        Me.txtProfileName.FocusHighlightEnabled = True
        Me.txtProfileName.IsASCII = False
        Me.txtProfileName.Location = New System.Drawing.Point(680, 10)
        Me.txtProfileName.LockedEdit = False
        Me.txtProfileName.Name = "txtProfileName"
        Me.txtProfileName.PreventEnterBeep = True
        Me.txtProfileName.Size = New System.Drawing.Size(100, 20)
        Me.txtProfileName.TabIndex = 9
        '
        'cmbProfileID
        '
        Me.cmbProfileID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbProfileID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbProfileID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbProfileID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbProfileID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbProfileID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbProfileID.Border.Class = "TextBoxBorder"
        Me.cmbProfileID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbProfileID.Cached = Nothing
        Me.cmbProfileID.CacheID = Nothing
        Me.cmbProfileID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbProfileID.ColumnHeadersVisible = True
        Me.cmbProfileID.ColumnShow = CType(2, Byte)
        Me.cmbProfileID.FillterVisible = False
        Me.cmbProfileID.FocusHighlightEnabled = True
        Me.cmbProfileID.iAllow = CType(0, Byte)
        Me.cmbProfileID.iOption = CType(0, Byte)
        Me.cmbProfileID.IsASCII = True
        Me.cmbProfileID.IsEmbed = False
        Me.cmbProfileID.IsUseSP = False
        Me.cmbProfileID.Location = New System.Drawing.Point(615, 10)
        Me.cmbProfileID.LockedEdit = True
        Me.cmbProfileID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbProfileID.Name = "cmbProfileID"
        Me.cmbProfileID.PreventEnterBeep = True
        Me.cmbProfileID.RowHeadersVisible = True
        Me.cmbProfileID.SelectedIndex = -1
        Me.cmbProfileID.SelectedValue = ""
        Me.cmbProfileID.Size = New System.Drawing.Size(62, 20)
        Me.cmbProfileID.SQLSearchID = Nothing
        Me.cmbProfileID.SQLTableName = Nothing
        Me.cmbProfileID.SQLValueMember = Nothing
        Me.cmbProfileID.TabIndex = 8
        '
        'cmbFactoryID
        '
        Me.cmbFactoryID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbFactoryID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbFactoryID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbFactoryID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbFactoryID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbFactoryID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbFactoryID.Border.Class = "TextBoxBorder"
        Me.cmbFactoryID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbFactoryID.Cached = Nothing
        Me.cmbFactoryID.CacheID = Nothing
        Me.cmbFactoryID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbFactoryID.ColumnHeadersVisible = True
        Me.cmbFactoryID.ColumnShow = CType(2, Byte)
        Me.cmbFactoryID.FillterVisible = False
        Me.cmbFactoryID.FocusHighlightEnabled = True
        Me.cmbFactoryID.iAllow = CType(0, Byte)
        Me.cmbFactoryID.iOption = CType(0, Byte)
        Me.cmbFactoryID.IsASCII = True
        Me.cmbFactoryID.IsEmbed = False
        Me.cmbFactoryID.IsUseSP = False
        Me.cmbFactoryID.Location = New System.Drawing.Point(680, 32)
        Me.cmbFactoryID.LockedEdit = True
        Me.cmbFactoryID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbFactoryID.Name = "cmbFactoryID"
        Me.cmbFactoryID.PreventEnterBeep = True
        Me.cmbFactoryID.RowHeadersVisible = True
        Me.cmbFactoryID.SelectedIndex = -1
        Me.cmbFactoryID.SelectedValue = ""
        Me.cmbFactoryID.Size = New System.Drawing.Size(100, 20)
        Me.cmbFactoryID.SQLSearchID = Nothing
        Me.cmbFactoryID.SQLTableName = Nothing
        Me.cmbFactoryID.SQLValueMember = Nothing
        Me.cmbFactoryID.TabIndex = 14
        '
        'JS_Label22
        '
        Me.JS_Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label22.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.ForeColor = System.Drawing.Color.White
        Me.JS_Label22.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label22.GradientRightToLeft = False
        Me.JS_Label22.Location = New System.Drawing.Point(543, 10)
        Me.JS_Label22.Name = "JS_Label22"
        Me.JS_Label22.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label22.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.TabIndex = 7
        Me.JS_Label22.Text = "Mã cấu hình:"
        Me.JS_Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label22.UseGradient = False
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(543, 32)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(134, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 13
        Me.JS_Label7.Text = "Phân xưởng thực hiện:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'txtObjectName
        '
        Me.txtObjectName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.txtObjectName.Location = New System.Drawing.Point(243, 32)
        Me.txtObjectName.LockedEdit = False
        Me.txtObjectName.Name = "txtObjectName"
        Me.txtObjectName.PreventEnterBeep = True
        Me.txtObjectName.Size = New System.Drawing.Size(292, 20)
        Me.txtObjectName.TabIndex = 12
        '
        'cmbBranchID
        '
        Me.cmbBranchID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.cmbBranchID.Location = New System.Drawing.Point(475, 10)
        Me.cmbBranchID.LockedEdit = True
        Me.cmbBranchID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.PreventEnterBeep = True
        Me.cmbBranchID.RowHeadersVisible = True
        Me.cmbBranchID.SelectedIndex = -1
        Me.cmbBranchID.SelectedValue = ""
        Me.cmbBranchID.Size = New System.Drawing.Size(60, 20)
        Me.cmbBranchID.SQLSearchID = Nothing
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
        Me.JS_Label6.Location = New System.Drawing.Point(403, 10)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 5
        Me.JS_Label6.Text = "Chi nhánh:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'txtMemoEG
        '
        Me.txtMemoEG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMemoEG.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.txtMemoEG.Size = New System.Drawing.Size(856, 20)
        Me.txtMemoEG.TabIndex = 17
        '
        'cmbObjectID
        '
        Me.cmbObjectID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbObjectID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbObjectID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbObjectID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbObjectID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbObjectID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbObjectID.Border.Class = "TextBoxBorder"
        Me.cmbObjectID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbObjectID.Cached = Nothing
        Me.cmbObjectID.CacheID = Nothing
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
        Me.cmbObjectID.Location = New System.Drawing.Point(115, 32)
        Me.cmbObjectID.LockedEdit = True
        Me.cmbObjectID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbObjectID.Name = "cmbObjectID"
        Me.cmbObjectID.PreventEnterBeep = True
        Me.cmbObjectID.RowHeadersVisible = True
        Me.cmbObjectID.SelectedIndex = -1
        Me.cmbObjectID.SelectedValue = ""
        Me.cmbObjectID.Size = New System.Drawing.Size(120, 20)
        Me.cmbObjectID.SQLSearchID = Nothing
        Me.cmbObjectID.SQLTableName = Nothing
        Me.cmbObjectID.SQLValueMember = Nothing
        Me.cmbObjectID.TabIndex = 11
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 10
        Me.JS_Label4.Text = "Đối tượng SX:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'txtMemoVN
        '
        Me.txtMemoVN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMemoVN.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.txtMemoVN.Size = New System.Drawing.Size(856, 20)
        Me.txtMemoVN.TabIndex = 16
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 15
        Me.JS_Label3.Text = "Diễn giải:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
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
        Me.cldDocumentDate.Location = New System.Drawing.Point(315, 10)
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
        Me.JS_Label2.Location = New System.Drawing.Point(243, 10)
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
        Me.btnID.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnID.Location = New System.Drawing.Point(217, 12)
        Me.btnID.LockedEdit = False
        Me.btnID.Name = "btnID"
        Me.btnID.Size = New System.Drawing.Size(16, 16)
        Me.btnID.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnID.TabIndex = 2
        Me.btnID.TabStop = False
        Me.btnID.Tag2 = Nothing
        Me.btnID.Text = "..."
        Me.btnID.Tooltip = "Tạo số chứng từ mới hoặc đổi số chứng từ"
        '
        'txtDocumentID
        '
        Me.txtDocumentID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtDocumentID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDocumentID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.Class = "TextBoxBorder"
        Me.txtDocumentID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDocumentID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDocumentID.FocusHighlightEnabled = True
        Me.txtDocumentID.IsASCII = True
        Me.txtDocumentID.Location = New System.Drawing.Point(115, 10)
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
        Me.JS_Label1.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Lệnh sản xuất:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Location = New System.Drawing.Point(989, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(5, 105)
        Me.Label3.TabIndex = 2
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.chkIsAllowLessZero)
        Me.JS_Panel2.Controls.Add(Me.nudiApp)
        Me.JS_Panel2.Controls.Add(Me.txtiAppName)
        Me.JS_Panel2.Controls.Add(Me.cmbiStatus)
        Me.JS_Panel2.Controls.Add(Me.JS_Label12)
        Me.JS_Panel2.Controls.Add(Me.txtiStatusName)
        Me.JS_Panel2.Controls.Add(Me.cmbExecutorID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label5)
        Me.JS_Panel2.Controls.Add(Me.JS_Label10)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.JS_Panel2.Location = New System.Drawing.Point(994, 5)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(279, 105)
        Me.JS_Panel2.TabIndex = 1
        Me.JS_Panel2.Value = 0
        '
        'chkIsAllowLessZero
        '
        Me.chkIsAllowLessZero.AutoSize = True
        Me.chkIsAllowLessZero.Location = New System.Drawing.Point(12, 77)
        Me.chkIsAllowLessZero.LockedEdit = True
        Me.chkIsAllowLessZero.Name = "chkIsAllowLessZero"
        Me.chkIsAllowLessZero.Size = New System.Drawing.Size(239, 18)
        Me.chkIsAllowLessZero.TabIndex = 8
        Me.chkIsAllowLessZero.TabStop = False
        Me.chkIsAllowLessZero.Text = "Cho phép được sử dụng Âm nguyên vật liệu"
        Me.chkIsAllowLessZero.UseVisualStyleBackColor = True
        '
        'nudiApp
        '
        Me.nudiApp.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiApp.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiApp.Enabled = False
        Me.nudiApp.FocusColor = System.Drawing.Color.Yellow
        Me.nudiApp.Location = New System.Drawing.Point(102, 32)
        Me.nudiApp.LockedEdit = False
        Me.nudiApp.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudiApp.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiApp.Name = "nudiApp"
        Me.nudiApp.Size = New System.Drawing.Size(50, 20)
        Me.nudiApp.TabIndex = 4
        Me.nudiApp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiApp.ThousandsSeparator = True
        '
        'txtiAppName
        '
        Me.txtiAppName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtiAppName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiAppName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtiAppName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiAppName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiAppName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiAppName.Border.Class = "TextBoxBorder"
        Me.txtiAppName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtiAppName.Enabled = False
        Me.txtiAppName.FocusHighlightEnabled = True
        Me.txtiAppName.IsASCII = False
        Me.txtiAppName.Location = New System.Drawing.Point(155, 32)
        Me.txtiAppName.LockedEdit = False
        Me.txtiAppName.Name = "txtiAppName"
        Me.txtiAppName.PreventEnterBeep = True
        Me.txtiAppName.Size = New System.Drawing.Size(112, 20)
        Me.txtiAppName.TabIndex = 5
        '
        'cmbiStatus
        '
        Me.cmbiStatus.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbiStatus.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiStatus.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbiStatus.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiStatus.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiStatus.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiStatus.Border.Class = "TextBoxBorder"
        Me.cmbiStatus.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbiStatus.Cached = Nothing
        Me.cmbiStatus.CacheID = Nothing
        Me.cmbiStatus.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbiStatus.ColumnHeadersVisible = True
        Me.cmbiStatus.ColumnShow = CType(2, Byte)
        Me.cmbiStatus.Enabled = False
        Me.cmbiStatus.FillterVisible = False
        Me.cmbiStatus.FocusHighlightEnabled = True
        Me.cmbiStatus.iAllow = CType(0, Byte)
        Me.cmbiStatus.iOption = CType(0, Byte)
        Me.cmbiStatus.IsASCII = True
        Me.cmbiStatus.IsEmbed = False
        Me.cmbiStatus.IsUseSP = False
        Me.cmbiStatus.Location = New System.Drawing.Point(102, 10)
        Me.cmbiStatus.LockedEdit = False
        Me.cmbiStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbiStatus.Name = "cmbiStatus"
        Me.cmbiStatus.PreventEnterBeep = True
        Me.cmbiStatus.RowHeadersVisible = True
        Me.cmbiStatus.SelectedIndex = -1
        Me.cmbiStatus.SelectedValue = ""
        Me.cmbiStatus.Size = New System.Drawing.Size(50, 20)
        Me.cmbiStatus.SQLSearchID = Nothing
        Me.cmbiStatus.SQLTableName = Nothing
        Me.cmbiStatus.SQLValueMember = Nothing
        Me.cmbiStatus.TabIndex = 1
        '
        'JS_Label12
        '
        Me.JS_Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label12.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.ForeColor = System.Drawing.Color.White
        Me.JS_Label12.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label12.GradientRightToLeft = False
        Me.JS_Label12.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label12.Name = "JS_Label12"
        Me.JS_Label12.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label12.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.TabIndex = 3
        Me.JS_Label12.Text = "TT Xét duyệt:"
        Me.JS_Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label12.UseGradient = False
        '
        'txtiStatusName
        '
        Me.txtiStatusName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtiStatusName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiStatusName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtiStatusName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiStatusName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiStatusName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiStatusName.Border.Class = "TextBoxBorder"
        Me.txtiStatusName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtiStatusName.Enabled = False
        Me.txtiStatusName.FocusHighlightEnabled = True
        Me.txtiStatusName.IsASCII = False
        Me.txtiStatusName.Location = New System.Drawing.Point(155, 10)
        Me.txtiStatusName.LockedEdit = False
        Me.txtiStatusName.Name = "txtiStatusName"
        Me.txtiStatusName.PreventEnterBeep = True
        Me.txtiStatusName.Size = New System.Drawing.Size(112, 20)
        Me.txtiStatusName.TabIndex = 2
        '
        'cmbExecutorID
        '
        Me.cmbExecutorID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbExecutorID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbExecutorID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbExecutorID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbExecutorID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbExecutorID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbExecutorID.Border.Class = "TextBoxBorder"
        Me.cmbExecutorID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbExecutorID.Cached = Nothing
        Me.cmbExecutorID.CacheID = Nothing
        Me.cmbExecutorID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbExecutorID.ColumnHeadersVisible = True
        Me.cmbExecutorID.ColumnShow = CType(2, Byte)
        Me.cmbExecutorID.FillterVisible = False
        Me.cmbExecutorID.FocusHighlightEnabled = True
        Me.cmbExecutorID.iAllow = CType(0, Byte)
        Me.cmbExecutorID.iOption = CType(0, Byte)
        Me.cmbExecutorID.IsASCII = True
        Me.cmbExecutorID.IsEmbed = False
        Me.cmbExecutorID.IsUseSP = False
        Me.cmbExecutorID.Location = New System.Drawing.Point(155, 54)
        Me.cmbExecutorID.LockedEdit = True
        Me.cmbExecutorID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbExecutorID.Name = "cmbExecutorID"
        Me.cmbExecutorID.PreventEnterBeep = True
        Me.cmbExecutorID.RowHeadersVisible = True
        Me.cmbExecutorID.SelectedIndex = -1
        Me.cmbExecutorID.SelectedValue = ""
        Me.cmbExecutorID.Size = New System.Drawing.Size(112, 20)
        Me.cmbExecutorID.SQLSearchID = Nothing
        Me.cmbExecutorID.SQLTableName = Nothing
        Me.cmbExecutorID.SQLValueMember = Nothing
        Me.cmbExecutorID.TabIndex = 7
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 0
        Me.JS_Label5.Text = "Tình trạng LSX:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(140, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 6
        Me.JS_Label10.Text = "NV triển khai kế hoạch:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        '
        'tabGeneral
        '
        Me.tabGeneral.AttachedControl = Me.SuperTabControlPanel4
        Me.tabGeneral.GlobalItem = False
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Text = "Thông tin chung"
        '
        'SuperTabControlPanel6
        '
        Me.SuperTabControlPanel6.Controls.Add(Me.txtRemarks)
        Me.SuperTabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel6.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel6.Name = "SuperTabControlPanel6"
        Me.SuperTabControlPanel6.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel6.Size = New System.Drawing.Size(1278, 115)
        Me.SuperTabControlPanel6.TabIndex = 0
        Me.SuperTabControlPanel6.TabItem = Me.tabOther
        '
        'txtRemarks
        '
        Me.txtRemarks.AcceptsReturn = True
        Me.txtRemarks.AcceptsTab = True
        Me.txtRemarks.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtRemarks.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtRemarks.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.Class = "TextBoxBorder"
        Me.txtRemarks.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRemarks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRemarks.FocusHighlightEnabled = True
        Me.txtRemarks.IsASCII = False
        Me.txtRemarks.Location = New System.Drawing.Point(5, 5)
        Me.txtRemarks.LockedEdit = True
        Me.txtRemarks.MaxLength = 4000
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.PreventEnterBeep = True
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(1268, 105)
        Me.txtRemarks.TabIndex = 2
        '
        'tabOther
        '
        Me.tabOther.AttachedControl = Me.SuperTabControlPanel6
        Me.tabOther.GlobalItem = False
        Me.tabOther.Name = "tabOther"
        Me.tabOther.Text = "Thông tin khác"
        '
        'btnText
        '
        Me.btnText.Name = "btnText"
        Me.btnText.Text = "Mô tả"
        '
        'tabDoc
        '
        Me.tabDoc.AttachedControl = Me.SuperTabControlPanel2
        Me.tabDoc.GlobalItem = False
        Me.tabDoc.Name = "tabDoc"
        Me.tabDoc.Text = "2.Lệnh sản xuất"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.dgvList)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(1278, 670)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.tabList
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Linen
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvList.AutoColumnsName = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvList.ControlAutoShow = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle3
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
        Me.dgvList.Size = New System.Drawing.Size(1278, 670)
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
        'lblMRowID
        '
        Me.lblMRowID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblMRowID.Name = "lblMRowID"
        Me.lblMRowID.Stretch = True
        Me.lblMRowID.Width = 10
        '
        'lblStampID
        '
        Me.lblStampID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblStampID.Name = "lblStampID"
        Me.lblStampID.Stretch = True
        Me.lblStampID.Width = 10
        '
        'lblPPID
        '
        Me.lblPPID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblPPID.Name = "lblPPID"
        Me.lblPPID.Stretch = True
        '
        'lblSOID
        '
        Me.lblSOID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblSOID.Name = "lblSOID"
        Me.lblSOID.Stretch = True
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
        Me.JS_ActionBar1.Size = New System.Drawing.Size(1278, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 2
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'PM_frmProductionOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1284, 730)
        Me.Controls.Add(Me.sptList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "PM_frmProductionOrder"
        Me.Text = "Lệnh sản xuất"
        CType(Me.sptList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptList.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.sptDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptDetail.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel7.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.dgvM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel5.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.dgvS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel8.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.dgvJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sptGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptGeneral.ResumeLayout(False)
        Me.SuperTabControlPanel4.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel2.ResumeLayout(False)
        Me.JS_Panel2.PerformLayout()
        CType(Me.nudiApp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel6.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
