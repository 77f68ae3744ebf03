Partial Class SI_frmPackingList
    Inherits Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SI_frmPackingList))
        DataGridViewCellStyle1 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.sptList = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sptDetail = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX()
        Me.tabPlan = New DevComponents.DotNetBar.SuperTabItem()
        Me.btnSOID = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSIID = New DevComponents.DotNetBar.ButtonItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.sptMaster = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel()
        Me.txtPort2 = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label14 = New Cyvotor.Libs.JS_Label()
        Me.txtPort1 = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label15 = New Cyvotor.Libs.JS_Label()
        Me.txtVessel = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label16 = New Cyvotor.Libs.JS_Label()
        Me.txtSealNo = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label17 = New Cyvotor.Libs.JS_Label()
        Me.txtContNo = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label18 = New Cyvotor.Libs.JS_Label()
        Me.txtBLNo = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label13 = New Cyvotor.Libs.JS_Label()
        Me.txtLCNo = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label()
        Me.txtConsignee = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label()
        Me.txtPayment = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label()
        Me.txtOrderNo = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.cldShipmentDate = New Cyvotor.Libs.JS_Date()
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label()
        Me.cldInvoiceDate = New Cyvotor.Libs.JS_Date()
        Me.cldPackingDate = New Cyvotor.Libs.JS_Date()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.txtInvoiceNo = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.txtPackingNo = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.txtObjectName = New Cyvotor.Libs.JS_TextBox()
        Me.cmbObjectID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.txtMemoEG = New Cyvotor.Libs.JS_TextBox()
        Me.txtMemoVN = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.tabCommon = New DevComponents.DotNetBar.SuperTabItem()
        Me.tabDetail = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvList = New Cyvotor.Libs.JS_GridX()
        Me.tabList = New DevComponents.DotNetBar.SuperTabItem()
        Me.lblMRowID = New DevComponents.DotNetBar.LabelItem()
        Me.lblStampID = New DevComponents.DotNetBar.LabelItem()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        CType(Me.sptList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptList.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.sptDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptDetail.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label1.Size = New System.Drawing.Size(1102, 5)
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
        Me.sptList.Size = New System.Drawing.Size(1102, 693)
        Me.sptList.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptList.TabIndex = 0
        Me.sptList.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabList, Me.tabDetail, Me.lblMRowID, Me.lblStampID})
        Me.sptList.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.VisualStudio2008Document
        Me.sptList.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.sptDetail)
        Me.SuperTabControlPanel2.Controls.Add(Me.Label2)
        Me.SuperTabControlPanel2.Controls.Add(Me.sptMaster)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(1102, 670)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.tabDetail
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
        Me.sptDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sptDetail.ItemPadding.Left = 5
        Me.sptDetail.Location = New System.Drawing.Point(0, 166)
        Me.sptDetail.Name = "sptDetail"
        Me.sptDetail.ReorderTabsEnabled = True
        Me.sptDetail.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptDetail.SelectedTabIndex = 0
        Me.sptDetail.Size = New System.Drawing.Size(1102, 504)
        Me.sptDetail.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptDetail.TabIndex = 2
        Me.sptDetail.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabPlan, Me.btnSOID, Me.btnSIID})
        Me.sptDetail.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Tabs
        Me.sptDetail.Text = "SuperTabControl2"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.dgvDetail)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(1102, 480)
        Me.SuperTabControlPanel3.TabIndex = 1
        Me.SuperTabControlPanel3.TabItem = Me.tabPlan
        '
        'dgvDetail
        '
        Me.dgvDetail.AllowUserToAddRows = False
        Me.dgvDetail.AllowUserToDeleteRows = False
        Me.dgvDetail.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Linen
        Me.dgvDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvDetail.AutoColumnsName = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvDetail.ControlAutoShow = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDetail.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDetail.EnabledTop = True
        Me.dgvDetail.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvDetail.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvDetail.IsFindAuto = True
        Me.dgvDetail.IsHideZero = False
        Me.dgvDetail.IsMenu = True
        Me.dgvDetail.IsSearchBarEnable = True
        Me.dgvDetail.IsShow = False
        Me.dgvDetail.IsUseAdvMenu = False
        Me.dgvDetail.IsUsedID = False
        Me.dgvDetail.IsUseSearchBar = True
        Me.dgvDetail.IsUseSummaryBar = True
        Me.dgvDetail.Location = New System.Drawing.Point(0, 0)
        Me.dgvDetail.LockedEdit = True
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.RowHeadersWidth = 30
        Me.dgvDetail.ShowRowNumber = True
        Me.dgvDetail.Size = New System.Drawing.Size(1102, 480)
        Me.dgvDetail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvDetail.SQLException = ""
        Me.dgvDetail.SQLNoRow = ""
        Me.dgvDetail.SQLOrder = ""
        Me.dgvDetail.SQLResult = ""
        Me.dgvDetail.SQLSelect = ""
        Me.dgvDetail.SQLWhere = ""
        Me.dgvDetail.TabIndex = 0
        '
        'tabPlan
        '
        Me.tabPlan.AttachedControl = Me.SuperTabControlPanel3
        Me.tabPlan.GlobalItem = False
        Me.tabPlan.Name = "tabPlan"
        Me.tabPlan.Text = "Chi tiết"
        '
        'btnSOID
        '
        Me.btnSOID.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSOID.Image = My.Resources.Resources.Right
        Me.btnSOID.Name = "btnSOID"
        Me.btnSOID.Text = "9. Đọc SO"
        '
        'btnSIID
        '
        Me.btnSIID.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSIID.Image = My.Resources.Resources.Right
        Me.btnSIID.Name = "btnSIID"
        Me.btnSIID.Text = "9. Đọc SI"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(0, 161)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1102, 5)
        Me.Label2.TabIndex = 1
        '
        'sptMaster
        '
        '
        '
        '
        Me.sptMaster.ControlBox.CloseBox.Name = ""
        '
        '
        '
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
        Me.sptMaster.Size = New System.Drawing.Size(1102, 161)
        Me.sptMaster.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptMaster.TabIndex = 0
        Me.sptMaster.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabCommon})
        Me.sptMaster.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Tabs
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
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(1102, 138)
        Me.SuperTabControlPanel4.TabIndex = 0
        Me.SuperTabControlPanel4.TabItem = Me.tabCommon
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.txtPort2)
        Me.JS_Panel2.Controls.Add(Me.JS_Label14)
        Me.JS_Panel2.Controls.Add(Me.txtPort1)
        Me.JS_Panel2.Controls.Add(Me.JS_Label15)
        Me.JS_Panel2.Controls.Add(Me.txtVessel)
        Me.JS_Panel2.Controls.Add(Me.JS_Label16)
        Me.JS_Panel2.Controls.Add(Me.txtSealNo)
        Me.JS_Panel2.Controls.Add(Me.JS_Label17)
        Me.JS_Panel2.Controls.Add(Me.txtContNo)
        Me.JS_Panel2.Controls.Add(Me.JS_Label18)
        Me.JS_Panel2.Controls.Add(Me.txtBLNo)
        Me.JS_Panel2.Controls.Add(Me.JS_Label13)
        Me.JS_Panel2.Controls.Add(Me.txtLCNo)
        Me.JS_Panel2.Controls.Add(Me.JS_Label12)
        Me.JS_Panel2.Controls.Add(Me.txtConsignee)
        Me.JS_Panel2.Controls.Add(Me.JS_Label11)
        Me.JS_Panel2.Controls.Add(Me.txtPayment)
        Me.JS_Panel2.Controls.Add(Me.JS_Label10)
        Me.JS_Panel2.Controls.Add(Me.txtOrderNo)
        Me.JS_Panel2.Controls.Add(Me.JS_Label9)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel2.Location = New System.Drawing.Point(583, 5)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(514, 128)
        Me.JS_Panel2.TabIndex = 2
        Me.JS_Panel2.Value = 0
        '
        'txtPort2
        '
        Me.txtPort2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPort2.BackColor = System.Drawing.SystemColors.Window
        Me.txtPort2.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPort2.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtPort2.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPort2.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPort2.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPort2.Border.Class = "TextBoxBorder"
        Me.txtPort2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPort2.FocusHighlightEnabled = True
        Me.txtPort2.IsASCII = False
        Me.txtPort2.Location = New System.Drawing.Point(353, 98)
        Me.txtPort2.LockedEdit = True
        Me.txtPort2.MaxLength = 50
        Me.txtPort2.Name = "txtPort2"
        Me.txtPort2.PreventEnterBeep = True
        Me.txtPort2.Size = New System.Drawing.Size(150, 20)
        Me.txtPort2.TabIndex = 19
        '
        'JS_Label14
        '
        Me.JS_Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.JS_Label14.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.ForeColor = System.Drawing.Color.White
        Me.JS_Label14.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label14.GradientRightToLeft = False
        Me.JS_Label14.Location = New System.Drawing.Point(280, 98)
        Me.JS_Label14.Name = "JS_Label14"
        Me.JS_Label14.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label14.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.TabIndex = 18
        Me.JS_Label14.Text = "Port to:"
        Me.JS_Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label14.UseGradient = False
        '
        'txtPort1
        '
        Me.txtPort1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPort1.BackColor = System.Drawing.SystemColors.Window
        Me.txtPort1.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPort1.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtPort1.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPort1.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPort1.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPort1.Border.Class = "TextBoxBorder"
        Me.txtPort1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPort1.FocusHighlightEnabled = True
        Me.txtPort1.IsASCII = False
        Me.txtPort1.Location = New System.Drawing.Point(353, 76)
        Me.txtPort1.LockedEdit = True
        Me.txtPort1.MaxLength = 50
        Me.txtPort1.Name = "txtPort1"
        Me.txtPort1.PreventEnterBeep = True
        Me.txtPort1.Size = New System.Drawing.Size(150, 20)
        Me.txtPort1.TabIndex = 17
        '
        'JS_Label15
        '
        Me.JS_Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.JS_Label15.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.ForeColor = System.Drawing.Color.White
        Me.JS_Label15.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label15.GradientRightToLeft = False
        Me.JS_Label15.Location = New System.Drawing.Point(280, 76)
        Me.JS_Label15.Name = "JS_Label15"
        Me.JS_Label15.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label15.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.TabIndex = 16
        Me.JS_Label15.Text = "Port from:"
        Me.JS_Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label15.UseGradient = False
        '
        'txtVessel
        '
        Me.txtVessel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVessel.BackColor = System.Drawing.SystemColors.Window
        Me.txtVessel.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVessel.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtVessel.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVessel.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVessel.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVessel.Border.Class = "TextBoxBorder"
        Me.txtVessel.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVessel.FocusHighlightEnabled = True
        Me.txtVessel.IsASCII = False
        Me.txtVessel.Location = New System.Drawing.Point(353, 54)
        Me.txtVessel.LockedEdit = True
        Me.txtVessel.MaxLength = 50
        Me.txtVessel.Name = "txtVessel"
        Me.txtVessel.PreventEnterBeep = True
        Me.txtVessel.Size = New System.Drawing.Size(150, 20)
        Me.txtVessel.TabIndex = 15
        '
        'JS_Label16
        '
        Me.JS_Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.JS_Label16.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.ForeColor = System.Drawing.Color.White
        Me.JS_Label16.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label16.GradientRightToLeft = False
        Me.JS_Label16.Location = New System.Drawing.Point(280, 54)
        Me.JS_Label16.Name = "JS_Label16"
        Me.JS_Label16.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label16.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.TabIndex = 14
        Me.JS_Label16.Text = "Vessel:"
        Me.JS_Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label16.UseGradient = False
        '
        'txtSealNo
        '
        Me.txtSealNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSealNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtSealNo.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSealNo.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtSealNo.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSealNo.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSealNo.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSealNo.Border.Class = "TextBoxBorder"
        Me.txtSealNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSealNo.FocusHighlightEnabled = True
        Me.txtSealNo.IsASCII = False
        Me.txtSealNo.Location = New System.Drawing.Point(353, 32)
        Me.txtSealNo.LockedEdit = True
        Me.txtSealNo.MaxLength = 50
        Me.txtSealNo.Name = "txtSealNo"
        Me.txtSealNo.PreventEnterBeep = True
        Me.txtSealNo.Size = New System.Drawing.Size(150, 20)
        Me.txtSealNo.TabIndex = 13
        '
        'JS_Label17
        '
        Me.JS_Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.JS_Label17.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.ForeColor = System.Drawing.Color.White
        Me.JS_Label17.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label17.GradientRightToLeft = False
        Me.JS_Label17.Location = New System.Drawing.Point(280, 32)
        Me.JS_Label17.Name = "JS_Label17"
        Me.JS_Label17.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label17.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.TabIndex = 12
        Me.JS_Label17.Text = "Seal No:"
        Me.JS_Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label17.UseGradient = False
        '
        'txtContNo
        '
        Me.txtContNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtContNo.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtContNo.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtContNo.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtContNo.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtContNo.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtContNo.Border.Class = "TextBoxBorder"
        Me.txtContNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtContNo.FocusHighlightEnabled = True
        Me.txtContNo.IsASCII = False
        Me.txtContNo.Location = New System.Drawing.Point(353, 10)
        Me.txtContNo.LockedEdit = True
        Me.txtContNo.MaxLength = 50
        Me.txtContNo.Name = "txtContNo"
        Me.txtContNo.PreventEnterBeep = True
        Me.txtContNo.Size = New System.Drawing.Size(150, 20)
        Me.txtContNo.TabIndex = 11
        '
        'JS_Label18
        '
        Me.JS_Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.JS_Label18.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.ForeColor = System.Drawing.Color.White
        Me.JS_Label18.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label18.GradientRightToLeft = False
        Me.JS_Label18.Location = New System.Drawing.Point(280, 10)
        Me.JS_Label18.Name = "JS_Label18"
        Me.JS_Label18.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label18.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.TabIndex = 10
        Me.JS_Label18.Text = "Cont No:"
        Me.JS_Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label18.UseGradient = False
        '
        'txtBLNo
        '
        Me.txtBLNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBLNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtBLNo.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBLNo.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtBLNo.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBLNo.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBLNo.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBLNo.Border.Class = "TextBoxBorder"
        Me.txtBLNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBLNo.FocusHighlightEnabled = True
        Me.txtBLNo.IsASCII = False
        Me.txtBLNo.Location = New System.Drawing.Point(85, 98)
        Me.txtBLNo.LockedEdit = True
        Me.txtBLNo.MaxLength = 50
        Me.txtBLNo.Name = "txtBLNo"
        Me.txtBLNo.PreventEnterBeep = True
        Me.txtBLNo.Size = New System.Drawing.Size(189, 20)
        Me.txtBLNo.TabIndex = 9
        '
        'JS_Label13
        '
        Me.JS_Label13.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.ForeColor = System.Drawing.Color.White
        Me.JS_Label13.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label13.GradientRightToLeft = False
        Me.JS_Label13.Location = New System.Drawing.Point(12, 98)
        Me.JS_Label13.Name = "JS_Label13"
        Me.JS_Label13.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label13.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.TabIndex = 8
        Me.JS_Label13.Text = "BL No:"
        Me.JS_Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label13.UseGradient = False
        '
        'txtLCNo
        '
        Me.txtLCNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLCNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtLCNo.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtLCNo.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtLCNo.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtLCNo.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtLCNo.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtLCNo.Border.Class = "TextBoxBorder"
        Me.txtLCNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLCNo.FocusHighlightEnabled = True
        Me.txtLCNo.IsASCII = False
        Me.txtLCNo.Location = New System.Drawing.Point(85, 76)
        Me.txtLCNo.LockedEdit = True
        Me.txtLCNo.MaxLength = 50
        Me.txtLCNo.Name = "txtLCNo"
        Me.txtLCNo.PreventEnterBeep = True
        Me.txtLCNo.Size = New System.Drawing.Size(189, 20)
        Me.txtLCNo.TabIndex = 7
        '
        'JS_Label12
        '
        Me.JS_Label12.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.ForeColor = System.Drawing.Color.White
        Me.JS_Label12.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label12.GradientRightToLeft = False
        Me.JS_Label12.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label12.Name = "JS_Label12"
        Me.JS_Label12.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label12.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.TabIndex = 6
        Me.JS_Label12.Text = "LC No:"
        Me.JS_Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label12.UseGradient = False
        '
        'txtConsignee
        '
        Me.txtConsignee.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtConsignee.BackColor = System.Drawing.SystemColors.Window
        Me.txtConsignee.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtConsignee.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtConsignee.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtConsignee.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtConsignee.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtConsignee.Border.Class = "TextBoxBorder"
        Me.txtConsignee.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtConsignee.FocusHighlightEnabled = True
        Me.txtConsignee.IsASCII = False
        Me.txtConsignee.Location = New System.Drawing.Point(85, 54)
        Me.txtConsignee.LockedEdit = True
        Me.txtConsignee.MaxLength = 50
        Me.txtConsignee.Name = "txtConsignee"
        Me.txtConsignee.PreventEnterBeep = True
        Me.txtConsignee.Size = New System.Drawing.Size(189, 20)
        Me.txtConsignee.TabIndex = 5
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 4
        Me.JS_Label11.Text = "Consignee:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
        '
        'txtPayment
        '
        Me.txtPayment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPayment.BackColor = System.Drawing.SystemColors.Window
        Me.txtPayment.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPayment.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtPayment.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPayment.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPayment.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPayment.Border.Class = "TextBoxBorder"
        Me.txtPayment.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPayment.FocusHighlightEnabled = True
        Me.txtPayment.IsASCII = False
        Me.txtPayment.Location = New System.Drawing.Point(85, 32)
        Me.txtPayment.LockedEdit = True
        Me.txtPayment.MaxLength = 50
        Me.txtPayment.Name = "txtPayment"
        Me.txtPayment.PreventEnterBeep = True
        Me.txtPayment.Size = New System.Drawing.Size(189, 20)
        Me.txtPayment.TabIndex = 3
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 2
        Me.JS_Label10.Text = "Payment:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        '
        'txtOrderNo
        '
        Me.txtOrderNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOrderNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtOrderNo.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtOrderNo.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtOrderNo.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtOrderNo.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtOrderNo.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtOrderNo.Border.Class = "TextBoxBorder"
        Me.txtOrderNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtOrderNo.FocusHighlightEnabled = True
        Me.txtOrderNo.IsASCII = False
        Me.txtOrderNo.Location = New System.Drawing.Point(85, 10)
        Me.txtOrderNo.LockedEdit = True
        Me.txtOrderNo.MaxLength = 50
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.PreventEnterBeep = True
        Me.txtOrderNo.Size = New System.Drawing.Size(189, 20)
        Me.txtOrderNo.TabIndex = 1
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 0
        Me.JS_Label9.Text = "Order No:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(578, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(5, 128)
        Me.Label3.TabIndex = 1
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.cldShipmentDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label8)
        Me.JS_Panel1.Controls.Add(Me.cldInvoiceDate)
        Me.JS_Panel1.Controls.Add(Me.cldPackingDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.txtInvoiceNo)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.txtPackingNo)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtObjectName)
        Me.JS_Panel1.Controls.Add(Me.cmbObjectID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.txtMemoEG)
        Me.JS_Panel1.Controls.Add(Me.txtMemoVN)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.JS_Panel1.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(573, 128)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'cldShipmentDate
        '
        '
        '
        '
        Me.cldShipmentDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldShipmentDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldShipmentDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldShipmentDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldShipmentDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldShipmentDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldShipmentDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldShipmentDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldShipmentDate.FocusHighlightEnabled = True
        Me.cldShipmentDate.Format = "dd/MM/yyyy"
        Me.cldShipmentDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldShipmentDate.Location = New System.Drawing.Point(480, 32)
        Me.cldShipmentDate.LockedEdit = True
        Me.cldShipmentDate.Mask = "00/00/0000"
        Me.cldShipmentDate.Name = "cldShipmentDate"
        Me.cldShipmentDate.Size = New System.Drawing.Size(80, 20)
        Me.cldShipmentDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.cldShipmentDate.TabIndex = 11
        Me.cldShipmentDate.Text = "20012015"
        Me.cldShipmentDate.Value = New Date(2015, 1, 20, 0, 0, 0, 0)
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(391, 32)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(86, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 10
        Me.JS_Label8.Text = "Ngày giao hàng:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'cldInvoiceDate
        '
        '
        '
        '
        Me.cldInvoiceDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInvoiceDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldInvoiceDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInvoiceDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInvoiceDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInvoiceDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldInvoiceDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldInvoiceDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldInvoiceDate.FocusHighlightEnabled = True
        Me.cldInvoiceDate.Format = "dd/MM/yyyy"
        Me.cldInvoiceDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldInvoiceDate.Location = New System.Drawing.Point(303, 32)
        Me.cldInvoiceDate.LockedEdit = True
        Me.cldInvoiceDate.Mask = "00/00/0000"
        Me.cldInvoiceDate.Name = "cldInvoiceDate"
        Me.cldInvoiceDate.Size = New System.Drawing.Size(80, 20)
        Me.cldInvoiceDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.cldInvoiceDate.TabIndex = 9
        Me.cldInvoiceDate.Text = "20012015"
        Me.cldInvoiceDate.Value = New Date(2015, 1, 20, 0, 0, 0, 0)
        '
        'cldPackingDate
        '
        '
        '
        '
        Me.cldPackingDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldPackingDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldPackingDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldPackingDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldPackingDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldPackingDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldPackingDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldPackingDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldPackingDate.FocusHighlightEnabled = True
        Me.cldPackingDate.Format = "dd/MM/yyyy"
        Me.cldPackingDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldPackingDate.Location = New System.Drawing.Point(303, 10)
        Me.cldPackingDate.LockedEdit = True
        Me.cldPackingDate.Mask = "00/00/0000"
        Me.cldPackingDate.Name = "cldPackingDate"
        Me.cldPackingDate.Size = New System.Drawing.Size(80, 20)
        Me.cldPackingDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.cldPackingDate.TabIndex = 3
        Me.cldPackingDate.Text = "20012015"
        Me.cldPackingDate.Value = New Date(2015, 1, 20, 0, 0, 0, 0)
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(212, 32)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(88, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 8
        Me.JS_Label5.Text = "Ngày Invoice:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(212, 10)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(88, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 2
        Me.JS_Label7.Text = "Ngày Packinglist:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'txtInvoiceNo
        '
        Me.txtInvoiceNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtInvoiceNo.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvoiceNo.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvoiceNo.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvoiceNo.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvoiceNo.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvoiceNo.Border.Class = "TextBoxBorder"
        Me.txtInvoiceNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvoiceNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvoiceNo.FocusHighlightEnabled = True
        Me.txtInvoiceNo.IsASCII = False
        Me.txtInvoiceNo.Location = New System.Drawing.Point(95, 32)
        Me.txtInvoiceNo.LockedEdit = True
        Me.txtInvoiceNo.MaxLength = 50
        Me.txtInvoiceNo.Name = "txtInvoiceNo"
        Me.txtInvoiceNo.PreventEnterBeep = True
        Me.txtInvoiceNo.Size = New System.Drawing.Size(110, 20)
        Me.txtInvoiceNo.TabIndex = 7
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
        Me.JS_Label4.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 6
        Me.JS_Label4.Text = "Số Invoice:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'txtPackingNo
        '
        Me.txtPackingNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtPackingNo.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPackingNo.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtPackingNo.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPackingNo.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPackingNo.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPackingNo.Border.Class = "TextBoxBorder"
        Me.txtPackingNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPackingNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPackingNo.FocusHighlightEnabled = True
        Me.txtPackingNo.IsASCII = False
        Me.txtPackingNo.Location = New System.Drawing.Point(95, 10)
        Me.txtPackingNo.LockedEdit = True
        Me.txtPackingNo.MaxLength = 50
        Me.txtPackingNo.Name = "txtPackingNo"
        Me.txtPackingNo.PreventEnterBeep = True
        Me.txtPackingNo.Size = New System.Drawing.Size(110, 20)
        Me.txtPackingNo.TabIndex = 1
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 0
        Me.JS_Label2.Text = "Số Packinglist:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'txtObjectName
        '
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
        Me.txtObjectName.Location = New System.Drawing.Point(212, 54)
        Me.txtObjectName.LockedEdit = False
        Me.txtObjectName.Name = "txtObjectName"
        Me.txtObjectName.PreventEnterBeep = True
        Me.txtObjectName.Size = New System.Drawing.Size(348, 20)
        Me.txtObjectName.TabIndex = 14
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
        Me.cmbObjectID.Location = New System.Drawing.Point(95, 54)
        Me.cmbObjectID.LockedEdit = True
        Me.cmbObjectID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbObjectID.Name = "cmbObjectID"
        Me.cmbObjectID.PreventEnterBeep = True
        Me.cmbObjectID.RowHeadersVisible = True
        Me.cmbObjectID.SelectedIndex = -1
        Me.cmbObjectID.SelectedValue = ""
        Me.cmbObjectID.Size = New System.Drawing.Size(110, 20)
        Me.cmbObjectID.SQLSearchID = Nothing
        Me.cmbObjectID.SQLTableName = ""
        Me.cmbObjectID.SQLValueMember = Nothing
        Me.cmbObjectID.TabIndex = 13
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 12
        Me.JS_Label1.Text = "Khách hàng:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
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
        Me.cmbBranchID.Location = New System.Drawing.Point(480, 10)
        Me.cmbBranchID.LockedEdit = True
        Me.cmbBranchID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.PreventEnterBeep = True
        Me.cmbBranchID.RowHeadersVisible = True
        Me.cmbBranchID.SelectedIndex = -1
        Me.cmbBranchID.SelectedValue = ""
        Me.cmbBranchID.Size = New System.Drawing.Size(80, 20)
        Me.cmbBranchID.SQLSearchID = Nothing
        Me.cmbBranchID.SQLTableName = ""
        Me.cmbBranchID.SQLValueMember = Nothing
        Me.cmbBranchID.TabIndex = 5
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(391, 10)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(86, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 4
        Me.JS_Label6.Text = "Chi nhánh:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'txtMemoEG
        '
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
        Me.txtMemoEG.Location = New System.Drawing.Point(95, 98)
        Me.txtMemoEG.LockedEdit = True
        Me.txtMemoEG.MaxLength = 250
        Me.txtMemoEG.Name = "txtMemoEG"
        Me.txtMemoEG.PreventEnterBeep = True
        Me.txtMemoEG.Size = New System.Drawing.Size(465, 20)
        Me.txtMemoEG.TabIndex = 17
        '
        'txtMemoVN
        '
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
        Me.txtMemoVN.Location = New System.Drawing.Point(95, 76)
        Me.txtMemoVN.LockedEdit = True
        Me.txtMemoVN.MaxLength = 250
        Me.txtMemoVN.Name = "txtMemoVN"
        Me.txtMemoVN.PreventEnterBeep = True
        Me.txtMemoVN.Size = New System.Drawing.Size(465, 20)
        Me.txtMemoVN.TabIndex = 16
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 15
        Me.JS_Label3.Text = "Diễn giải:"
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
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Linen
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvList.AutoColumnsName = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvList.ControlAutoShow = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle5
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
        Me.JS_ActionBar1.Size = New System.Drawing.Size(1102, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 2
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.DefaultTooltipSettings = New DevComponents.DotNetBar.SuperTooltipInfo("", "", "", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003)
        '
        'SI_frmPackingList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1108, 730)
        Me.Controls.Add(Me.sptList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "SI_frmPackingList"
        Me.Text = "Packing list and Invoice"
        CType(Me.sptList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptList.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.sptDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptDetail.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sptMaster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptMaster.ResumeLayout(False)
        Me.SuperTabControlPanel4.ResumeLayout(False)
        Me.JS_Panel2.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
