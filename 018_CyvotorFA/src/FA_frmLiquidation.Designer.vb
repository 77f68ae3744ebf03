Partial Class FA_frmLiquidation
    Inherits Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FA_frmLiquidation))
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.SuperTabControl3 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem
        Me.btnFAB = New DevComponents.DotNetBar.ButtonItem
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuperTabControl2 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel7 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel5 = New Cyvotor.Libs.JS_Panel
        Me.cldInvDate = New Cyvotor.Libs.JS_Date
        Me.txtInvRemarks = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label29 = New Cyvotor.Libs.JS_Label
        Me.txtInvCode = New Cyvotor.Libs.JS_TextBox
        Me.txtInvBuyer = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label
        Me.JS_Label27 = New Cyvotor.Libs.JS_Label
        Me.txtInvMode = New Cyvotor.Libs.JS_TextBox
        Me.txtInvForm = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label28 = New Cyvotor.Libs.JS_Label
        Me.JS_Label15 = New Cyvotor.Libs.JS_Label
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label
        Me.txtInvSeri = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label16 = New Cyvotor.Libs.JS_Label
        Me.nudInvValue = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label23 = New Cyvotor.Libs.JS_Label
        Me.JS_Label24 = New Cyvotor.Libs.JS_Label
        Me.txtInvName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label25 = New Cyvotor.Libs.JS_Label
        Me.txtInvAddress = New Cyvotor.Libs.JS_TextBox
        Me.txtTaxCode = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label26 = New Cyvotor.Libs.JS_Label
        Me.SuperTabItem7 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.JS_Label46 = New Cyvotor.Libs.JS_Label
        Me.txtInvObjectName = New Cyvotor.Libs.JS_TextBox
        Me.cmbInvObjectID = New Cyvotor.Libs.JS_ComboEx
        Me.txtProfileName = New Cyvotor.Libs.JS_TextBox
        Me.cmbProfileID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label22 = New Cyvotor.Libs.JS_Label
        Me.txtSalemanName = New Cyvotor.Libs.JS_TextBox
        Me.txtObjectName = New Cyvotor.Libs.JS_TextBox
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label
        Me.txtMemoEG = New Cyvotor.Libs.JS_TextBox
        Me.cmbSalesmanID = New Cyvotor.Libs.JS_ComboEx
        Me.cmbObjectID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label
        Me.txtMemoVN = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label
        Me.cldDocumentDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label
        Me.btnID = New Cyvotor.Libs.JS_Button
        Me.txtDocumentID = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel
        Me.cmbVATAcctID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label36 = New Cyvotor.Libs.JS_Label
        Me.cmbDebtAcctID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label35 = New Cyvotor.Libs.JS_Label
        Me.txtiDataName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label34 = New Cyvotor.Libs.JS_Label
        Me.cmbiData = New Cyvotor.Libs.JS_ComboEx
        Me.cmbiApp = New Cyvotor.Libs.JS_ComboEx
        Me.txtPaymentName = New Cyvotor.Libs.JS_TextBox
        Me.txtiAppName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label
        Me.nudOrglRate = New Cyvotor.Libs.JS_NumericUpDown
        Me.cmbPaymentID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label
        Me.cmbOrglID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label
        Me.SuperTabItem4 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel4 = New Cyvotor.Libs.JS_Panel
        Me.cldDebtDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label45 = New Cyvotor.Libs.JS_Label
        Me.chkIsLocked = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsNoneVAT = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsHadSV = New Cyvotor.Libs.JS_CheckBox
        Me.cmbACode5ID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label40 = New Cyvotor.Libs.JS_Label
        Me.cmbACode4ID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label41 = New Cyvotor.Libs.JS_Label
        Me.cmbACode3ID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label42 = New Cyvotor.Libs.JS_Label
        Me.cmbACode2ID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label43 = New Cyvotor.Libs.JS_Label
        Me.cmbACode1ID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label44 = New Cyvotor.Libs.JS_Label
        Me.cmbCostID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label39 = New Cyvotor.Libs.JS_Label
        Me.cmbJobID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label37 = New Cyvotor.Libs.JS_Label
        Me.SuperTabItem6 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvList = New Cyvotor.Libs.JS_GridX
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem
        Me.lblMRowID = New DevComponents.DotNetBar.LabelItem
        Me.lblStampID = New DevComponents.DotNetBar.LabelItem
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.SuperTabControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl3.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SuperTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl2.SuspendLayout()
        Me.SuperTabControlPanel7.SuspendLayout()
        Me.JS_Panel5.SuspendLayout()
        CType(Me.nudInvValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel4.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.JS_Panel2.SuspendLayout()
        CType(Me.nudOrglRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel6.SuspendLayout()
        Me.JS_Panel4.SuspendLayout()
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
        'SuperTabControl1
        '
        '
        '
        '
        Me.SuperTabControl1.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.SuperTabControl1.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl1.ControlBox.Name = ""
        Me.SuperTabControl1.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl1.ControlBox.MenuBox, Me.SuperTabControl1.ControlBox.CloseBox})
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl1.ItemPadding.Left = 3
        Me.SuperTabControl1.Location = New System.Drawing.Point(3, 3)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.ReorderTabsEnabled = True
        Me.SuperTabControl1.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl1.SelectedTabIndex = 1
        Me.SuperTabControl1.Size = New System.Drawing.Size(1002, 693)
        Me.SuperTabControl1.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl1.TabIndex = 0
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2, Me.lblMRowID, Me.lblStampID})
        Me.SuperTabControl1.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.VisualStudio2005Document
        Me.SuperTabControl1.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.SuperTabControl3)
        Me.SuperTabControlPanel2.Controls.Add(Me.Label2)
        Me.SuperTabControlPanel2.Controls.Add(Me.SuperTabControl2)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(1002, 670)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'SuperTabControl3
        '
        '
        '
        '
        Me.SuperTabControl3.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.SuperTabControl3.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl3.ControlBox.Name = ""
        Me.SuperTabControl3.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl3.ControlBox.MenuBox, Me.SuperTabControl3.ControlBox.CloseBox})
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel3)
        Me.SuperTabControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl3.ItemPadding.Left = 5
        Me.SuperTabControl3.Location = New System.Drawing.Point(0, 188)
        Me.SuperTabControl3.Name = "SuperTabControl3"
        Me.SuperTabControl3.ReorderTabsEnabled = True
        Me.SuperTabControl3.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl3.SelectedTabIndex = 0
        Me.SuperTabControl3.Size = New System.Drawing.Size(1002, 482)
        Me.SuperTabControl3.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl3.TabIndex = 2
        Me.SuperTabControl3.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem3, Me.btnFAB})
        Me.SuperTabControl3.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.BoxOnly
        Me.SuperTabControl3.Text = "SuperTabControl2"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.dgvDetail)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(1002, 458)
        Me.SuperTabControlPanel3.TabIndex = 1
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        '
        'dgvDetail
        '
        Me.dgvDetail.AllowUserToAddRows = False
        Me.dgvDetail.AllowUserToDeleteRows = False
        Me.dgvDetail.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Linen
        Me.dgvDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvDetail.AutoColumnsName = True
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvDetail.ControlAutoShow = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDetail.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDetail.EnabledTop = True
        Me.dgvDetail.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvDetail.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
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
        Me.dgvDetail.Size = New System.Drawing.Size(1002, 458)
        Me.dgvDetail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvDetail.SQLException = ""
        Me.dgvDetail.SQLNoRow = ""
        Me.dgvDetail.SQLOrder = ""
        Me.dgvDetail.SQLResult = ""
        Me.dgvDetail.SQLSelect = ""
        Me.dgvDetail.SQLWhere = ""
        Me.dgvDetail.TabIndex = 0
        '
        'SuperTabItem3
        '
        Me.SuperTabItem3.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "TSCĐ"
        '
        'btnFAB
        '
        Me.btnFAB.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnFAB.Image = Global.Cyvotor.FA.My.Resources.Resources.Right
        Me.btnFAB.Name = "btnFAB"
        Me.btnFAB.Text = "9.Chọn TSCĐ"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(0, 183)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1002, 5)
        Me.Label2.TabIndex = 1
        '
        'SuperTabControl2
        '
        '
        '
        '
        Me.SuperTabControl2.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.SuperTabControl2.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl2.ControlBox.Name = ""
        Me.SuperTabControl2.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl2.ControlBox.MenuBox, Me.SuperTabControl2.ControlBox.CloseBox})
        Me.SuperTabControl2.Controls.Add(Me.SuperTabControlPanel7)
        Me.SuperTabControl2.Controls.Add(Me.SuperTabControlPanel4)
        Me.SuperTabControl2.Controls.Add(Me.SuperTabControlPanel6)
        Me.SuperTabControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.SuperTabControl2.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControl2.Name = "SuperTabControl2"
        Me.SuperTabControl2.ReorderTabsEnabled = True
        Me.SuperTabControl2.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl2.SelectedTabIndex = 0
        Me.SuperTabControl2.Size = New System.Drawing.Size(1002, 183)
        Me.SuperTabControl2.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl2.TabIndex = 0
        Me.SuperTabControl2.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem4, Me.SuperTabItem7, Me.SuperTabItem6})
        Me.SuperTabControl2.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.BoxOnly
        Me.SuperTabControl2.Text = "SuperTabControl3"
        '
        'SuperTabControlPanel7
        '
        Me.SuperTabControlPanel7.Controls.Add(Me.JS_Panel5)
        Me.SuperTabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel7.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel7.Name = "SuperTabControlPanel7"
        Me.SuperTabControlPanel7.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel7.Size = New System.Drawing.Size(1002, 160)
        Me.SuperTabControlPanel7.TabIndex = 0
        Me.SuperTabControlPanel7.TabItem = Me.SuperTabItem7
        '
        'JS_Panel5
        '
        Me.JS_Panel5.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel5.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel5.Controls.Add(Me.cldInvDate)
        Me.JS_Panel5.Controls.Add(Me.txtInvRemarks)
        Me.JS_Panel5.Controls.Add(Me.JS_Label29)
        Me.JS_Panel5.Controls.Add(Me.txtInvCode)
        Me.JS_Panel5.Controls.Add(Me.txtInvBuyer)
        Me.JS_Panel5.Controls.Add(Me.JS_Label7)
        Me.JS_Panel5.Controls.Add(Me.JS_Label27)
        Me.JS_Panel5.Controls.Add(Me.txtInvMode)
        Me.JS_Panel5.Controls.Add(Me.txtInvForm)
        Me.JS_Panel5.Controls.Add(Me.JS_Label28)
        Me.JS_Panel5.Controls.Add(Me.JS_Label15)
        Me.JS_Panel5.Controls.Add(Me.JS_Label5)
        Me.JS_Panel5.Controls.Add(Me.txtInvSeri)
        Me.JS_Panel5.Controls.Add(Me.JS_Label16)
        Me.JS_Panel5.Controls.Add(Me.nudInvValue)
        Me.JS_Panel5.Controls.Add(Me.JS_Label23)
        Me.JS_Panel5.Controls.Add(Me.JS_Label24)
        Me.JS_Panel5.Controls.Add(Me.txtInvName)
        Me.JS_Panel5.Controls.Add(Me.JS_Label25)
        Me.JS_Panel5.Controls.Add(Me.txtInvAddress)
        Me.JS_Panel5.Controls.Add(Me.txtTaxCode)
        Me.JS_Panel5.Controls.Add(Me.JS_Label26)
        Me.JS_Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel5.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel5.Name = "JS_Panel5"
        Me.JS_Panel5.Size = New System.Drawing.Size(992, 150)
        Me.JS_Panel5.TabIndex = 0
        Me.JS_Panel5.Value = 0
        '
        'cldInvDate
        '
        Me.cldInvDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInvDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldInvDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInvDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInvDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInvDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldInvDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldInvDate.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludeLiterals
        Me.cldInvDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldInvDate.FocusHighlightEnabled = True
        Me.cldInvDate.Format = "dd/MM/yyyy"
        Me.cldInvDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldInvDate.Location = New System.Drawing.Point(481, 32)
        Me.cldInvDate.LockedEdit = True
        Me.cldInvDate.Mask = "00/00/0000"
        Me.cldInvDate.Name = "cldInvDate"
        Me.cldInvDate.Size = New System.Drawing.Size(80, 20)
        Me.cldInvDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cldInvDate.TabIndex = 9
        Me.cldInvDate.Text = "22072013"
        Me.cldInvDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.cldInvDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludeLiterals
        Me.cldInvDate.Value = New Date(2013, 7, 22, 0, 0, 0, 0)
        '
        'txtInvRemarks
        '
        Me.txtInvRemarks.BackColor = System.Drawing.SystemColors.Window
        Me.txtInvRemarks.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvRemarks.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvRemarks.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvRemarks.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvRemarks.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvRemarks.Border.Class = "TextBoxBorder"
        Me.txtInvRemarks.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvRemarks.FocusHighlightEnabled = True
        Me.txtInvRemarks.IsASCII = False
        Me.txtInvRemarks.Location = New System.Drawing.Point(115, 120)
        Me.txtInvRemarks.LockedEdit = True
        Me.txtInvRemarks.MaxLength = 250
        Me.txtInvRemarks.Name = "txtInvRemarks"
        Me.txtInvRemarks.PreventEnterBeep = True
        Me.txtInvRemarks.Size = New System.Drawing.Size(564, 20)
        Me.txtInvRemarks.TabIndex = 21
        '
        'JS_Label29
        '
        Me.JS_Label29.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label29.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label29.ForeColor = System.Drawing.Color.White
        Me.JS_Label29.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label29.GradientRightToLeft = False
        Me.JS_Label29.Location = New System.Drawing.Point(12, 120)
        Me.JS_Label29.Name = "JS_Label29"
        Me.JS_Label29.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label29.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label29.TabIndex = 20
        Me.JS_Label29.Text = "Nội dung hóa đơn:"
        Me.JS_Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label29.UseGradient = False
        '
        'txtInvCode
        '
        Me.txtInvCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtInvCode.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCode.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvCode.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCode.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCode.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCode.Border.Class = "TextBoxBorder"
        Me.txtInvCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvCode.FocusHighlightEnabled = True
        Me.txtInvCode.IsASCII = False
        Me.txtInvCode.Location = New System.Drawing.Point(314, 10)
        Me.txtInvCode.LockedEdit = True
        Me.txtInvCode.MaxLength = 50
        Me.txtInvCode.Name = "txtInvCode"
        Me.txtInvCode.PreventEnterBeep = True
        Me.txtInvCode.Size = New System.Drawing.Size(80, 20)
        Me.txtInvCode.TabIndex = 3
        '
        'txtInvBuyer
        '
        Me.txtInvBuyer.BackColor = System.Drawing.SystemColors.Window
        Me.txtInvBuyer.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvBuyer.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvBuyer.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvBuyer.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvBuyer.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvBuyer.Border.Class = "TextBoxBorder"
        Me.txtInvBuyer.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvBuyer.FocusHighlightEnabled = True
        Me.txtInvBuyer.IsASCII = False
        Me.txtInvBuyer.Location = New System.Drawing.Point(314, 98)
        Me.txtInvBuyer.LockedEdit = True
        Me.txtInvBuyer.MaxLength = 50
        Me.txtInvBuyer.Name = "txtInvBuyer"
        Me.txtInvBuyer.PreventEnterBeep = True
        Me.txtInvBuyer.Size = New System.Drawing.Size(365, 20)
        Me.txtInvBuyer.TabIndex = 19
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(221, 10)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 2
        Me.JS_Label7.Text = "Ký hiệu mẫu HĐ:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'JS_Label27
        '
        Me.JS_Label27.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.ForeColor = System.Drawing.Color.White
        Me.JS_Label27.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label27.GradientRightToLeft = False
        Me.JS_Label27.Location = New System.Drawing.Point(221, 98)
        Me.JS_Label27.Name = "JS_Label27"
        Me.JS_Label27.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label27.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.TabIndex = 18
        Me.JS_Label27.Text = "Người mua hàng:"
        Me.JS_Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label27.UseGradient = False
        '
        'txtInvMode
        '
        Me.txtInvMode.BackColor = System.Drawing.SystemColors.Window
        Me.txtInvMode.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvMode.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvMode.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvMode.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvMode.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvMode.Border.Class = "TextBoxBorder"
        Me.txtInvMode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvMode.FocusHighlightEnabled = True
        Me.txtInvMode.IsASCII = False
        Me.txtInvMode.Location = New System.Drawing.Point(115, 98)
        Me.txtInvMode.LockedEdit = True
        Me.txtInvMode.MaxLength = 50
        Me.txtInvMode.Name = "txtInvMode"
        Me.txtInvMode.PreventEnterBeep = True
        Me.txtInvMode.Size = New System.Drawing.Size(100, 20)
        Me.txtInvMode.TabIndex = 17
        '
        'txtInvForm
        '
        Me.txtInvForm.BackColor = System.Drawing.SystemColors.Window
        Me.txtInvForm.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvForm.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvForm.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvForm.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvForm.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvForm.Border.Class = "TextBoxBorder"
        Me.txtInvForm.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvForm.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvForm.FocusHighlightEnabled = True
        Me.txtInvForm.IsASCII = False
        Me.txtInvForm.Location = New System.Drawing.Point(115, 10)
        Me.txtInvForm.LockedEdit = True
        Me.txtInvForm.MaxLength = 50
        Me.txtInvForm.Name = "txtInvForm"
        Me.txtInvForm.PreventEnterBeep = True
        Me.txtInvForm.Size = New System.Drawing.Size(100, 20)
        Me.txtInvForm.TabIndex = 1
        '
        'JS_Label28
        '
        Me.JS_Label28.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label28.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label28.ForeColor = System.Drawing.Color.White
        Me.JS_Label28.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label28.GradientRightToLeft = False
        Me.JS_Label28.Location = New System.Drawing.Point(12, 98)
        Me.JS_Label28.Name = "JS_Label28"
        Me.JS_Label28.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label28.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label28.TabIndex = 16
        Me.JS_Label28.Text = "Hình thức t.toán:"
        Me.JS_Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label28.UseGradient = False
        '
        'JS_Label15
        '
        Me.JS_Label15.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.ForeColor = System.Drawing.Color.White
        Me.JS_Label15.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label15.GradientRightToLeft = False
        Me.JS_Label15.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label15.Name = "JS_Label15"
        Me.JS_Label15.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label15.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.TabIndex = 4
        Me.JS_Label15.Text = "Ký hiệu hóa đơn:"
        Me.JS_Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label15.UseGradient = False
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 0
        Me.JS_Label5.Text = "Mẫu hóa đơn:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'txtInvSeri
        '
        Me.txtInvSeri.BackColor = System.Drawing.SystemColors.Window
        Me.txtInvSeri.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeri.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvSeri.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeri.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeri.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeri.Border.Class = "TextBoxBorder"
        Me.txtInvSeri.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvSeri.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvSeri.FocusHighlightEnabled = True
        Me.txtInvSeri.IsASCII = False
        Me.txtInvSeri.Location = New System.Drawing.Point(115, 32)
        Me.txtInvSeri.LockedEdit = True
        Me.txtInvSeri.MaxLength = 50
        Me.txtInvSeri.Name = "txtInvSeri"
        Me.txtInvSeri.PreventEnterBeep = True
        Me.txtInvSeri.Size = New System.Drawing.Size(100, 20)
        Me.txtInvSeri.TabIndex = 5
        '
        'JS_Label16
        '
        Me.JS_Label16.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.ForeColor = System.Drawing.Color.White
        Me.JS_Label16.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label16.GradientRightToLeft = False
        Me.JS_Label16.Location = New System.Drawing.Point(221, 32)
        Me.JS_Label16.Name = "JS_Label16"
        Me.JS_Label16.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label16.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.TabIndex = 6
        Me.JS_Label16.Text = "Số hóa đơn:"
        Me.JS_Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label16.UseGradient = False
        '
        'nudInvValue
        '
        Me.nudInvValue.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudInvValue.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudInvValue.FocusColor = System.Drawing.Color.Yellow
        Me.nudInvValue.Location = New System.Drawing.Point(314, 32)
        Me.nudInvValue.LockedEdit = True
        Me.nudInvValue.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudInvValue.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudInvValue.Name = "nudInvValue"
        Me.nudInvValue.Size = New System.Drawing.Size(80, 20)
        Me.nudInvValue.TabIndex = 7
        Me.nudInvValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudInvValue.ThousandsSeparator = True
        '
        'JS_Label23
        '
        Me.JS_Label23.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.ForeColor = System.Drawing.Color.White
        Me.JS_Label23.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label23.GradientRightToLeft = False
        Me.JS_Label23.Location = New System.Drawing.Point(400, 32)
        Me.JS_Label23.Name = "JS_Label23"
        Me.JS_Label23.Size = New System.Drawing.Size(78, 20)
        Me.JS_Label23.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.TabIndex = 8
        Me.JS_Label23.Text = "Ngày hóa đơn:"
        Me.JS_Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label23.UseGradient = False
        '
        'JS_Label24
        '
        Me.JS_Label24.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.ForeColor = System.Drawing.Color.White
        Me.JS_Label24.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label24.GradientRightToLeft = False
        Me.JS_Label24.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label24.Name = "JS_Label24"
        Me.JS_Label24.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label24.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.TabIndex = 10
        Me.JS_Label24.Text = "Đơn vị mua hàng:"
        Me.JS_Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label24.UseGradient = False
        '
        'txtInvName
        '
        Me.txtInvName.BackColor = System.Drawing.SystemColors.Window
        Me.txtInvName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvName.Border.Class = "TextBoxBorder"
        Me.txtInvName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvName.FocusHighlightEnabled = True
        Me.txtInvName.IsASCII = False
        Me.txtInvName.Location = New System.Drawing.Point(115, 54)
        Me.txtInvName.LockedEdit = True
        Me.txtInvName.MaxLength = 250
        Me.txtInvName.Name = "txtInvName"
        Me.txtInvName.PreventEnterBeep = True
        Me.txtInvName.Size = New System.Drawing.Size(564, 20)
        Me.txtInvName.TabIndex = 11
        '
        'JS_Label25
        '
        Me.JS_Label25.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.ForeColor = System.Drawing.Color.White
        Me.JS_Label25.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label25.GradientRightToLeft = False
        Me.JS_Label25.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label25.Name = "JS_Label25"
        Me.JS_Label25.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label25.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.TabIndex = 12
        Me.JS_Label25.Text = "Mã số thuế:"
        Me.JS_Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label25.UseGradient = False
        '
        'txtInvAddress
        '
        Me.txtInvAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtInvAddress.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvAddress.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvAddress.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvAddress.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvAddress.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvAddress.Border.Class = "TextBoxBorder"
        Me.txtInvAddress.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvAddress.FocusHighlightEnabled = True
        Me.txtInvAddress.IsASCII = False
        Me.txtInvAddress.Location = New System.Drawing.Point(314, 76)
        Me.txtInvAddress.LockedEdit = True
        Me.txtInvAddress.MaxLength = 250
        Me.txtInvAddress.Name = "txtInvAddress"
        Me.txtInvAddress.PreventEnterBeep = True
        Me.txtInvAddress.Size = New System.Drawing.Size(365, 20)
        Me.txtInvAddress.TabIndex = 15
        '
        'txtTaxCode
        '
        Me.txtTaxCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaxCode.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTaxCode.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtTaxCode.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTaxCode.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTaxCode.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTaxCode.Border.Class = "TextBoxBorder"
        Me.txtTaxCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTaxCode.FocusHighlightEnabled = True
        Me.txtTaxCode.IsASCII = False
        Me.txtTaxCode.Location = New System.Drawing.Point(115, 76)
        Me.txtTaxCode.LockedEdit = True
        Me.txtTaxCode.MaxLength = 50
        Me.txtTaxCode.Name = "txtTaxCode"
        Me.txtTaxCode.PreventEnterBeep = True
        Me.txtTaxCode.Size = New System.Drawing.Size(100, 20)
        Me.txtTaxCode.TabIndex = 13
        '
        'JS_Label26
        '
        Me.JS_Label26.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.ForeColor = System.Drawing.Color.White
        Me.JS_Label26.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label26.GradientRightToLeft = False
        Me.JS_Label26.Location = New System.Drawing.Point(221, 76)
        Me.JS_Label26.Name = "JS_Label26"
        Me.JS_Label26.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label26.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.TabIndex = 14
        Me.JS_Label26.Text = "Địa chỉ:"
        Me.JS_Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label26.UseGradient = False
        '
        'SuperTabItem7
        '
        Me.SuperTabItem7.AttachedControl = Me.SuperTabControlPanel7
        Me.SuperTabItem7.GlobalItem = False
        Me.SuperTabItem7.Name = "SuperTabItem7"
        Me.SuperTabItem7.Text = "4.Thông tin hóa đơn"
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.CanvasColor = System.Drawing.Color.SteelBlue
        Me.SuperTabControlPanel4.Controls.Add(Me.JS_Panel1)
        Me.SuperTabControlPanel4.Controls.Add(Me.Label3)
        Me.SuperTabControlPanel4.Controls.Add(Me.JS_Panel2)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(1002, 160)
        Me.SuperTabControlPanel4.TabIndex = 0
        Me.SuperTabControlPanel4.TabItem = Me.SuperTabItem4
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.JS_Label46)
        Me.JS_Panel1.Controls.Add(Me.txtInvObjectName)
        Me.JS_Panel1.Controls.Add(Me.cmbInvObjectID)
        Me.JS_Panel1.Controls.Add(Me.txtProfileName)
        Me.JS_Panel1.Controls.Add(Me.cmbProfileID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label22)
        Me.JS_Panel1.Controls.Add(Me.txtSalemanName)
        Me.JS_Panel1.Controls.Add(Me.txtObjectName)
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.txtMemoEG)
        Me.JS_Panel1.Controls.Add(Me.cmbSalesmanID)
        Me.JS_Panel1.Controls.Add(Me.cmbObjectID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label9)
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
        Me.JS_Panel1.Size = New System.Drawing.Size(708, 150)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'JS_Label46
        '
        Me.JS_Label46.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label46.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label46.ForeColor = System.Drawing.Color.White
        Me.JS_Label46.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label46.GradientRightToLeft = False
        Me.JS_Label46.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label46.Name = "JS_Label46"
        Me.JS_Label46.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label46.StartColor = System.Drawing.Color.SteelBlue
        Me.SuperTooltip1.SetSuperTooltip(Me.JS_Label46, New DevComponents.DotNetBar.SuperTooltipInfo("", "", "Mã khách hàng xuất hóa đơn và ghi nhận công nợ." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Lưu ý: Công nợ g" & _
                    "hi nhận cho mã xuất hóa đơn, không ghi nhận cho mã giao dịch (nếu 2 mã này khác" & _
                    " nhau)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow, False, False, New System.Drawing.Size(0, 0)))
        Me.JS_Label46.TabIndex = 13
        Me.JS_Label46.Text = "Mã KH xuất HĐ:"
        Me.JS_Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label46.UseGradient = False
        '
        'txtInvObjectName
        '
        Me.txtInvObjectName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInvObjectName.BackColor = System.Drawing.SystemColors.Window
        Me.txtInvObjectName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvObjectName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvObjectName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvObjectName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvObjectName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvObjectName.Border.Class = "TextBoxBorder"
        Me.txtInvObjectName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvObjectName.Enabled = False
        Me.txtInvObjectName.FocusHighlightEnabled = True
        Me.txtInvObjectName.IsASCII = False
        Me.txtInvObjectName.Location = New System.Drawing.Point(243, 54)
        Me.txtInvObjectName.LockedEdit = False
        Me.txtInvObjectName.Name = "txtInvObjectName"
        Me.txtInvObjectName.PreventEnterBeep = True
        Me.txtInvObjectName.Size = New System.Drawing.Size(452, 20)
        Me.txtInvObjectName.TabIndex = 15
        '
        'cmbInvObjectID
        '
        Me.cmbInvObjectID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbInvObjectID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvObjectID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbInvObjectID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvObjectID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvObjectID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvObjectID.Border.Class = "TextBoxBorder"
        Me.cmbInvObjectID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbInvObjectID.Cached = Nothing
        Me.cmbInvObjectID.CacheID = Nothing
        Me.cmbInvObjectID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbInvObjectID.ColumnHeadersVisible = True
        Me.cmbInvObjectID.ColumnShow = CType(2, Byte)
        Me.cmbInvObjectID.FillterVisible = False
        Me.cmbInvObjectID.FocusHighlightEnabled = True
        Me.cmbInvObjectID.iAllow = CType(0, Byte)
        Me.cmbInvObjectID.iOption = CType(0, Byte)
        Me.cmbInvObjectID.IsASCII = True
        Me.cmbInvObjectID.IsEmbed = False
        Me.cmbInvObjectID.IsUseSP = False
        Me.cmbInvObjectID.Location = New System.Drawing.Point(115, 54)
        Me.cmbInvObjectID.LockedEdit = True
        Me.cmbInvObjectID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbInvObjectID.Name = "cmbInvObjectID"
        Me.cmbInvObjectID.PreventEnterBeep = True
        Me.cmbInvObjectID.RowHeadersVisible = True
        Me.cmbInvObjectID.SelectedIndex = -1
        Me.cmbInvObjectID.SelectedValue = ""
        Me.cmbInvObjectID.Size = New System.Drawing.Size(120, 20)
        Me.cmbInvObjectID.SQLSearchID = Nothing
        Me.cmbInvObjectID.SQLTableName = ""
        Me.cmbInvObjectID.SQLValueMember = Nothing
        Me.cmbInvObjectID.TabIndex = 14
        '
        'txtProfileName
        '
        Me.txtProfileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProfileName.BackColor = System.Drawing.SystemColors.Window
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
        Me.cmbProfileID.SQLTableName = ""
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
        Me.SuperTooltip1.SetSuperTooltip(Me.JS_Label22, New DevComponents.DotNetBar.SuperTooltipInfo("", "", "Mã cấu hình là mã quy định những dữ liệu mặc định để nhập liệu cho nhanh, chính " & _
                    "xác --> Phải chọn đúng mã cấu hình", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow, False, False, New System.Drawing.Size(0, 0)))
        Me.JS_Label22.TabIndex = 7
        Me.JS_Label22.Text = "Mã cấu hình:"
        Me.JS_Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label22.UseGradient = False
        '
        'txtSalemanName
        '
        Me.txtSalemanName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSalemanName.BackColor = System.Drawing.SystemColors.Window
        Me.txtSalemanName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSalemanName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtSalemanName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSalemanName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSalemanName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSalemanName.Border.Class = "TextBoxBorder"
        Me.txtSalemanName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSalemanName.Enabled = False
        Me.txtSalemanName.FocusHighlightEnabled = True
        Me.txtSalemanName.IsASCII = False
        Me.txtSalemanName.Location = New System.Drawing.Point(243, 76)
        Me.txtSalemanName.LockedEdit = False
        Me.txtSalemanName.Name = "txtSalemanName"
        Me.txtSalemanName.PreventEnterBeep = True
        Me.txtSalemanName.Size = New System.Drawing.Size(452, 20)
        Me.txtSalemanName.TabIndex = 18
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
        Me.cmbBranchID.SQLTableName = ""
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
        Me.txtMemoEG.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMemoEG.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.Class = "TextBoxBorder"
        Me.txtMemoEG.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMemoEG.FocusHighlightEnabled = True
        Me.txtMemoEG.IsASCII = False
        Me.txtMemoEG.Location = New System.Drawing.Point(115, 120)
        Me.txtMemoEG.LockedEdit = True
        Me.txtMemoEG.MaxLength = 250
        Me.txtMemoEG.Name = "txtMemoEG"
        Me.txtMemoEG.PreventEnterBeep = True
        Me.txtMemoEG.Size = New System.Drawing.Size(580, 20)
        Me.txtMemoEG.TabIndex = 21
        '
        'cmbSalesmanID
        '
        Me.cmbSalesmanID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSalesmanID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalesmanID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbSalesmanID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalesmanID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalesmanID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalesmanID.Border.Class = "TextBoxBorder"
        Me.cmbSalesmanID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbSalesmanID.Cached = Nothing
        Me.cmbSalesmanID.CacheID = Nothing
        Me.cmbSalesmanID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbSalesmanID.ColumnHeadersVisible = True
        Me.cmbSalesmanID.ColumnShow = CType(2, Byte)
        Me.cmbSalesmanID.FillterVisible = False
        Me.cmbSalesmanID.FocusHighlightEnabled = True
        Me.cmbSalesmanID.iAllow = CType(0, Byte)
        Me.cmbSalesmanID.iOption = CType(0, Byte)
        Me.cmbSalesmanID.IsASCII = True
        Me.cmbSalesmanID.IsEmbed = False
        Me.cmbSalesmanID.IsUseSP = False
        Me.cmbSalesmanID.Location = New System.Drawing.Point(115, 76)
        Me.cmbSalesmanID.LockedEdit = True
        Me.cmbSalesmanID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbSalesmanID.Name = "cmbSalesmanID"
        Me.cmbSalesmanID.PreventEnterBeep = True
        Me.cmbSalesmanID.RowHeadersVisible = True
        Me.cmbSalesmanID.SelectedIndex = -1
        Me.cmbSalesmanID.SelectedValue = ""
        Me.cmbSalesmanID.Size = New System.Drawing.Size(120, 20)
        Me.cmbSalesmanID.SQLSearchID = Nothing
        Me.cmbSalesmanID.SQLTableName = ""
        Me.cmbSalesmanID.SQLValueMember = Nothing
        Me.cmbSalesmanID.TabIndex = 17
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
        Me.cmbObjectID.SQLTableName = ""
        Me.cmbObjectID.SQLValueMember = Nothing
        Me.cmbObjectID.TabIndex = 11
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 16
        Me.JS_Label9.Text = "Nhân viên:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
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
        Me.SuperTooltip1.SetSuperTooltip(Me.JS_Label4, New DevComponents.DotNetBar.SuperTooltipInfo("", "", "Khách hàng giao dịch trực tiếp", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow, False, False, New System.Drawing.Size(0, 0)))
        Me.JS_Label4.TabIndex = 10
        Me.JS_Label4.Text = "Mã KH giao dịch:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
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
        Me.txtMemoVN.Location = New System.Drawing.Point(115, 98)
        Me.txtMemoVN.LockedEdit = True
        Me.txtMemoVN.MaxLength = 250
        Me.txtMemoVN.Name = "txtMemoVN"
        Me.txtMemoVN.PreventEnterBeep = True
        Me.txtMemoVN.Size = New System.Drawing.Size(580, 20)
        Me.txtMemoVN.TabIndex = 20
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 98)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 19
        Me.JS_Label3.Text = "Diễn giải:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'cldDocumentDate
        '
        Me.cldDocumentDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDocumentDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDocumentDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldDocumentDate.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludeLiterals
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
        Me.cldDocumentDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.cldDocumentDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludeLiterals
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
        Me.btnID.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.SuperTooltip1.SetSuperTooltip(Me.btnID, New DevComponents.DotNetBar.SuperTooltipInfo("", "", "- Tạo số chứng từ nếu đang thêm mới" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Đổi số chứng từ nếu đang View", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow, False, False, New System.Drawing.Size(0, 0)))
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
        Me.JS_Label1.Text = "Số chứng từ:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Location = New System.Drawing.Point(713, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(5, 150)
        Me.Label3.TabIndex = 2
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.cmbVATAcctID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label36)
        Me.JS_Panel2.Controls.Add(Me.cmbDebtAcctID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label35)
        Me.JS_Panel2.Controls.Add(Me.txtiDataName)
        Me.JS_Panel2.Controls.Add(Me.JS_Label34)
        Me.JS_Panel2.Controls.Add(Me.cmbiData)
        Me.JS_Panel2.Controls.Add(Me.cmbiApp)
        Me.JS_Panel2.Controls.Add(Me.txtPaymentName)
        Me.JS_Panel2.Controls.Add(Me.txtiAppName)
        Me.JS_Panel2.Controls.Add(Me.JS_Label12)
        Me.JS_Panel2.Controls.Add(Me.nudOrglRate)
        Me.JS_Panel2.Controls.Add(Me.cmbPaymentID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label11)
        Me.JS_Panel2.Controls.Add(Me.cmbOrglID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label8)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.JS_Panel2.Location = New System.Drawing.Point(718, 5)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(279, 150)
        Me.JS_Panel2.TabIndex = 1
        Me.JS_Panel2.Value = 0
        '
        'cmbVATAcctID
        '
        Me.cmbVATAcctID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbVATAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbVATAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATAcctID.Border.Class = "TextBoxBorder"
        Me.cmbVATAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbVATAcctID.Cached = Nothing
        Me.cmbVATAcctID.CacheID = Nothing
        Me.cmbVATAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbVATAcctID.ColumnHeadersVisible = True
        Me.cmbVATAcctID.ColumnShow = CType(2, Byte)
        Me.cmbVATAcctID.FillterVisible = False
        Me.cmbVATAcctID.FocusHighlightEnabled = True
        Me.cmbVATAcctID.iAllow = CType(0, Byte)
        Me.cmbVATAcctID.iOption = CType(0, Byte)
        Me.cmbVATAcctID.IsASCII = True
        Me.cmbVATAcctID.IsEmbed = False
        Me.cmbVATAcctID.IsUseSP = False
        Me.cmbVATAcctID.Location = New System.Drawing.Point(155, 120)
        Me.cmbVATAcctID.LockedEdit = True
        Me.cmbVATAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbVATAcctID.Name = "cmbVATAcctID"
        Me.cmbVATAcctID.PreventEnterBeep = True
        Me.cmbVATAcctID.RowHeadersVisible = True
        Me.cmbVATAcctID.SelectedIndex = -1
        Me.cmbVATAcctID.SelectedValue = ""
        Me.cmbVATAcctID.Size = New System.Drawing.Size(112, 20)
        Me.cmbVATAcctID.SQLSearchID = Nothing
        Me.cmbVATAcctID.SQLTableName = ""
        Me.cmbVATAcctID.SQLValueMember = Nothing
        Me.cmbVATAcctID.TabIndex = 15
        '
        'JS_Label36
        '
        Me.JS_Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label36.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label36.ForeColor = System.Drawing.Color.White
        Me.JS_Label36.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label36.GradientRightToLeft = False
        Me.JS_Label36.Location = New System.Drawing.Point(12, 120)
        Me.JS_Label36.Name = "JS_Label36"
        Me.JS_Label36.Size = New System.Drawing.Size(140, 20)
        Me.JS_Label36.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label36.TabIndex = 14
        Me.JS_Label36.Text = "Tài khoản thuế GTGT:"
        Me.JS_Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label36.UseGradient = False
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
        Me.cmbDebtAcctID.CacheID = Nothing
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
        Me.cmbDebtAcctID.Location = New System.Drawing.Point(155, 98)
        Me.cmbDebtAcctID.LockedEdit = True
        Me.cmbDebtAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbDebtAcctID.Name = "cmbDebtAcctID"
        Me.cmbDebtAcctID.PreventEnterBeep = True
        Me.cmbDebtAcctID.RowHeadersVisible = True
        Me.cmbDebtAcctID.SelectedIndex = -1
        Me.cmbDebtAcctID.SelectedValue = ""
        Me.cmbDebtAcctID.Size = New System.Drawing.Size(112, 20)
        Me.cmbDebtAcctID.SQLSearchID = Nothing
        Me.cmbDebtAcctID.SQLTableName = ""
        Me.cmbDebtAcctID.SQLValueMember = Nothing
        Me.cmbDebtAcctID.TabIndex = 13
        '
        'JS_Label35
        '
        Me.JS_Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label35.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label35.ForeColor = System.Drawing.Color.White
        Me.JS_Label35.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label35.GradientRightToLeft = False
        Me.JS_Label35.Location = New System.Drawing.Point(12, 98)
        Me.JS_Label35.Name = "JS_Label35"
        Me.JS_Label35.Size = New System.Drawing.Size(140, 20)
        Me.JS_Label35.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label35.TabIndex = 12
        Me.JS_Label35.Text = "Tài khoản công nợ:"
        Me.JS_Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label35.UseGradient = False
        '
        'txtiDataName
        '
        Me.txtiDataName.BackColor = System.Drawing.SystemColors.Window
        Me.txtiDataName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiDataName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtiDataName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiDataName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiDataName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiDataName.Border.Class = "TextBoxBorder"
        Me.txtiDataName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtiDataName.Enabled = False
        Me.txtiDataName.FocusHighlightEnabled = True
        Me.txtiDataName.IsASCII = False
        Me.txtiDataName.Location = New System.Drawing.Point(155, 10)
        Me.txtiDataName.LockedEdit = False
        Me.txtiDataName.Name = "txtiDataName"
        Me.txtiDataName.PreventEnterBeep = True
        Me.txtiDataName.Size = New System.Drawing.Size(112, 20)
        Me.txtiDataName.TabIndex = 2
        '
        'JS_Label34
        '
        Me.JS_Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label34.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label34.ForeColor = System.Drawing.Color.White
        Me.JS_Label34.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label34.GradientRightToLeft = False
        Me.JS_Label34.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label34.Name = "JS_Label34"
        Me.JS_Label34.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label34.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label34.TabIndex = 0
        Me.JS_Label34.Text = "Lớp dữ liệu:"
        Me.JS_Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label34.UseGradient = False
        '
        'cmbiData
        '
        Me.cmbiData.BackColor = System.Drawing.SystemColors.Window
        Me.cmbiData.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiData.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbiData.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiData.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiData.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiData.Border.Class = "TextBoxBorder"
        Me.cmbiData.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbiData.Cached = Nothing
        Me.cmbiData.CacheID = Nothing
        Me.cmbiData.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbiData.ColumnHeadersVisible = True
        Me.cmbiData.ColumnShow = CType(2, Byte)
        Me.cmbiData.FillterVisible = False
        Me.cmbiData.FocusHighlightEnabled = True
        Me.cmbiData.iAllow = CType(0, Byte)
        Me.cmbiData.iOption = CType(0, Byte)
        Me.cmbiData.IsASCII = True
        Me.cmbiData.IsEmbed = False
        Me.cmbiData.IsUseSP = False
        Me.cmbiData.Location = New System.Drawing.Point(102, 10)
        Me.cmbiData.LockedEdit = True
        Me.cmbiData.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbiData.Name = "cmbiData"
        Me.cmbiData.PreventEnterBeep = True
        Me.cmbiData.RowHeadersVisible = True
        Me.cmbiData.SelectedIndex = -1
        Me.cmbiData.SelectedValue = ""
        Me.cmbiData.Size = New System.Drawing.Size(50, 20)
        Me.cmbiData.SQLSearchID = Nothing
        Me.cmbiData.SQLTableName = ""
        Me.cmbiData.SQLValueMember = Nothing
        Me.cmbiData.TabIndex = 1
        '
        'cmbiApp
        '
        Me.cmbiApp.BackColor = System.Drawing.SystemColors.Window
        Me.cmbiApp.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiApp.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbiApp.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiApp.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiApp.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiApp.Border.Class = "TextBoxBorder"
        Me.cmbiApp.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbiApp.Cached = Nothing
        Me.cmbiApp.CacheID = Nothing
        Me.cmbiApp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbiApp.ColumnHeadersVisible = True
        Me.cmbiApp.ColumnShow = CType(2, Byte)
        Me.cmbiApp.Enabled = False
        Me.cmbiApp.FillterVisible = False
        Me.cmbiApp.FocusHighlightEnabled = True
        Me.cmbiApp.iAllow = CType(0, Byte)
        Me.cmbiApp.iOption = CType(0, Byte)
        Me.cmbiApp.IsASCII = True
        Me.cmbiApp.IsEmbed = False
        Me.cmbiApp.IsUseSP = False
        Me.cmbiApp.Location = New System.Drawing.Point(102, 32)
        Me.cmbiApp.LockedEdit = False
        Me.cmbiApp.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbiApp.Name = "cmbiApp"
        Me.cmbiApp.PreventEnterBeep = True
        Me.cmbiApp.RowHeadersVisible = True
        Me.cmbiApp.SelectedIndex = -1
        Me.cmbiApp.SelectedValue = ""
        Me.cmbiApp.Size = New System.Drawing.Size(50, 20)
        Me.cmbiApp.SQLSearchID = Nothing
        Me.cmbiApp.SQLTableName = ""
        Me.cmbiApp.SQLValueMember = Nothing
        Me.cmbiApp.TabIndex = 4
        '
        'txtPaymentName
        '
        Me.txtPaymentName.BackColor = System.Drawing.SystemColors.Window
        Me.txtPaymentName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPaymentName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtPaymentName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPaymentName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPaymentName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPaymentName.Border.Class = "TextBoxBorder"
        Me.txtPaymentName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPaymentName.Enabled = False
        Me.txtPaymentName.FocusHighlightEnabled = True
        Me.txtPaymentName.IsASCII = False
        Me.txtPaymentName.Location = New System.Drawing.Point(155, 76)
        Me.txtPaymentName.LockedEdit = False
        Me.txtPaymentName.Name = "txtPaymentName"
        Me.txtPaymentName.PreventEnterBeep = True
        Me.txtPaymentName.Size = New System.Drawing.Size(112, 20)
        Me.txtPaymentName.TabIndex = 11
        '
        'txtiAppName
        '
        Me.txtiAppName.BackColor = System.Drawing.SystemColors.Window
        Me.txtiAppName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiAppName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtiAppName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiAppName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiAppName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiAppName.Border.Class = "TextBoxBorder"
        Me.txtiAppName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtiAppName.Enabled = False
        Me.txtiAppName.FocusHighlightEnabled = True
        Me.txtiAppName.IsASCII = True
        Me.txtiAppName.Location = New System.Drawing.Point(155, 32)
        Me.txtiAppName.LockedEdit = False
        Me.txtiAppName.Name = "txtiAppName"
        Me.txtiAppName.PreventEnterBeep = True
        Me.txtiAppName.Size = New System.Drawing.Size(112, 20)
        Me.txtiAppName.TabIndex = 5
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
        'nudOrglRate
        '
        Me.nudOrglRate.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudOrglRate.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudOrglRate.DecimalPlaces = 2
        Me.nudOrglRate.FocusColor = System.Drawing.Color.Yellow
        Me.nudOrglRate.Location = New System.Drawing.Point(155, 54)
        Me.nudOrglRate.LockedEdit = True
        Me.nudOrglRate.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudOrglRate.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudOrglRate.Name = "nudOrglRate"
        Me.nudOrglRate.Size = New System.Drawing.Size(112, 20)
        Me.nudOrglRate.TabIndex = 8
        Me.nudOrglRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudOrglRate.ThousandsSeparator = True
        '
        'cmbPaymentID
        '
        Me.cmbPaymentID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPaymentID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPaymentID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbPaymentID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPaymentID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPaymentID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPaymentID.Border.Class = "TextBoxBorder"
        Me.cmbPaymentID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbPaymentID.Cached = Nothing
        Me.cmbPaymentID.CacheID = Nothing
        Me.cmbPaymentID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbPaymentID.ColumnHeadersVisible = True
        Me.cmbPaymentID.ColumnShow = CType(2, Byte)
        Me.cmbPaymentID.FillterVisible = False
        Me.cmbPaymentID.FocusHighlightEnabled = True
        Me.cmbPaymentID.iAllow = CType(0, Byte)
        Me.cmbPaymentID.iOption = CType(0, Byte)
        Me.cmbPaymentID.IsASCII = True
        Me.cmbPaymentID.IsEmbed = False
        Me.cmbPaymentID.IsUseSP = False
        Me.cmbPaymentID.Location = New System.Drawing.Point(102, 76)
        Me.cmbPaymentID.LockedEdit = True
        Me.cmbPaymentID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPaymentID.Name = "cmbPaymentID"
        Me.cmbPaymentID.PreventEnterBeep = True
        Me.cmbPaymentID.RowHeadersVisible = True
        Me.cmbPaymentID.SelectedIndex = -1
        Me.cmbPaymentID.SelectedValue = ""
        Me.cmbPaymentID.Size = New System.Drawing.Size(50, 20)
        Me.cmbPaymentID.SQLSearchID = Nothing
        Me.cmbPaymentID.SQLTableName = ""
        Me.cmbPaymentID.SQLValueMember = Nothing
        Me.cmbPaymentID.TabIndex = 10
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 6
        Me.JS_Label11.Text = "Nguyên tệ:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
        '
        'cmbOrglID
        '
        Me.cmbOrglID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbOrglID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOrglID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbOrglID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOrglID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOrglID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOrglID.Border.Class = "TextBoxBorder"
        Me.cmbOrglID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbOrglID.Cached = Nothing
        Me.cmbOrglID.CacheID = Nothing
        Me.cmbOrglID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbOrglID.ColumnHeadersVisible = True
        Me.cmbOrglID.ColumnShow = CType(2, Byte)
        Me.cmbOrglID.FillterVisible = False
        Me.cmbOrglID.FocusHighlightEnabled = True
        Me.cmbOrglID.iAllow = CType(0, Byte)
        Me.cmbOrglID.iOption = CType(0, Byte)
        Me.cmbOrglID.IsASCII = True
        Me.cmbOrglID.IsEmbed = False
        Me.cmbOrglID.IsUseSP = False
        Me.cmbOrglID.Location = New System.Drawing.Point(102, 54)
        Me.cmbOrglID.LockedEdit = True
        Me.cmbOrglID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbOrglID.Name = "cmbOrglID"
        Me.cmbOrglID.PreventEnterBeep = True
        Me.cmbOrglID.RowHeadersVisible = True
        Me.cmbOrglID.SelectedIndex = -1
        Me.cmbOrglID.SelectedValue = ""
        Me.cmbOrglID.Size = New System.Drawing.Size(50, 20)
        Me.cmbOrglID.SQLSearchID = Nothing
        Me.cmbOrglID.SQLTableName = ""
        Me.cmbOrglID.SQLValueMember = Nothing
        Me.cmbOrglID.TabIndex = 7
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 9
        Me.JS_Label8.Text = "Điều khoản TT:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'SuperTabItem4
        '
        Me.SuperTabItem4.AttachedControl = Me.SuperTabControlPanel4
        Me.SuperTabItem4.GlobalItem = False
        Me.SuperTabItem4.Name = "SuperTabItem4"
        Me.SuperTabItem4.Text = "3.Thông tin chung"
        '
        'SuperTabControlPanel6
        '
        Me.SuperTabControlPanel6.Controls.Add(Me.JS_Panel4)
        Me.SuperTabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel6.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel6.Name = "SuperTabControlPanel6"
        Me.SuperTabControlPanel6.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel6.Size = New System.Drawing.Size(1002, 183)
        Me.SuperTabControlPanel6.TabIndex = 0
        Me.SuperTabControlPanel6.TabItem = Me.SuperTabItem6
        '
        'JS_Panel4
        '
        Me.JS_Panel4.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel4.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel4.Controls.Add(Me.cldDebtDate)
        Me.JS_Panel4.Controls.Add(Me.JS_Label45)
        Me.JS_Panel4.Controls.Add(Me.chkIsLocked)
        Me.JS_Panel4.Controls.Add(Me.chkIsNoneVAT)
        Me.JS_Panel4.Controls.Add(Me.chkIsHadSV)
        Me.JS_Panel4.Controls.Add(Me.cmbACode5ID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label40)
        Me.JS_Panel4.Controls.Add(Me.cmbACode4ID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label41)
        Me.JS_Panel4.Controls.Add(Me.cmbACode3ID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label42)
        Me.JS_Panel4.Controls.Add(Me.cmbACode2ID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label43)
        Me.JS_Panel4.Controls.Add(Me.cmbACode1ID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label44)
        Me.JS_Panel4.Controls.Add(Me.cmbCostID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label39)
        Me.JS_Panel4.Controls.Add(Me.cmbJobID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label37)
        Me.JS_Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel4.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel4.Name = "JS_Panel4"
        Me.JS_Panel4.Size = New System.Drawing.Size(992, 173)
        Me.JS_Panel4.TabIndex = 0
        Me.JS_Panel4.Value = 0
        '
        'cldDebtDate
        '
        Me.cldDebtDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDebtDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDebtDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDebtDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDebtDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDebtDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDebtDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldDebtDate.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludeLiterals
        Me.cldDebtDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldDebtDate.FocusHighlightEnabled = True
        Me.cldDebtDate.Format = "Short"
        Me.cldDebtDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDebtDate.Location = New System.Drawing.Point(115, 120)
        Me.cldDebtDate.LockedEdit = True
        Me.cldDebtDate.Mask = "00/00/0000"
        Me.cldDebtDate.Name = "cldDebtDate"
        Me.cldDebtDate.Size = New System.Drawing.Size(100, 20)
        Me.cldDebtDate.TabIndex = 11
        Me.cldDebtDate.Text = "18072013"
        Me.cldDebtDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.cldDebtDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludeLiterals
        Me.cldDebtDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label45
        '
        Me.JS_Label45.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label45.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label45.ForeColor = System.Drawing.Color.White
        Me.JS_Label45.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label45.GradientRightToLeft = False
        Me.JS_Label45.Location = New System.Drawing.Point(12, 120)
        Me.JS_Label45.Name = "JS_Label45"
        Me.JS_Label45.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label45.StartColor = System.Drawing.Color.SteelBlue
        Me.SuperTooltip1.SetSuperTooltip(Me.JS_Label45, New DevComponents.DotNetBar.SuperTooltipInfo("", "", "Là ngày tính thời hạn thanh toán công nợ theo chứng từ: Công nợ đến hạn, quá hạn" & _
                    ", dự báo công nợ, hạn chiết khấu,...", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow, False, False, New System.Drawing.Size(0, 0)))
        Me.JS_Label45.TabIndex = 10
        Me.JS_Label45.Text = "Ngày nhận nợ :"
        Me.JS_Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label45.UseGradient = False
        '
        'chkIsLocked
        '
        Me.chkIsLocked.AutoSize = True
        Me.chkIsLocked.Enabled = False
        Me.chkIsLocked.Location = New System.Drawing.Point(228, 99)
        Me.chkIsLocked.LockedEdit = False
        Me.chkIsLocked.Name = "chkIsLocked"
        Me.chkIsLocked.Size = New System.Drawing.Size(113, 18)
        Me.chkIsLocked.TabIndex = 18
        Me.chkIsLocked.TabStop = False
        Me.chkIsLocked.Text = "Đã khóa chứng từ"
        Me.chkIsLocked.UseVisualStyleBackColor = True
        '
        'chkIsNoneVAT
        '
        Me.chkIsNoneVAT.AutoSize = True
        Me.chkIsNoneVAT.Enabled = False
        Me.chkIsNoneVAT.Location = New System.Drawing.Point(228, 77)
        Me.chkIsNoneVAT.LockedEdit = True
        Me.chkIsNoneVAT.Name = "chkIsNoneVAT"
        Me.chkIsNoneVAT.Size = New System.Drawing.Size(163, 18)
        Me.chkIsNoneVAT.TabIndex = 17
        Me.chkIsNoneVAT.TabStop = False
        Me.chkIsNoneVAT.Text = "Không hạch toán thuế GTGT"
        Me.chkIsNoneVAT.UseVisualStyleBackColor = True
        '
        'chkIsHadSV
        '
        Me.chkIsHadSV.AutoSize = True
        Me.chkIsHadSV.Enabled = False
        Me.chkIsHadSV.Location = New System.Drawing.Point(228, 55)
        Me.chkIsHadSV.LockedEdit = False
        Me.chkIsHadSV.Name = "chkIsHadSV"
        Me.chkIsHadSV.Size = New System.Drawing.Size(138, 18)
        Me.chkIsHadSV.TabIndex = 16
        Me.chkIsHadSV.TabStop = False
        Me.chkIsHadSV.Text = "Đã xuất hóa đơn GTGT"
        Me.chkIsHadSV.UseVisualStyleBackColor = True
        '
        'cmbACode5ID
        '
        Me.cmbACode5ID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbACode5ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode5ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode5ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode5ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode5ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode5ID.Border.Class = "TextBoxBorder"
        Me.cmbACode5ID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbACode5ID.Cached = Nothing
        Me.cmbACode5ID.CacheID = Nothing
        Me.cmbACode5ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbACode5ID.ColumnHeadersVisible = True
        Me.cmbACode5ID.ColumnShow = CType(2, Byte)
        Me.cmbACode5ID.FillterVisible = False
        Me.cmbACode5ID.FocusHighlightEnabled = True
        Me.cmbACode5ID.iAllow = CType(0, Byte)
        Me.cmbACode5ID.iOption = CType(0, Byte)
        Me.cmbACode5ID.IsASCII = True
        Me.cmbACode5ID.IsEmbed = False
        Me.cmbACode5ID.IsUseSP = False
        Me.cmbACode5ID.Location = New System.Drawing.Point(331, 32)
        Me.cmbACode5ID.LockedEdit = True
        Me.cmbACode5ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode5ID.Name = "cmbACode5ID"
        Me.cmbACode5ID.PreventEnterBeep = True
        Me.cmbACode5ID.RowHeadersVisible = True
        Me.cmbACode5ID.SelectedIndex = -1
        Me.cmbACode5ID.SelectedValue = ""
        Me.cmbACode5ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode5ID.SQLSearchID = Nothing
        Me.cmbACode5ID.SQLTableName = ""
        Me.cmbACode5ID.SQLValueMember = Nothing
        Me.cmbACode5ID.TabIndex = 15
        '
        'JS_Label40
        '
        Me.JS_Label40.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label40.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label40.ForeColor = System.Drawing.Color.White
        Me.JS_Label40.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label40.GradientRightToLeft = False
        Me.JS_Label40.Location = New System.Drawing.Point(228, 32)
        Me.JS_Label40.Name = "JS_Label40"
        Me.JS_Label40.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label40.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label40.TabIndex = 14
        Me.JS_Label40.Text = "Mã phân tích 5:"
        Me.JS_Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label40.UseGradient = False
        '
        'cmbACode4ID
        '
        Me.cmbACode4ID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbACode4ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode4ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode4ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode4ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode4ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode4ID.Border.Class = "TextBoxBorder"
        Me.cmbACode4ID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbACode4ID.Cached = Nothing
        Me.cmbACode4ID.CacheID = Nothing
        Me.cmbACode4ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbACode4ID.ColumnHeadersVisible = True
        Me.cmbACode4ID.ColumnShow = CType(2, Byte)
        Me.cmbACode4ID.FillterVisible = False
        Me.cmbACode4ID.FocusHighlightEnabled = True
        Me.cmbACode4ID.iAllow = CType(0, Byte)
        Me.cmbACode4ID.iOption = CType(0, Byte)
        Me.cmbACode4ID.IsASCII = True
        Me.cmbACode4ID.IsEmbed = False
        Me.cmbACode4ID.IsUseSP = False
        Me.cmbACode4ID.Location = New System.Drawing.Point(331, 10)
        Me.cmbACode4ID.LockedEdit = True
        Me.cmbACode4ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode4ID.Name = "cmbACode4ID"
        Me.cmbACode4ID.PreventEnterBeep = True
        Me.cmbACode4ID.RowHeadersVisible = True
        Me.cmbACode4ID.SelectedIndex = -1
        Me.cmbACode4ID.SelectedValue = ""
        Me.cmbACode4ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode4ID.SQLSearchID = Nothing
        Me.cmbACode4ID.SQLTableName = ""
        Me.cmbACode4ID.SQLValueMember = Nothing
        Me.cmbACode4ID.TabIndex = 13
        '
        'JS_Label41
        '
        Me.JS_Label41.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label41.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label41.ForeColor = System.Drawing.Color.White
        Me.JS_Label41.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label41.GradientRightToLeft = False
        Me.JS_Label41.Location = New System.Drawing.Point(228, 10)
        Me.JS_Label41.Name = "JS_Label41"
        Me.JS_Label41.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label41.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label41.TabIndex = 12
        Me.JS_Label41.Text = "Mã phân tích 4:"
        Me.JS_Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label41.UseGradient = False
        '
        'cmbACode3ID
        '
        Me.cmbACode3ID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbACode3ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode3ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode3ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode3ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode3ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode3ID.Border.Class = "TextBoxBorder"
        Me.cmbACode3ID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbACode3ID.Cached = Nothing
        Me.cmbACode3ID.CacheID = Nothing
        Me.cmbACode3ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbACode3ID.ColumnHeadersVisible = True
        Me.cmbACode3ID.ColumnShow = CType(2, Byte)
        Me.cmbACode3ID.FillterVisible = False
        Me.cmbACode3ID.FocusHighlightEnabled = True
        Me.cmbACode3ID.iAllow = CType(0, Byte)
        Me.cmbACode3ID.iOption = CType(0, Byte)
        Me.cmbACode3ID.IsASCII = True
        Me.cmbACode3ID.IsEmbed = False
        Me.cmbACode3ID.IsUseSP = False
        Me.cmbACode3ID.Location = New System.Drawing.Point(115, 98)
        Me.cmbACode3ID.LockedEdit = True
        Me.cmbACode3ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode3ID.Name = "cmbACode3ID"
        Me.cmbACode3ID.PreventEnterBeep = True
        Me.cmbACode3ID.RowHeadersVisible = True
        Me.cmbACode3ID.SelectedIndex = -1
        Me.cmbACode3ID.SelectedValue = ""
        Me.cmbACode3ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode3ID.SQLSearchID = Nothing
        Me.cmbACode3ID.SQLTableName = ""
        Me.cmbACode3ID.SQLValueMember = Nothing
        Me.cmbACode3ID.TabIndex = 9
        '
        'JS_Label42
        '
        Me.JS_Label42.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label42.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label42.ForeColor = System.Drawing.Color.White
        Me.JS_Label42.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label42.GradientRightToLeft = False
        Me.JS_Label42.Location = New System.Drawing.Point(12, 98)
        Me.JS_Label42.Name = "JS_Label42"
        Me.JS_Label42.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label42.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label42.TabIndex = 8
        Me.JS_Label42.Text = "Mã phân tích 3:"
        Me.JS_Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label42.UseGradient = False
        '
        'cmbACode2ID
        '
        Me.cmbACode2ID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbACode2ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode2ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode2ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode2ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode2ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode2ID.Border.Class = "TextBoxBorder"
        Me.cmbACode2ID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbACode2ID.Cached = Nothing
        Me.cmbACode2ID.CacheID = Nothing
        Me.cmbACode2ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbACode2ID.ColumnHeadersVisible = True
        Me.cmbACode2ID.ColumnShow = CType(2, Byte)
        Me.cmbACode2ID.FillterVisible = False
        Me.cmbACode2ID.FocusHighlightEnabled = True
        Me.cmbACode2ID.iAllow = CType(0, Byte)
        Me.cmbACode2ID.iOption = CType(0, Byte)
        Me.cmbACode2ID.IsASCII = True
        Me.cmbACode2ID.IsEmbed = False
        Me.cmbACode2ID.IsUseSP = False
        Me.cmbACode2ID.Location = New System.Drawing.Point(115, 76)
        Me.cmbACode2ID.LockedEdit = True
        Me.cmbACode2ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode2ID.Name = "cmbACode2ID"
        Me.cmbACode2ID.PreventEnterBeep = True
        Me.cmbACode2ID.RowHeadersVisible = True
        Me.cmbACode2ID.SelectedIndex = -1
        Me.cmbACode2ID.SelectedValue = ""
        Me.cmbACode2ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode2ID.SQLSearchID = Nothing
        Me.cmbACode2ID.SQLTableName = ""
        Me.cmbACode2ID.SQLValueMember = Nothing
        Me.cmbACode2ID.TabIndex = 7
        '
        'JS_Label43
        '
        Me.JS_Label43.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label43.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label43.ForeColor = System.Drawing.Color.White
        Me.JS_Label43.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label43.GradientRightToLeft = False
        Me.JS_Label43.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label43.Name = "JS_Label43"
        Me.JS_Label43.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label43.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label43.TabIndex = 6
        Me.JS_Label43.Text = "Mã phân tích 2:"
        Me.JS_Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label43.UseGradient = False
        '
        'cmbACode1ID
        '
        Me.cmbACode1ID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbACode1ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode1ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode1ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode1ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode1ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode1ID.Border.Class = "TextBoxBorder"
        Me.cmbACode1ID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbACode1ID.Cached = Nothing
        Me.cmbACode1ID.CacheID = Nothing
        Me.cmbACode1ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbACode1ID.ColumnHeadersVisible = True
        Me.cmbACode1ID.ColumnShow = CType(2, Byte)
        Me.cmbACode1ID.FillterVisible = False
        Me.cmbACode1ID.FocusHighlightEnabled = True
        Me.cmbACode1ID.iAllow = CType(0, Byte)
        Me.cmbACode1ID.iOption = CType(0, Byte)
        Me.cmbACode1ID.IsASCII = True
        Me.cmbACode1ID.IsEmbed = False
        Me.cmbACode1ID.IsUseSP = False
        Me.cmbACode1ID.Location = New System.Drawing.Point(115, 54)
        Me.cmbACode1ID.LockedEdit = True
        Me.cmbACode1ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode1ID.Name = "cmbACode1ID"
        Me.cmbACode1ID.PreventEnterBeep = True
        Me.cmbACode1ID.RowHeadersVisible = True
        Me.cmbACode1ID.SelectedIndex = -1
        Me.cmbACode1ID.SelectedValue = ""
        Me.cmbACode1ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode1ID.SQLSearchID = Nothing
        Me.cmbACode1ID.SQLTableName = ""
        Me.cmbACode1ID.SQLValueMember = Nothing
        Me.cmbACode1ID.TabIndex = 5
        '
        'JS_Label44
        '
        Me.JS_Label44.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label44.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label44.ForeColor = System.Drawing.Color.White
        Me.JS_Label44.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label44.GradientRightToLeft = False
        Me.JS_Label44.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label44.Name = "JS_Label44"
        Me.JS_Label44.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label44.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label44.TabIndex = 4
        Me.JS_Label44.Text = "Mã phân tích 1:"
        Me.JS_Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label44.UseGradient = False
        '
        'cmbCostID
        '
        Me.cmbCostID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCostID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCostID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbCostID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCostID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCostID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCostID.Border.Class = "TextBoxBorder"
        Me.cmbCostID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbCostID.Cached = Nothing
        Me.cmbCostID.CacheID = Nothing
        Me.cmbCostID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbCostID.ColumnHeadersVisible = True
        Me.cmbCostID.ColumnShow = CType(2, Byte)
        Me.cmbCostID.FillterVisible = False
        Me.cmbCostID.FocusHighlightEnabled = True
        Me.cmbCostID.iAllow = CType(0, Byte)
        Me.cmbCostID.iOption = CType(0, Byte)
        Me.cmbCostID.IsASCII = True
        Me.cmbCostID.IsEmbed = False
        Me.cmbCostID.IsUseSP = False
        Me.cmbCostID.Location = New System.Drawing.Point(115, 32)
        Me.cmbCostID.LockedEdit = True
        Me.cmbCostID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbCostID.Name = "cmbCostID"
        Me.cmbCostID.PreventEnterBeep = True
        Me.cmbCostID.RowHeadersVisible = True
        Me.cmbCostID.SelectedIndex = -1
        Me.cmbCostID.SelectedValue = ""
        Me.cmbCostID.Size = New System.Drawing.Size(100, 20)
        Me.cmbCostID.SQLSearchID = Nothing
        Me.cmbCostID.SQLTableName = ""
        Me.cmbCostID.SQLValueMember = Nothing
        Me.cmbCostID.TabIndex = 3
        '
        'JS_Label39
        '
        Me.JS_Label39.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label39.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label39.ForeColor = System.Drawing.Color.White
        Me.JS_Label39.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label39.GradientRightToLeft = False
        Me.JS_Label39.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label39.Name = "JS_Label39"
        Me.JS_Label39.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label39.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label39.TabIndex = 2
        Me.JS_Label39.Text = "Khoản mục phí:"
        Me.JS_Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label39.UseGradient = False
        '
        'cmbJobID
        '
        Me.cmbJobID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbJobID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbJobID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobID.Border.Class = "TextBoxBorder"
        Me.cmbJobID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbJobID.Cached = Nothing
        Me.cmbJobID.CacheID = Nothing
        Me.cmbJobID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbJobID.ColumnHeadersVisible = True
        Me.cmbJobID.ColumnShow = CType(2, Byte)
        Me.cmbJobID.FillterVisible = False
        Me.cmbJobID.FocusHighlightEnabled = True
        Me.cmbJobID.iAllow = CType(0, Byte)
        Me.cmbJobID.iOption = CType(0, Byte)
        Me.cmbJobID.IsASCII = True
        Me.cmbJobID.IsEmbed = False
        Me.cmbJobID.IsUseSP = False
        Me.cmbJobID.Location = New System.Drawing.Point(115, 10)
        Me.cmbJobID.LockedEdit = True
        Me.cmbJobID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbJobID.Name = "cmbJobID"
        Me.cmbJobID.PreventEnterBeep = True
        Me.cmbJobID.RowHeadersVisible = True
        Me.cmbJobID.SelectedIndex = -1
        Me.cmbJobID.SelectedValue = ""
        Me.cmbJobID.Size = New System.Drawing.Size(100, 20)
        Me.cmbJobID.SQLSearchID = Nothing
        Me.cmbJobID.SQLTableName = ""
        Me.cmbJobID.SQLValueMember = Nothing
        Me.cmbJobID.TabIndex = 1
        '
        'JS_Label37
        '
        Me.JS_Label37.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label37.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label37.ForeColor = System.Drawing.Color.White
        Me.JS_Label37.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label37.GradientRightToLeft = False
        Me.JS_Label37.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label37.Name = "JS_Label37"
        Me.JS_Label37.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label37.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label37.TabIndex = 0
        Me.JS_Label37.Text = "Trung tâm chi phí:"
        Me.JS_Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label37.UseGradient = False
        '
        'SuperTabItem6
        '
        Me.SuperTabItem6.AttachedControl = Me.SuperTabControlPanel6
        Me.SuperTabItem6.GlobalItem = False
        Me.SuperTabItem6.Name = "SuperTabItem6"
        Me.SuperTabItem6.Text = "5.Thông tin khác"
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "2.Phiếu thanh lý"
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
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.Linen
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.EnabledTop = True
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvList.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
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
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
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
        'FA_frmLiquidation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.SuperTabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "FA_frmLiquidation"
        Me.Text = "Thanh lý TSCĐ"
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.SuperTabControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl3.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SuperTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl2.ResumeLayout(False)
        Me.SuperTabControlPanel7.ResumeLayout(False)
        Me.JS_Panel5.ResumeLayout(False)
        CType(Me.nudInvValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel4.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel2.ResumeLayout(False)
        CType(Me.nudOrglRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel6.ResumeLayout(False)
        Me.JS_Panel4.ResumeLayout(False)
        Me.JS_Panel4.PerformLayout()
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
