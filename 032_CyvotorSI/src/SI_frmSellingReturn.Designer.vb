Partial Class SI_frmSellingReturn
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.SuperTabControl3 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX()
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel8 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvAcct = New Cyvotor.Libs.JS_GridX()
        Me.SuperTabItem8 = New DevComponents.DotNetBar.SuperTabItem()
        Me.btnSI = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSOID = New DevComponents.DotNetBar.ButtonItem()
        Me.btnIS = New DevComponents.DotNetBar.ButtonItem()
        Me.btnTools = New DevComponents.DotNetBar.ButtonItem()
        Me.btnIVB = New DevComponents.DotNetBar.ButtonItem()
        Me.btnDebt = New DevComponents.DotNetBar.ButtonItem()
        Me.btnConfirm = New DevComponents.DotNetBar.ButtonItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuperTabControl2 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.txtTransporterName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label51 = New Cyvotor.Libs.JS_Label()
        Me.cmbTransporterID = New Cyvotor.Libs.JS_ComboEx()
        Me.txtInvObjectName = New Cyvotor.Libs.JS_TextBox()
        Me.cmbInvObjectID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label46 = New Cyvotor.Libs.JS_Label()
        Me.txtProfileName = New Cyvotor.Libs.JS_TextBox()
        Me.cmbProfileID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label22 = New Cyvotor.Libs.JS_Label()
        Me.txtSalemanName = New Cyvotor.Libs.JS_TextBox()
        Me.txtCusObjectName = New Cyvotor.Libs.JS_TextBox()
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.txtMemoEG = New Cyvotor.Libs.JS_TextBox()
        Me.cmbSalesmanID = New Cyvotor.Libs.JS_ComboEx()
        Me.cmbCusObjectID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label()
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
        Me.nudiStatus = New Cyvotor.Libs.JS_NumericUpDown()
        Me.nudiData = New Cyvotor.Libs.JS_NumericUpDown()
        Me.txtiDataName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label34 = New Cyvotor.Libs.JS_Label()
        Me.txtPaymentName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label13 = New Cyvotor.Libs.JS_Label()
        Me.cmbContractID = New Cyvotor.Libs.JS_ComboEx()
        Me.txtiAppName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label()
        Me.nudOrglRate = New Cyvotor.Libs.JS_NumericUpDown()
        Me.cmbPaymentID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label()
        Me.cmbOrglID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label()
        Me.txtiStatusName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.SuperTabItem4 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel7 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.JS_Panel5 = New Cyvotor.Libs.JS_Panel()
        Me.txtInvNo = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label50 = New Cyvotor.Libs.JS_Label()
        Me.cldInvDate = New Cyvotor.Libs.JS_Date()
        Me.txtInvRemarks = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label29 = New Cyvotor.Libs.JS_Label()
        Me.txtInvCode = New Cyvotor.Libs.JS_TextBox()
        Me.txtInvBuyer = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label15 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label27 = New Cyvotor.Libs.JS_Label()
        Me.txtInvMode = New Cyvotor.Libs.JS_TextBox()
        Me.txtInvForm = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label28 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label16 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label23 = New Cyvotor.Libs.JS_Label()
        Me.txtInvSeri = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label24 = New Cyvotor.Libs.JS_Label()
        Me.nudInvValue = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label25 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label26 = New Cyvotor.Libs.JS_Label()
        Me.txtInvName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label48 = New Cyvotor.Libs.JS_Label()
        Me.txtInvAddress = New Cyvotor.Libs.JS_TextBox()
        Me.txtTaxCode = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label49 = New Cyvotor.Libs.JS_Label()
        Me.JS_GroupBox2 = New Cyvotor.Libs.JS_GroupBox()
        Me.cmbDevNationID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label20 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label47 = New Cyvotor.Libs.JS_Label()
        Me.txtCusTruck = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label33 = New Cyvotor.Libs.JS_Label()
        Me.txtCusItem = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label32 = New Cyvotor.Libs.JS_Label()
        Me.txtCusContract = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label31 = New Cyvotor.Libs.JS_Label()
        Me.txtCusNumber = New Cyvotor.Libs.JS_TextBox()
        Me.cldCusDate = New Cyvotor.Libs.JS_Date()
        Me.JS_Label30 = New Cyvotor.Libs.JS_Label()
        Me.SuperTabItem7 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.JS_Panel3 = New Cyvotor.Libs.JS_Panel()
        Me.txtDevDriver = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.txtDevTruck = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label()
        Me.txtDevPayment = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label21 = New Cyvotor.Libs.JS_Label()
        Me.txtDevReceiver = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label19 = New Cyvotor.Libs.JS_Label()
        Me.txtDevShipper = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label18 = New Cyvotor.Libs.JS_Label()
        Me.txtDevAddress = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label17 = New Cyvotor.Libs.JS_Label()
        Me.txtDevName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label14 = New Cyvotor.Libs.JS_Label()
        Me.SuperTabItem5 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.JS_Panel4 = New Cyvotor.Libs.JS_Panel()
        Me.cldDebtDate = New Cyvotor.Libs.JS_Date()
        Me.JS_Label45 = New Cyvotor.Libs.JS_Label()
        Me.chkIsLocked = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsFixedCost = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsVATCost = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsNoneVAT = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsHadSV = New Cyvotor.Libs.JS_CheckBox()
        Me.cmbACode5ID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label40 = New Cyvotor.Libs.JS_Label()
        Me.cmbACode4ID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label41 = New Cyvotor.Libs.JS_Label()
        Me.cmbACode3ID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label42 = New Cyvotor.Libs.JS_Label()
        Me.cmbACode2ID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label43 = New Cyvotor.Libs.JS_Label()
        Me.cmbACode1ID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label44 = New Cyvotor.Libs.JS_Label()
        Me.cmbCostID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label39 = New Cyvotor.Libs.JS_Label()
        Me.cmbJobID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label37 = New Cyvotor.Libs.JS_Label()
        Me.cmbVATCostAcctID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label38 = New Cyvotor.Libs.JS_Label()
        Me.cmbVATAcctID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label36 = New Cyvotor.Libs.JS_Label()
        Me.cmbDebtAcctID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label35 = New Cyvotor.Libs.JS_Label()
        Me.SuperTabItem6 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvList = New Cyvotor.Libs.JS_GridX()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.lblMRowID = New DevComponents.DotNetBar.LabelItem()
        Me.lblStampID = New DevComponents.DotNetBar.LabelItem()
        Me.lblSIID = New DevComponents.DotNetBar.LabelItem()
        Me.lblIRSMRowID = New DevComponents.DotNetBar.LabelItem()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.SuperTabControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl3.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel8.SuspendLayout()
        CType(Me.dgvAcct, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.JS_GroupBox2.SuspendLayout()
        Me.SuperTabControlPanel5.SuspendLayout()
        Me.JS_Panel3.SuspendLayout()
        Me.SuperTabControlPanel6.SuspendLayout()
        Me.JS_Panel4.SuspendLayout()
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
        'SuperTabControl1
        Me.SuperTabControl1.ControlBox.CloseBox.Name = ""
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
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2, Me.lblMRowID, Me.lblStampID, Me.lblSIID, Me.lblIRSMRowID})
        Me.SuperTabControl1.TabStyle = CType(6, DevComponents.DotNetBar.eSuperTabStyle)
        Me.SuperTabControl1.Text = "SuperTabControl1"
        'SuperTabControlPanel2
        Me.SuperTabControlPanel2.Controls.Add(Me.SuperTabControl3)
        Me.SuperTabControlPanel2.Controls.Add(Me.Label2)
        Me.SuperTabControlPanel2.Controls.Add(Me.SuperTabControl2)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(1002, 670)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        'SuperTabControl3
        Me.SuperTabControl3.ControlBox.CloseBox.Name = ""
        Me.SuperTabControl3.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl3.ControlBox.Name = ""
        Me.SuperTabControl3.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl3.ControlBox.MenuBox, Me.SuperTabControl3.ControlBox.CloseBox})
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel3)
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel8)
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
        Me.SuperTabControl3.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem3, Me.SuperTabItem8, Me.btnSI, Me.btnSOID, Me.btnIS, Me.btnTools})
        Me.SuperTabControl3.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.OneNote2007
        Me.SuperTabControl3.Text = "SuperTabControl2"
        'SuperTabControlPanel3
        Me.SuperTabControlPanel3.Controls.Add(Me.dgvDetail)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(1002, 458)
        Me.SuperTabControlPanel3.TabIndex = 1
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        'dgvDetail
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
        Me.dgvDetail.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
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
        Me.dgvDetail.TabIndex = 0
        'SuperTabItem3
        Me.SuperTabItem3.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "7.Mặt Hàng"
        'SuperTabControlPanel8
        Me.SuperTabControlPanel8.Controls.Add(Me.dgvAcct)
        Me.SuperTabControlPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel8.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel8.Name = "SuperTabControlPanel8"
        Me.SuperTabControlPanel8.Size = New System.Drawing.Size(1002, 482)
        Me.SuperTabControlPanel8.TabIndex = 0
        Me.SuperTabControlPanel8.TabItem = Me.SuperTabItem8
        'dgvAcct
        Me.dgvAcct.AllowUserToAddRows = False
        Me.dgvAcct.AllowUserToDeleteRows = False
        Me.dgvAcct.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Linen
        Me.dgvAcct.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvAcct.AutoColumnsName = True
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAcct.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvAcct.ControlAutoShow = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAcct.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvAcct.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvAcct.EnabledTop = True
        Me.dgvAcct.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvAcct.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvAcct.IsFindAuto = True
        Me.dgvAcct.IsHideZero = False
        Me.dgvAcct.IsMenu = True
        Me.dgvAcct.IsSearchBarEnable = True
        Me.dgvAcct.IsShow = False
        Me.dgvAcct.IsUseAdvMenu = False
        Me.dgvAcct.IsUsedID = False
        Me.dgvAcct.IsUseSearchBar = True
        Me.dgvAcct.IsUseSummaryBar = True
        Me.dgvAcct.Location = New System.Drawing.Point(0, 0)
        Me.dgvAcct.LockedEdit = True
        Me.dgvAcct.Name = "dgvAcct"
        Me.dgvAcct.RowHeadersWidth = 30
        Me.dgvAcct.ShowRowNumber = True
        Me.dgvAcct.Size = New System.Drawing.Size(1002, 482)
        Me.dgvAcct.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvAcct.SQLException = ""
        Me.dgvAcct.SQLNoRow = ""
        Me.dgvAcct.SQLOrder = ""
        Me.dgvAcct.SQLResult = ""
        Me.dgvAcct.SQLSelect = ""
        Me.dgvAcct.SQLWhere = ""
        Me.dgvAcct.TabIndex = 1
        'SuperTabItem8
        Me.SuperTabItem8.AttachedControl = Me.SuperTabControlPanel8
        Me.SuperTabItem8.GlobalItem = False
        Me.SuperTabItem8.Name = "SuperTabItem8"
        Me.SuperTabItem8.Text = "8.Định khoản"
        'btnSI
        Me.btnSI.BeginGroup = True
        Me.btnSI.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSI.Image = My.Resources.Resources.Right
        Me.btnSI.Name = "btnSI"
        Me.btnSI.Text = "9.Tìm Phiếu bán hàng"
        Me.btnSI.Tooltip = "Tìm và chọn Phiếu bán hàng, để trả hàng đúng phiếu đã bán ra"
        'btnSOID
        Me.btnSOID.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSOID.Image = My.Resources.Resources.Tag
        Me.btnSOID.Name = "btnSOID"
        Me.btnSOID.Text = "Đọc Đơn hàng"
        'btnIS
        Me.btnIS.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnIS.Image = My.Resources.Resources.Tag
        Me.btnIS.Name = "btnIS"
        Me.btnIS.Text = "Đọc YC Xuất kho"
        Me.btnIS.Tooltip = "Nhập hoặc đọc barcode Số yêu cầu xuất kho"
        'btnTools
        Me.btnTools.AutoCollapseOnClick = False
        Me.btnTools.AutoExpandOnClick = True
        Me.btnTools.BeginGroup = True
        Me.btnTools.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnTools.Image = My.Resources.Resources.Tag
        Me.btnTools.Name = "btnTools"
        Me.btnTools.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnIVB, Me.btnDebt, Me.btnConfirm})
        Me.btnTools.Text = "Tiện ích"
        'btnIVB
        Me.btnIVB.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnIVB.Name = "btnIVB"
        Me.btnIVB.Symbol = ChrW(&HF0D1)
        Me.btnIVB.SymbolSize = 12.0!
        Me.btnIVB.Text = "Kiểm tra tồn kho"
        'btnDebt
        Me.btnDebt.Name = "btnDebt"
        Me.btnDebt.Symbol = ChrW(&HF06E)
        Me.btnDebt.SymbolSize = 12.0!
        Me.btnDebt.Text = "Số dư công nợ"
        'btnConfirm
        Me.btnConfirm.Image = My.Resources.Resources._89
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Text = "Xác nhận thực nhập"
        'Label2
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(0, 183)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1002, 5)
        Me.Label2.TabIndex = 1
        'SuperTabControl2
        Me.SuperTabControl2.ControlBox.CloseBox.Name = ""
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
        Me.SuperTabControl2.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.OneNote2007
        Me.SuperTabControl2.Text = "SuperTabControl3"
        'SuperTabControlPanel4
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
        'JS_Panel1
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.txtTransporterName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label51)
        Me.JS_Panel1.Controls.Add(Me.cmbTransporterID)
        Me.JS_Panel1.Controls.Add(Me.txtInvObjectName)
        Me.JS_Panel1.Controls.Add(Me.cmbInvObjectID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label46)
        Me.JS_Panel1.Controls.Add(Me.txtProfileName)
        Me.JS_Panel1.Controls.Add(Me.cmbProfileID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label22)
        Me.JS_Panel1.Controls.Add(Me.txtSalemanName)
        Me.JS_Panel1.Controls.Add(Me.txtCusObjectName)
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.txtMemoEG)
        Me.JS_Panel1.Controls.Add(Me.cmbSalesmanID)
        Me.JS_Panel1.Controls.Add(Me.cmbCusObjectID)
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
        'txtTransporterName
        Me.txtTransporterName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTransporterName.BackColor = System.Drawing.SystemColors.Window
        Me.txtTransporterName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTransporterName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtTransporterName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTransporterName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTransporterName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTransporterName.Border.Class = "TextBoxBorder"
        Me.txtTransporterName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTransporterName.Enabled = False
        Me.txtTransporterName.FocusHighlightEnabled = True
        Me.txtTransporterName.IsASCII = False
        Me.txtTransporterName.Location = New System.Drawing.Point(615, 76)
        Me.txtTransporterName.LockedEdit = False
        Me.txtTransporterName.Name = "txtTransporterName"
        Me.txtTransporterName.PreventEnterBeep = True
        Me.txtTransporterName.Size = New System.Drawing.Size(80, 20)
        Me.txtTransporterName.TabIndex = 21
        'JS_Label51
        Me.JS_Label51.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label51.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label51.ForeColor = System.Drawing.Color.White
        Me.JS_Label51.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label51.GradientRightToLeft = False
        Me.JS_Label51.Location = New System.Drawing.Point(403, 76)
        Me.JS_Label51.Name = "JS_Label51"
        Me.JS_Label51.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label51.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label51.TabIndex = 19
        Me.JS_Label51.Text = "P.Tiện VC:"
        Me.JS_Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label51.UseGradient = False
        'cmbTransporterID
        Me.cmbTransporterID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTransporterID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTransporterID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbTransporterID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTransporterID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTransporterID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTransporterID.Border.Class = "TextBoxBorder"
        Me.cmbTransporterID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbTransporterID.Cached = Nothing
        Me.cmbTransporterID.CacheID = Nothing
        Me.cmbTransporterID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbTransporterID.ColumnHeadersVisible = True
        Me.cmbTransporterID.ColumnShow = CType(2, Byte)
        Me.cmbTransporterID.FillterVisible = False
        Me.cmbTransporterID.FocusHighlightEnabled = True
        Me.cmbTransporterID.iAllow = CType(0, Byte)
        Me.cmbTransporterID.iOption = CType(0, Byte)
        Me.cmbTransporterID.IsASCII = True
        Me.cmbTransporterID.IsEmbed = False
        Me.cmbTransporterID.IsUseSP = False
        Me.cmbTransporterID.Location = New System.Drawing.Point(475, 76)
        Me.cmbTransporterID.LockedEdit = True
        Me.cmbTransporterID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbTransporterID.Name = "cmbTransporterID"
        Me.cmbTransporterID.PreventEnterBeep = True
        Me.cmbTransporterID.RowHeadersVisible = True
        Me.cmbTransporterID.SelectedIndex = -1
        Me.cmbTransporterID.SelectedValue = ""
        Me.cmbTransporterID.Size = New System.Drawing.Size(137, 20)
        Me.cmbTransporterID.SQLSearchID = Nothing
        Me.cmbTransporterID.SQLTableName = Nothing
        Me.cmbTransporterID.SQLValueMember = Nothing
        Me.cmbTransporterID.TabIndex = 20
        'txtInvObjectName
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
        'cmbInvObjectID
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
        Me.cmbInvObjectID.SQLTableName = Nothing
        Me.cmbInvObjectID.SQLValueMember = Nothing
        Me.cmbInvObjectID.TabIndex = 14
        'JS_Label46
        Me.JS_Label46.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label46.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label46.ForeColor = System.Drawing.Color.White
        Me.JS_Label46.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label46.GradientRightToLeft = False
        Me.JS_Label46.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label46.Name = "JS_Label46"
        Me.JS_Label46.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label46.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label46.TabIndex = 13
        Me.JS_Label46.Text = "Mã KH xuất HĐ:"
        Me.JS_Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label46.UseGradient = False
        'txtProfileName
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
        'cmbProfileID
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
        Me.cmbProfileID.SQLTableName = Nothing
        Me.cmbProfileID.SQLValueMember = Nothing
        Me.cmbProfileID.TabIndex = 8
        'JS_Label22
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
        'txtSalemanName
        Me.txtSalemanName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSalemanName.BackColor = System.Drawing.SystemColors.Window
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
