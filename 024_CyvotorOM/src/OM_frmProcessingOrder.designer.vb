Partial Class OM_frmProcessingOrder
    Inherits Libs.JS_Form

    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OM_frmProcessingOrder))
        DataGridViewCellStyle16 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle15 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle14 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.sptList = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sptDetail = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgvF = New Cyvotor.Libs.JS_GridX()
        Me.JS_GridBarF = New Cyvotor.Libs.JS_GridBar()
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.dgvS = New Cyvotor.Libs.JS_GridX()
        Me.JS_GridBarS = New Cyvotor.Libs.JS_GridBar()
        Me.SuperTabItem5 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel7 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.dgvM = New Cyvotor.Libs.JS_GridX()
        Me.JS_GridBarM = New Cyvotor.Libs.JS_GridBar()
        Me.SuperTabItem7 = New DevComponents.DotNetBar.SuperTabItem()
        Me.btnCalcM = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPP = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPPID = New DevComponents.DotNetBar.ButtonItem()
        Me.btnOQID = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSOID = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSMP = New DevComponents.DotNetBar.ButtonItem()
        Me.btnTools = New DevComponents.DotNetBar.ButtonItem()
        Me.btnIVB = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCFI = New DevComponents.DotNetBar.ButtonItem()
        Me.btnBOM = New DevComponents.DotNetBar.ButtonItem()
        Me.btnScrap = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPrice = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPriceOF = New DevComponents.DotNetBar.ButtonItem()
        Me.btnAlloF = New DevComponents.DotNetBar.ButtonItem()
        Me.btnAlloM = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuDelZero = New DevComponents.DotNetBar.ButtonItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.sptCommon = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel8 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.JS_Panel3 = New Cyvotor.Libs.JS_Panel()
        Me.txtDevPayment = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label21 = New Cyvotor.Libs.JS_Label()
        Me.txtDevReceiver = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label19 = New Cyvotor.Libs.JS_Label()
        Me.txtDevShipper = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label18 = New Cyvotor.Libs.JS_Label()
        Me.txtDevAddress = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label17 = New Cyvotor.Libs.JS_Label()
        Me.SuperTabItem8 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.txtProfileName = New Cyvotor.Libs.JS_TextBox()
        Me.cmbProfileID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label22 = New Cyvotor.Libs.JS_Label()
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
        Me.nudiApp = New Cyvotor.Libs.JS_NumericUpDown()
        Me.txtiAppName = New Cyvotor.Libs.JS_TextBox()
        Me.chkIsAllowLessZero = New Cyvotor.Libs.JS_CheckBox()
        Me.cmbiStatus = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label()
        Me.txtiStatusName = New Cyvotor.Libs.JS_TextBox()
        Me.cmbExecutorID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label()
        Me.SuperTabItem4 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.txtRemarks = New Cyvotor.Libs.JS_TextBox()
        Me.SuperTabItem6 = New DevComponents.DotNetBar.SuperTabItem()
        Me.btnText = New DevComponents.DotNetBar.ButtonItem()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvList = New Cyvotor.Libs.JS_GridX()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.lblMRowID = New DevComponents.DotNetBar.LabelItem()
        Me.lblStampID = New DevComponents.DotNetBar.LabelItem()
        Me.lblSOID = New DevComponents.DotNetBar.LabelItem()
        Me.lblPPID = New DevComponents.DotNetBar.LabelItem()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        CType(Me.sptList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptList.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.sptDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptDetail.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgvS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel7.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.dgvM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sptCommon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptCommon.SuspendLayout()
        Me.SuperTabControlPanel8.SuspendLayout()
        Me.JS_Panel3.SuspendLayout()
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
        Me.Label1.Size = New System.Drawing.Size(1002, 5)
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
        Me.sptList.Size = New System.Drawing.Size(1002, 693)
        Me.sptList.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptList.TabIndex = 0
        Me.sptList.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2, Me.lblMRowID, Me.lblStampID, Me.lblSOID, Me.lblPPID})
        Me.sptList.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.sptList.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.sptDetail)
        Me.SuperTabControlPanel2.Controls.Add(Me.Label2)
        Me.SuperTabControlPanel2.Controls.Add(Me.sptCommon)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(1002, 670)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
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
        Me.sptDetail.Controls.Add(Me.SuperTabControlPanel5)
        Me.sptDetail.Controls.Add(Me.SuperTabControlPanel7)
        Me.sptDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sptDetail.ItemPadding.Left = 5
        Me.sptDetail.Location = New System.Drawing.Point(0, 144)
        Me.sptDetail.Name = "sptDetail"
        Me.sptDetail.ReorderTabsEnabled = True
        Me.sptDetail.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptDetail.SelectedTabIndex = 0
        Me.sptDetail.Size = New System.Drawing.Size(1002, 526)
        Me.sptDetail.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptDetail.TabIndex = 2
        Me.sptDetail.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem3, Me.SuperTabItem7, Me.SuperTabItem5, Me.btnCalcM, Me.btnPP, Me.btnPPID, Me.btnOQID, Me.btnSOID, Me.btnSMP, Me.btnTools})
        Me.sptDetail.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Tabs
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.Panel1)
        Me.SuperTabControlPanel3.Controls.Add(Me.JS_GridBarF)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(1002, 502)
        Me.SuperTabControlPanel3.TabIndex = 1
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvF)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(972, 502)
        Me.Panel1.TabIndex = 0
        '
        'dgvF
        '
        Me.dgvF.AllowUserToAddRows = False
        Me.dgvF.AllowUserToDeleteRows = False
        Me.dgvF.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Linen
        Me.dgvF.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvF.AutoColumnsName = True
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvF.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dgvF.ControlAutoShow = True
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvF.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgvF.EnabledTop = True
        Me.dgvF.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.None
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
        Me.dgvF.Location = New System.Drawing.Point(28, 67)
        Me.dgvF.LockedEdit = True
        Me.dgvF.Name = "dgvF"
        Me.dgvF.RowHeadersWidth = 30
        Me.dgvF.ShowRowNumber = True
        Me.dgvF.Size = New System.Drawing.Size(130, 59)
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
        Me.JS_GridBarF.Location = New System.Drawing.Point(972, 0)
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
        'SuperTabItem3
        '
        Me.SuperTabItem3.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "3.Sản phẩm GC"
        '
        'SuperTabControlPanel5
        '
        Me.SuperTabControlPanel5.Controls.Add(Me.Panel2)
        Me.SuperTabControlPanel5.Controls.Add(Me.JS_GridBarS)
        Me.SuperTabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(1002, 502)
        Me.SuperTabControlPanel5.TabIndex = 0
        Me.SuperTabControlPanel5.TabItem = Me.SuperTabItem5
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.dgvS)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(972, 502)
        Me.Panel2.TabIndex = 3
        '
        'dgvS
        '
        Me.dgvS.AllowUserToAddRows = False
        Me.dgvS.AllowUserToDeleteRows = False
        Me.dgvS.AllowUserToResizeRows = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.Linen
        Me.dgvS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.dgvS.AutoColumnsName = True
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.dgvS.ControlAutoShow = True
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvS.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgvS.EnabledTop = True
        Me.dgvS.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.None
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
        Me.dgvS.Location = New System.Drawing.Point(63, 44)
        Me.dgvS.LockedEdit = True
        Me.dgvS.Name = "dgvS"
        Me.dgvS.RowHeadersWidth = 30
        Me.dgvS.ShowRowNumber = True
        Me.dgvS.Size = New System.Drawing.Size(208, 94)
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
        Me.JS_GridBarS.Location = New System.Drawing.Point(972, 0)
        Me.JS_GridBarS.Name = "JS_GridBarS"
        Me.JS_GridBarS.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_GridBarS.PKID = "RowID"
        Me.JS_GridBarS.RemoveEnabled = True
        Me.JS_GridBarS.RemoveTooltip = "Xóa dòng"
        Me.JS_GridBarS.RemoveVisible = True
        Me.JS_GridBarS.Size = New System.Drawing.Size(30, 502)
        Me.JS_GridBarS.TabIndex = 2
        Me.JS_GridBarS.UpEnabled = True
        Me.JS_GridBarS.UpTooltip = "Di chuyển dòng lên trên"
        Me.JS_GridBarS.UpVisible = False
        Me.JS_GridBarS.Value = CType(0, Byte)
        '
        'SuperTabItem5
        '
        Me.SuperTabItem5.AttachedControl = Me.SuperTabControlPanel5
        Me.SuperTabItem5.GlobalItem = False
        Me.SuperTabItem5.Name = "SuperTabItem5"
        Me.SuperTabItem5.Text = "5.Phế liệu thu hồi"
        '
        'SuperTabControlPanel7
        '
        Me.SuperTabControlPanel7.Controls.Add(Me.Panel3)
        Me.SuperTabControlPanel7.Controls.Add(Me.JS_GridBarM)
        Me.SuperTabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel7.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel7.Name = "SuperTabControlPanel7"
        Me.SuperTabControlPanel7.Size = New System.Drawing.Size(1002, 526)
        Me.SuperTabControlPanel7.TabIndex = 0
        Me.SuperTabControlPanel7.TabItem = Me.SuperTabItem7
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.dgvM)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(972, 526)
        Me.Panel3.TabIndex = 3
        '
        'dgvM
        '
        Me.dgvM.AllowUserToAddRows = False
        Me.dgvM.AllowUserToDeleteRows = False
        Me.dgvM.AllowUserToResizeRows = False
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.Linen
        Me.dgvM.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle23
        Me.dgvM.AutoColumnsName = True
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.dgvM.ControlAutoShow = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvM.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgvM.EnabledTop = True
        Me.dgvM.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.None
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
        Me.dgvM.Location = New System.Drawing.Point(10, 15)
        Me.dgvM.LockedEdit = True
        Me.dgvM.Name = "dgvM"
        Me.dgvM.RowHeadersWidth = 30
        Me.dgvM.ShowRowNumber = True
        Me.dgvM.Size = New System.Drawing.Size(151, 105)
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
        Me.JS_GridBarM.Location = New System.Drawing.Point(972, 0)
        Me.JS_GridBarM.Name = "JS_GridBarM"
        Me.JS_GridBarM.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_GridBarM.PKID = "RowID"
        Me.JS_GridBarM.RemoveEnabled = True
        Me.JS_GridBarM.RemoveTooltip = "Xóa dòng"
        Me.JS_GridBarM.RemoveVisible = True
        Me.JS_GridBarM.Size = New System.Drawing.Size(30, 526)
        Me.JS_GridBarM.TabIndex = 2
        Me.JS_GridBarM.UpEnabled = True
        Me.JS_GridBarM.UpTooltip = "Di chuyển dòng lên trên"
        Me.JS_GridBarM.UpVisible = False
        Me.JS_GridBarM.Value = CType(0, Byte)
        '
        'SuperTabItem7
        '
        Me.SuperTabItem7.AttachedControl = Me.SuperTabControlPanel7
        Me.SuperTabItem7.GlobalItem = False
        Me.SuperTabItem7.Name = "SuperTabItem7"
        Me.SuperTabItem7.Text = "4.Nguyên liệu SD"
        '
        'btnCalcM
        '
        Me.btnCalcM.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnCalcM.Image = My.Resources.Resources.Calc
        Me.btnCalcM.Name = "btnCalcM"
        Me.btnCalcM.Text = "6.Tính NVL"
        Me.btnCalcM.Tooltip = "Tính toán số lượng TP/BTP/NVL cần sản xuất, cần sử dụng"
        '
        'btnPP
        '
        Me.btnPP.BeginGroup = True
        Me.btnPP.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPP.Image = My.Resources.Resources.Right
        Me.btnPP.Name = "btnPP"
        Me.btnPP.Text = "7.Tìm KHSX"
        Me.btnPP.Tooltip = "Tạo Kế hoạch sản xuất theo Đơn hàng"
        '
        'btnPPID
        '
        Me.btnPPID.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPPID.Image = My.Resources.Resources.Tag
        Me.btnPPID.Name = "btnPPID"
        Me.btnPPID.Text = "<u>B.</u> Đọc KHSX"
        '
        'btnOQID
        '
        Me.btnOQID.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnOQID.Image = My.Resources.Resources.Tag
        Me.btnOQID.Name = "btnOQID"
        Me.btnOQID.Text = "<u>Q.</u> Đọc YCGC"
        '
        'btnSOID
        '
        Me.btnSOID.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSOID.Image = My.Resources.Resources.Tag
        Me.btnSOID.Name = "btnSOID"
        Me.btnSOID.Text = "<u>S.</u> Đọc SO"
        '
        'btnSMP
        '
        Me.btnSMP.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSMP.Image = My.Resources.Resources.Tag
        Me.btnSMP.Name = "btnSMP"
        Me.btnSMP.Text = "Đọc KHTK"
        Me.btnSMP.Tooltip = "Lấy dữ liệu lập Lệnh GC từ KH triển khai Đơn hàng"
        '
        'btnTools
        '
        Me.btnTools.AutoExpandOnClick = True
        Me.btnTools.BeginGroup = True
        Me.btnTools.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnTools.Image = My.Resources.Resources.Tag
        Me.btnTools.Name = "btnTools"
        Me.btnTools.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnIVB, Me.btnCFI, Me.btnBOM, Me.btnScrap, Me.btnPrice, Me.btnPriceOF, Me.btnAlloF, Me.btnAlloM, Me.mnuDelZero})
        Me.btnTools.Text = "Tiện ích"
        '
        'btnIVB
        '
        Me.btnIVB.BeginGroup = True
        Me.btnIVB.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnIVB.Image = My.Resources.Resources.Tag
        Me.btnIVB.Name = "btnIVB"
        Me.btnIVB.Text = "Kiểm tra tồn kho"
        '
        'btnCFI
        '
        Me.btnCFI.BeginGroup = True
        Me.btnCFI.Name = "btnCFI"
        Me.btnCFI.Symbol = ChrW(&HF00B)
        Me.btnCFI.SymbolSize = 12.0!
        Me.btnCFI.Text = "Nhập nhanh mặt hàng"
        '
        'btnBOM
        '
        Me.btnBOM.Name = "btnBOM"
        Me.btnBOM.Symbol = ChrW(&HF074)
        Me.btnBOM.SymbolSize = 12.0!
        Me.btnBOM.Text = "Thay đổi Nguyên vật liệu"
        '
        'btnScrap
        '
        Me.btnScrap.Name = "btnScrap"
        Me.btnScrap.Symbol = ChrW(&HF014)
        Me.btnScrap.SymbolSize = 12.0!
        Me.btnScrap.Text = "Nhập Phế liệu thu hồi"
        '
        'btnPrice
        '
        Me.btnPrice.BeginGroup = True
        Me.btnPrice.Name = "btnPrice"
        Me.btnPrice.Symbol = ChrW(&HF029)
        Me.btnPrice.SymbolSize = 12.0!
        Me.btnPrice.Text = "Cập nhật Giá gia công từ bảng giá"
        '
        'btnPriceOF
        '
        Me.btnPriceOF.Name = "btnPriceOF"
        Me.btnPriceOF.Symbol = ChrW(&HF00C)
        Me.btnPriceOF.SymbolSize = 12.0!
        Me.btnPriceOF.Text = "Cập nhật giá chi phiếu nhập kho GC"
        '
        'btnAlloF
        '
        Me.btnAlloF.BeginGroup = True
        Me.btnAlloF.Name = "btnAlloF"
        Me.btnAlloF.Symbol = ChrW(&HF055)
        Me.btnAlloF.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAlloF.SymbolSize = 12.0!
        Me.btnAlloF.Text = "Xem/Sửa Tổng số lượng Sản phẩm"
        Me.btnAlloF.Tooltip = "Nếu 1 mã sản phẩm có nhiều dòng, tiện ích này cho phép nhập số tổng, và phần mềm " &
    "tự tính lại số lượng cho từng dòng"
        '
        'btnAlloM
        '
        Me.btnAlloM.Name = "btnAlloM"
        Me.btnAlloM.Symbol = ChrW(&HF055)
        Me.btnAlloM.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAlloM.SymbolSize = 12.0!
        Me.btnAlloM.Text = "Xem/Sửa Tổng số lượng Nguyên phụ liệu"
        Me.btnAlloM.Tooltip = "Nếu 1 Mã NPL có nhiều dòng, tiện ích này cho phép nhập số tổng, và phần mề" &
    "m tự tính lại số lượng cho từng dòng"
        '
        'mnuDelZero
        '
        Me.mnuDelZero.BeginGroup = True
        Me.mnuDelZero.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.mnuDelZero.Image = My.Resources.Resources.Del
        Me.mnuDelZero.Name = "mnuDelZero"
        Me.mnuDelZero.Text = "Xóa tất cả dòng Số lượng = 0"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(0, 139)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1002, 5)
        Me.Label2.TabIndex = 1
        '
        'sptCommon
        '
        '
        '
        '
        Me.sptCommon.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.sptCommon.ControlBox.MenuBox.Name = ""
        Me.sptCommon.ControlBox.Name = ""
        Me.sptCommon.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.sptCommon.ControlBox.MenuBox, Me.sptCommon.ControlBox.CloseBox})
        Me.sptCommon.Controls.Add(Me.SuperTabControlPanel4)
        Me.sptCommon.Controls.Add(Me.SuperTabControlPanel8)
        Me.sptCommon.Controls.Add(Me.SuperTabControlPanel6)
        Me.sptCommon.Dock = System.Windows.Forms.DockStyle.Top
        Me.sptCommon.ItemPadding.Left = 5
        Me.sptCommon.Location = New System.Drawing.Point(0, 0)
        Me.sptCommon.Name = "sptCommon"
        Me.sptCommon.ReorderTabsEnabled = True
        Me.sptCommon.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptCommon.SelectedTabIndex = 0
        Me.sptCommon.Size = New System.Drawing.Size(1002, 139)
        Me.sptCommon.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptCommon.TabIndex = 0
        Me.sptCommon.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem4, Me.SuperTabItem8, Me.SuperTabItem6, Me.btnText})
        Me.sptCommon.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Tabs
        Me.sptCommon.Text = "SuperTabControl3"
        '
        'SuperTabControlPanel8
        '
        Me.SuperTabControlPanel8.Controls.Add(Me.JS_Panel3)
        Me.SuperTabControlPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel8.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel8.Name = "SuperTabControlPanel8"
        Me.SuperTabControlPanel8.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel8.Size = New System.Drawing.Size(1002, 115)
        Me.SuperTabControlPanel8.TabIndex = 0
        Me.SuperTabControlPanel8.TabItem = Me.SuperTabItem8
        '
        'JS_Panel3
        '
        Me.JS_Panel3.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel3.Controls.Add(Me.txtDevPayment)
        Me.JS_Panel3.Controls.Add(Me.JS_Label21)
        Me.JS_Panel3.Controls.Add(Me.txtDevReceiver)
        Me.JS_Panel3.Controls.Add(Me.JS_Label19)
        Me.JS_Panel3.Controls.Add(Me.txtDevShipper)
        Me.JS_Panel3.Controls.Add(Me.JS_Label18)
        Me.JS_Panel3.Controls.Add(Me.txtDevAddress)
        Me.JS_Panel3.Controls.Add(Me.JS_Label17)
        Me.JS_Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel3.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel3.Name = "JS_Panel3"
        Me.JS_Panel3.Size = New System.Drawing.Size(992, 105)
        Me.JS_Panel3.TabIndex = 0
        Me.JS_Panel3.Value = 0
        '
        'txtDevPayment
        '
        Me.txtDevPayment.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtDevPayment.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevPayment.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDevPayment.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevPayment.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevPayment.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevPayment.Border.Class = "TextBoxBorder"
        Me.txtDevPayment.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDevPayment.FocusHighlightEnabled = True
        Me.txtDevPayment.IsASCII = False
        Me.txtDevPayment.Location = New System.Drawing.Point(115, 76)
        Me.txtDevPayment.LockedEdit = True
        Me.txtDevPayment.MaxLength = 100
        Me.txtDevPayment.Name = "txtDevPayment"
        Me.txtDevPayment.PreventEnterBeep = True
        Me.txtDevPayment.Size = New System.Drawing.Size(373, 20)
        Me.txtDevPayment.TabIndex = 23
        '
        'JS_Label21
        '
        Me.JS_Label21.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.ForeColor = System.Drawing.Color.White
        Me.JS_Label21.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label21.GradientRightToLeft = False
        Me.JS_Label21.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label21.Name = "JS_Label21"
        Me.JS_Label21.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label21.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.TabIndex = 22
        Me.JS_Label21.Text = "Đ.Kiện thanh toán:"
        Me.JS_Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label21.UseGradient = False
        '
        'txtDevReceiver
        '
        Me.txtDevReceiver.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtDevReceiver.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevReceiver.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDevReceiver.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevReceiver.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevReceiver.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevReceiver.Border.Class = "TextBoxBorder"
        Me.txtDevReceiver.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDevReceiver.FocusHighlightEnabled = True
        Me.txtDevReceiver.IsASCII = False
        Me.txtDevReceiver.Location = New System.Drawing.Point(115, 54)
        Me.txtDevReceiver.LockedEdit = True
        Me.txtDevReceiver.MaxLength = 100
        Me.txtDevReceiver.Name = "txtDevReceiver"
        Me.txtDevReceiver.PreventEnterBeep = True
        Me.txtDevReceiver.Size = New System.Drawing.Size(373, 20)
        Me.txtDevReceiver.TabIndex = 21
        '
        'JS_Label19
        '
        Me.JS_Label19.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.ForeColor = System.Drawing.Color.White
        Me.JS_Label19.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label19.GradientRightToLeft = False
        Me.JS_Label19.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label19.Name = "JS_Label19"
        Me.JS_Label19.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label19.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.TabIndex = 20
        Me.JS_Label19.Text = "Người nhận hàng:"
        Me.JS_Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label19.UseGradient = False
        '
        'txtDevShipper
        '
        Me.txtDevShipper.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtDevShipper.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevShipper.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDevShipper.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevShipper.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevShipper.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevShipper.Border.Class = "TextBoxBorder"
        Me.txtDevShipper.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDevShipper.FocusHighlightEnabled = True
        Me.txtDevShipper.IsASCII = False
        Me.txtDevShipper.Location = New System.Drawing.Point(115, 32)
        Me.txtDevShipper.LockedEdit = True
        Me.txtDevShipper.MaxLength = 100
        Me.txtDevShipper.Name = "txtDevShipper"
        Me.txtDevShipper.PreventEnterBeep = True
        Me.txtDevShipper.Size = New System.Drawing.Size(373, 20)
        Me.txtDevShipper.TabIndex = 19
        '
        'JS_Label18
        '
        Me.JS_Label18.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.ForeColor = System.Drawing.Color.White
        Me.JS_Label18.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label18.GradientRightToLeft = False
        Me.JS_Label18.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label18.Name = "JS_Label18"
        Me.JS_Label18.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label18.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.TabIndex = 18
        Me.JS_Label18.Text = "Người giao hàng:"
        Me.JS_Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label18.UseGradient = False
        '
        'txtDevAddress
        '
        Me.txtDevAddress.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtDevAddress.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevAddress.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDevAddress.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevAddress.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevAddress.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevAddress.Border.Class = "TextBoxBorder"
        Me.txtDevAddress.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDevAddress.FocusHighlightEnabled = True
        Me.txtDevAddress.IsASCII = False
        Me.txtDevAddress.Location = New System.Drawing.Point(115, 10)
        Me.txtDevAddress.LockedEdit = True
        Me.txtDevAddress.MaxLength = 250
        Me.txtDevAddress.Name = "txtDevAddress"
        Me.txtDevAddress.PreventEnterBeep = True
        Me.txtDevAddress.Size = New System.Drawing.Size(373, 20)
        Me.txtDevAddress.TabIndex = 17
        '
        'JS_Label17
        '
        Me.JS_Label17.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.ForeColor = System.Drawing.Color.White
        Me.JS_Label17.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label17.GradientRightToLeft = False
        Me.JS_Label17.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label17.Name = "JS_Label17"
        Me.JS_Label17.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label17.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.TabIndex = 16
        Me.JS_Label17.Text = "Địa chỉ giao nhận:"
        Me.JS_Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label17.UseGradient = False
        '
        'SuperTabItem8
        '
        Me.SuperTabItem8.AttachedControl = Me.SuperTabControlPanel8
        Me.SuperTabItem8.GlobalItem = False
        Me.SuperTabItem8.Name = "SuperTabItem8"
        Me.SuperTabItem8.Text = "Thông tin giao nhận"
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
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(1002, 115)
        Me.SuperTabControlPanel4.TabIndex = 0
        Me.SuperTabControlPanel4.TabItem = Me.SuperTabItem4
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.txtProfileName)
        Me.JS_Panel1.Controls.Add(Me.cmbProfileID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label22)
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
        Me.JS_Panel1.Size = New System.Drawing.Size(708, 105)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'txtProfileName
        '
        Me.txtProfileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.txtProfileName.Size = New System.Drawing.Size(15, 20)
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
        'txtObjectName
        '
        Me.txtObjectName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.txtObjectName.Size = New System.Drawing.Size(452, 20)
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
        Me.txtMemoEG.Size = New System.Drawing.Size(580, 20)
        Me.txtMemoEG.TabIndex = 15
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
        Me.JS_Label4.Text = "Đối tượng G.Công:"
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
        Me.txtMemoVN.Size = New System.Drawing.Size(580, 20)
        Me.txtMemoVN.TabIndex = 14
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
        Me.JS_Label3.TabIndex = 13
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
        Me.btnID.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2008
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
        Me.JS_Label1.Text = "Lệnh gia công:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Location = New System.Drawing.Point(713, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(5, 105)
        Me.Label3.TabIndex = 2
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.nudiApp)
        Me.JS_Panel2.Controls.Add(Me.txtiAppName)
        Me.JS_Panel2.Controls.Add(Me.chkIsAllowLessZero)
        Me.JS_Panel2.Controls.Add(Me.cmbiStatus)
        Me.JS_Panel2.Controls.Add(Me.JS_Label12)
        Me.JS_Panel2.Controls.Add(Me.txtiStatusName)
        Me.JS_Panel2.Controls.Add(Me.cmbExecutorID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label5)
        Me.JS_Panel2.Controls.Add(Me.JS_Label10)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.JS_Panel2.Location = New System.Drawing.Point(718, 5)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(279, 105)
        Me.JS_Panel2.TabIndex = 1
        Me.JS_Panel2.Value = 0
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
        'chkIsAllowLessZero
        '
        Me.chkIsAllowLessZero.AutoSize = True
        Me.chkIsAllowLessZero.Location = New System.Drawing.Point(12, 77)
        Me.chkIsAllowLessZero.LockedEdit = True
        Me.chkIsAllowLessZero.Name = "chkIsAllowLessZero"
        Me.chkIsAllowLessZero.Size = New System.Drawing.Size(193, 18)
        Me.chkIsAllowLessZero.TabIndex = 8
        Me.chkIsAllowLessZero.TabStop = False
        Me.chkIsAllowLessZero.Text = "Cho phép được nợ nguyên vật liệu"
        Me.chkIsAllowLessZero.UseVisualStyleBackColor = True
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
        Me.JS_Label5.Text = "Tình trạng LGC:"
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
        Me.JS_Label10.Text = "Nhân viên triển khai:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        '
        'SuperTabItem4
        '
        Me.SuperTabItem4.AttachedControl = Me.SuperTabControlPanel4
        Me.SuperTabItem4.GlobalItem = False
        Me.SuperTabItem4.Name = "SuperTabItem4"
        Me.SuperTabItem4.Text = "Thông tin chung"
        '
        'SuperTabControlPanel6
        '
        Me.SuperTabControlPanel6.Controls.Add(Me.txtRemarks)
        Me.SuperTabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel6.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel6.Name = "SuperTabControlPanel6"
        Me.SuperTabControlPanel6.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel6.Size = New System.Drawing.Size(1002, 115)
        Me.SuperTabControlPanel6.TabIndex = 0
        Me.SuperTabControlPanel6.TabItem = Me.SuperTabItem6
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
        Me.txtRemarks.Size = New System.Drawing.Size(992, 105)
        Me.txtRemarks.TabIndex = 2
        '
        'SuperTabItem6
        '
        Me.SuperTabItem6.AttachedControl = Me.SuperTabControlPanel6
        Me.SuperTabItem6.GlobalItem = False
        Me.SuperTabItem6.Name = "SuperTabItem6"
        Me.SuperTabItem6.Text = "Thông tin khác"
        '
        'btnText
        '
        Me.btnText.Name = "btnText"
        Me.btnText.Text = "Thông tin H.Đ"
        Me.btnText.Tooltip = "Thông tin điều khoản hợp đồng"
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "2.Lệnh gia công"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.dgvList)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(1002, 670)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Linen
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvList.AutoColumnsName = True
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvList.ControlAutoShow = True
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.EnabledTop = True
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.None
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
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "1.Danh sách"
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
        'lblSOID
        '
        Me.lblSOID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblSOID.Name = "lblSOID"
        Me.lblSOID.Stretch = True
        '
        'lblPPID
        '
        Me.lblPPID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblPPID.Name = "lblPPID"
        Me.lblPPID.Stretch = True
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
        'OM_frmProcessingOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.sptList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "OM_frmProcessingOrder"
        Me.Text = "Lệnh gia công"
        CType(Me.sptList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptList.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.sptDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptDetail.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel5.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.dgvS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel7.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.dgvM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sptCommon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptCommon.ResumeLayout(False)
        Me.SuperTabControlPanel8.ResumeLayout(False)
        Me.JS_Panel3.ResumeLayout(False)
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
