Partial Class FA_frmReturnAsset
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.SuperTabControl3 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuperTabControl2 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.txtInvObjectName = New Cyvotor.Libs.JS_TextBox
        Me.cmbInvObjectID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label23 = New Cyvotor.Libs.JS_Label
        Me.txtProfileName = New Cyvotor.Libs.JS_TextBox
        Me.cmbProfileID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label22 = New Cyvotor.Libs.JS_Label
        Me.txtSalemanName = New Cyvotor.Libs.JS_TextBox
        Me.txtVenObjectName = New Cyvotor.Libs.JS_TextBox
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label
        Me.txtMemoEG = New Cyvotor.Libs.JS_TextBox
        Me.cmbBuymanID = New Cyvotor.Libs.JS_ComboEx
        Me.cmbVenObjectID = New Cyvotor.Libs.JS_ComboEx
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
        Me.nudiApp = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudiStatus = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudiData = New Cyvotor.Libs.JS_NumericUpDown
        Me.txtPaymentName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label13 = New Cyvotor.Libs.JS_Label
        Me.cmbContractID = New Cyvotor.Libs.JS_ComboEx
        Me.txtiAppName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label
        Me.nudOrglRate = New Cyvotor.Libs.JS_NumericUpDown
        Me.cmbPaymentID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label
        Me.cmbOrglID = New Cyvotor.Libs.JS_ComboEx
        Me.txtiDataName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label
        Me.txtiStatusName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label
        Me.SuperTabItem4 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel7 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel5 = New Cyvotor.Libs.JS_Panel
        Me.txtInvCode = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label15 = New Cyvotor.Libs.JS_Label
        Me.txtInvForm = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label16 = New Cyvotor.Libs.JS_Label
        Me.txtInvRemarks = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label29 = New Cyvotor.Libs.JS_Label
        Me.JS_Label31 = New Cyvotor.Libs.JS_Label
        Me.txtInvBuyer = New Cyvotor.Libs.JS_TextBox
        Me.txtInvSeri = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label27 = New Cyvotor.Libs.JS_Label
        Me.JS_Label30 = New Cyvotor.Libs.JS_Label
        Me.txtInvMode = New Cyvotor.Libs.JS_TextBox
        Me.nudInvValue = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label28 = New Cyvotor.Libs.JS_Label
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label
        Me.txtInvAddress = New Cyvotor.Libs.JS_TextBox
        Me.cldInvDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label26 = New Cyvotor.Libs.JS_Label
        Me.JS_Label24 = New Cyvotor.Libs.JS_Label
        Me.txtTaxCode = New Cyvotor.Libs.JS_TextBox
        Me.txtInvName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label25 = New Cyvotor.Libs.JS_Label
        Me.SuperTabItem7 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel3 = New Cyvotor.Libs.JS_Panel
        Me.txtDevDriver = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label34 = New Cyvotor.Libs.JS_Label
        Me.txtDevTruck = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label21 = New Cyvotor.Libs.JS_Label
        Me.cmbDevNationID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label20 = New Cyvotor.Libs.JS_Label
        Me.txtDevReceiver = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label19 = New Cyvotor.Libs.JS_Label
        Me.txtDevShipper = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label18 = New Cyvotor.Libs.JS_Label
        Me.txtDevAddress = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label17 = New Cyvotor.Libs.JS_Label
        Me.txtDevName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label14 = New Cyvotor.Libs.JS_Label
        Me.SuperTabItem5 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel4 = New Cyvotor.Libs.JS_Panel
        Me.chkIsNoneVAT = New Cyvotor.Libs.JS_CheckBox
        Me.cmbExciseAcctID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label32 = New Cyvotor.Libs.JS_Label
        Me.cmbVATImpAcctID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label33 = New Cyvotor.Libs.JS_Label
        Me.cldDebtDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label45 = New Cyvotor.Libs.JS_Label
        Me.chkIsLocked = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsImport = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsHadVP = New Cyvotor.Libs.JS_CheckBox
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
        Me.cmbTAXImpAcctID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label38 = New Cyvotor.Libs.JS_Label
        Me.cmbVATAcctID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label36 = New Cyvotor.Libs.JS_Label
        Me.cmbDebtAcctID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label35 = New Cyvotor.Libs.JS_Label
        Me.SuperTabItem6 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvList = New Cyvotor.Libs.JS_GridX
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem
        Me.lblMRowID = New DevComponents.DotNetBar.LabelItem
        Me.lblStampID = New DevComponents.DotNetBar.LabelItem
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.btnFAB = New DevComponents.DotNetBar.ButtonItem
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.SuperTabControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl3.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SuperTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl2.SuspendLayout()
        Me.SuperTabControlPanel4.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.JS_Panel2.SuspendLayout()
        CType(Me.nudiApp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudOrglRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel7.SuspendLayout()
        Me.JS_Panel5.SuspendLayout()
        CType(Me.nudInvValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel5.SuspendLayout()
        Me.JS_Panel3.SuspendLayout()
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
        Me.SuperTabControl1.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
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
        Me.SuperTabControl3.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Flat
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
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Linen
        Me.dgvDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDetail.AutoColumnsName = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDetail.ControlAutoShow = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDetail.DefaultCellStyle = DataGridViewCellStyle4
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
        Me.dgvDetail.Size = New System.Drawing.Size(1002, 458)
        Me.dgvDetail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvDetail.SQLException = ""
        Me.dgvDetail.SQLNoRow = ""
        Me.dgvDetail.SQLOrder = ""
        Me.dgvDetail.SQLResult = ""
        Me.dgvDetail.SQLSelect = ""
        Me.dgvDetail.SQLWhere = ""
        Me.dgvDetail.StandardTab = True
        Me.dgvDetail.TabIndex = 0
        '
        'SuperTabItem3
        '
        Me.SuperTabItem3.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "Tài sản"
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
        '
        Me.SuperTabControl2.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.SuperTabControl2.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl2.ControlBox.Name = ""
        Me.SuperTabControl2.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl2.ControlBox.MenuBox, Me.SuperTabControl2.ControlBox.CloseBox})
        Me.SuperTabControl2.Controls.Add(Me.SuperTabControlPanel4)
        Me.SuperTabControl2.Controls.Add(Me.SuperTabControlPanel7)
        Me.SuperTabControl2.Controls.Add(Me.SuperTabControlPanel5)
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
        Me.SuperTabControl2.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem4, Me.SuperTabItem7, Me.SuperTabItem5, Me.SuperTabItem6})
        Me.SuperTabControl2.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Flat
        Me.SuperTabControl2.Text = "SuperTabControl3"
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
        Me.JS_Panel1.Controls.Add(Me.txtInvObjectName)
        Me.JS_Panel1.Controls.Add(Me.cmbInvObjectID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label23)
        Me.JS_Panel1.Controls.Add(Me.txtProfileName)
        Me.JS_Panel1.Controls.Add(Me.cmbProfileID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label22)
        Me.JS_Panel1.Controls.Add(Me.txtSalemanName)
        Me.JS_Panel1.Controls.Add(Me.txtVenObjectName)
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.txtMemoEG)
        Me.JS_Panel1.Controls.Add(Me.cmbBuymanID)
        Me.JS_Panel1.Controls.Add(Me.cmbVenObjectID)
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
        'txtInvObjectName
        '
        Me.txtInvObjectName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInvObjectName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        '
        '
        '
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
        'JS_Label23
        '
        Me.JS_Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label23.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.ForeColor = System.Drawing.Color.White
        Me.JS_Label23.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label23.GradientRightToLeft = False
        Me.JS_Label23.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label23.Name = "JS_Label23"
        Me.JS_Label23.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label23.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.TabIndex = 13
        Me.JS_Label23.Text = "Mã NCC xuất HĐ:"
        Me.JS_Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label23.UseGradient = False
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
        '
        '
        '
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
        'txtVenObjectName
        '
        Me.txtVenObjectName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVenObjectName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtVenObjectName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVenObjectName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtVenObjectName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVenObjectName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVenObjectName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVenObjectName.Border.Class = "TextBoxBorder"
        Me.txtVenObjectName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVenObjectName.Enabled = False
        Me.txtVenObjectName.FocusHighlightEnabled = True
        Me.txtVenObjectName.IsASCII = False
        Me.txtVenObjectName.Location = New System.Drawing.Point(243, 32)
        Me.txtVenObjectName.LockedEdit = False
        Me.txtVenObjectName.Name = "txtVenObjectName"
        Me.txtVenObjectName.PreventEnterBeep = True
        Me.txtVenObjectName.Size = New System.Drawing.Size(452, 20)
        Me.txtVenObjectName.TabIndex = 12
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
        Me.txtMemoEG.Location = New System.Drawing.Point(115, 120)
        Me.txtMemoEG.LockedEdit = True
        Me.txtMemoEG.MaxLength = 250
        Me.txtMemoEG.Name = "txtMemoEG"
        Me.txtMemoEG.PreventEnterBeep = True
        Me.txtMemoEG.Size = New System.Drawing.Size(580, 20)
        Me.txtMemoEG.TabIndex = 21
        '
        'cmbBuymanID
        '
        Me.cmbBuymanID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbBuymanID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBuymanID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbBuymanID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBuymanID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBuymanID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBuymanID.Border.Class = "TextBoxBorder"
        Me.cmbBuymanID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbBuymanID.Cached = Nothing
        Me.cmbBuymanID.CacheID = Nothing
        Me.cmbBuymanID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbBuymanID.ColumnHeadersVisible = True
        Me.cmbBuymanID.ColumnShow = CType(2, Byte)
        Me.cmbBuymanID.FillterVisible = False
        Me.cmbBuymanID.FocusHighlightEnabled = True
        Me.cmbBuymanID.iAllow = CType(0, Byte)
        Me.cmbBuymanID.iOption = CType(0, Byte)
        Me.cmbBuymanID.IsASCII = True
        Me.cmbBuymanID.IsEmbed = False
        Me.cmbBuymanID.IsUseSP = False
        Me.cmbBuymanID.Location = New System.Drawing.Point(115, 76)
        Me.cmbBuymanID.LockedEdit = True
        Me.cmbBuymanID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBuymanID.Name = "cmbBuymanID"
        Me.cmbBuymanID.PreventEnterBeep = True
        Me.cmbBuymanID.RowHeadersVisible = True
        Me.cmbBuymanID.SelectedIndex = -1
        Me.cmbBuymanID.SelectedValue = ""
        Me.cmbBuymanID.Size = New System.Drawing.Size(120, 20)
        Me.cmbBuymanID.SQLSearchID = Nothing
        Me.cmbBuymanID.SQLTableName = ""
        Me.cmbBuymanID.SQLValueMember = Nothing
        Me.cmbBuymanID.TabIndex = 17
        '
        'cmbVenObjectID
        '
        Me.cmbVenObjectID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbVenObjectID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVenObjectID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbVenObjectID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVenObjectID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVenObjectID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVenObjectID.Border.Class = "TextBoxBorder"
        Me.cmbVenObjectID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbVenObjectID.Cached = Nothing
        Me.cmbVenObjectID.CacheID = Nothing
        Me.cmbVenObjectID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbVenObjectID.ColumnHeadersVisible = True
        Me.cmbVenObjectID.ColumnShow = CType(2, Byte)
        Me.cmbVenObjectID.FillterVisible = False
        Me.cmbVenObjectID.FocusHighlightEnabled = True
        Me.cmbVenObjectID.iAllow = CType(0, Byte)
        Me.cmbVenObjectID.iOption = CType(0, Byte)
        Me.cmbVenObjectID.IsASCII = True
        Me.cmbVenObjectID.IsEmbed = False
        Me.cmbVenObjectID.IsUseSP = False
        Me.cmbVenObjectID.Location = New System.Drawing.Point(115, 32)
        Me.cmbVenObjectID.LockedEdit = True
        Me.cmbVenObjectID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbVenObjectID.Name = "cmbVenObjectID"
        Me.cmbVenObjectID.PreventEnterBeep = True
        Me.cmbVenObjectID.RowHeadersVisible = True
        Me.cmbVenObjectID.SelectedIndex = -1
        Me.cmbVenObjectID.SelectedValue = ""
        Me.cmbVenObjectID.Size = New System.Drawing.Size(120, 20)
        Me.cmbVenObjectID.SQLSearchID = Nothing
        Me.cmbVenObjectID.SQLTableName = ""
        Me.cmbVenObjectID.SQLValueMember = Nothing
        Me.cmbVenObjectID.TabIndex = 11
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
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
