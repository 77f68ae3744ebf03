Partial Class PI_frmPurchasingItem
    Inherits Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.sptList = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.sptItem = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem
        Me.btnPO = New DevComponents.DotNetBar.ButtonItem
        Me.btnPOID = New DevComponents.DotNetBar.ButtonItem
        Me.btnIR = New DevComponents.DotNetBar.ButtonItem
        Me.btnExcel = New DevComponents.DotNetBar.ButtonItem
        Me.btnTools = New DevComponents.DotNetBar.ButtonItem
        Me.btnIVB = New DevComponents.DotNetBar.ButtonItem
        Me.btnDebt = New DevComponents.DotNetBar.ButtonItem
        Me.btnCFI = New DevComponents.DotNetBar.ButtonItem
        Me.btnDelZero = New DevComponents.DotNetBar.ButtonItem
        Me.btnPrice = New DevComponents.DotNetBar.ButtonItem
        Me.btnCB = New DevComponents.DotNetBar.ButtonItem
        Me.btnDP = New DevComponents.DotNetBar.ButtonItem
        Me.btnConfirm = New DevComponents.DotNetBar.ButtonItem
        Me.btnAllo = New DevComponents.DotNetBar.ButtonItem
        Me.Label2 = New System.Windows.Forms.Label
        Me.sptCommon = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.txtDocumentID = New Cyvotor.Libs.JS_TextBox
        Me.btnID = New Cyvotor.Libs.JS_Button
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label
        Me.cldDocumentDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label22 = New Cyvotor.Libs.JS_Label
        Me.cmbProfileID = New Cyvotor.Libs.JS_ComboEx
        Me.txtProfileName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label
        Me.cmbVenObjectID = New Cyvotor.Libs.JS_ComboEx
        Me.txtVenObjectName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label23 = New Cyvotor.Libs.JS_Label
        Me.cmbInvObjectID = New Cyvotor.Libs.JS_ComboEx
        Me.txtInvObjectName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label
        Me.cmbBuymanID = New Cyvotor.Libs.JS_ComboEx
        Me.txtSalemanName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label
        Me.txtMemoVN = New Cyvotor.Libs.JS_TextBox
        Me.txtMemoEG = New Cyvotor.Libs.JS_TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label
        Me.cmbOrglID = New Cyvotor.Libs.JS_ComboEx
        Me.nudOrglRate = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label
        Me.cmbPaymentID = New Cyvotor.Libs.JS_ComboEx
        Me.txtPaymentName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label13 = New Cyvotor.Libs.JS_Label
        Me.cmbContractID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label45 = New Cyvotor.Libs.JS_Label
        Me.cldDebtDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label
        Me.nudiData = New Cyvotor.Libs.JS_NumericUpDown
        Me.txtiDataName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label
        Me.nudiApp = New Cyvotor.Libs.JS_NumericUpDown
        Me.txtiAppName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label
        Me.nudiStatus = New Cyvotor.Libs.JS_NumericUpDown
        Me.txtiStatusName = New Cyvotor.Libs.JS_TextBox
        Me.SuperTabItem4 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel3 = New Cyvotor.Libs.JS_Panel
        Me.JS_Label14 = New Cyvotor.Libs.JS_Label
        Me.txtDevName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label17 = New Cyvotor.Libs.JS_Label
        Me.txtDevAddress = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label18 = New Cyvotor.Libs.JS_Label
        Me.txtDevShipper = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label19 = New Cyvotor.Libs.JS_Label
        Me.txtDevReceiver = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label20 = New Cyvotor.Libs.JS_Label
        Me.cmbDevNationID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label16 = New Cyvotor.Libs.JS_Label
        Me.txtDevSINumber = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label15 = New Cyvotor.Libs.JS_Label
        Me.cldDevSIDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label51 = New Cyvotor.Libs.JS_Label
        Me.cmbTransporterID = New Cyvotor.Libs.JS_ComboEx
        Me.txtTransporterName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label21 = New Cyvotor.Libs.JS_Label
        Me.txtDevTruck = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label34 = New Cyvotor.Libs.JS_Label
        Me.txtDevDriver = New Cyvotor.Libs.JS_TextBox
        Me.SuperTabItem5 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel4 = New Cyvotor.Libs.JS_Panel
        Me.JS_Label35 = New Cyvotor.Libs.JS_Label
        Me.cmbDebtAcctID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label36 = New Cyvotor.Libs.JS_Label
        Me.cmbVATAcctID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label38 = New Cyvotor.Libs.JS_Label
        Me.cmbTAXImpAcctID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label33 = New Cyvotor.Libs.JS_Label
        Me.cmbVATImpAcctID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label32 = New Cyvotor.Libs.JS_Label
        Me.cmbExciseAcctID = New Cyvotor.Libs.JS_ComboEx
        Me.chkIsNoneVAT = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsImport = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsHadVP = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsLocked = New Cyvotor.Libs.JS_CheckBox
        Me.JS_Label37 = New Cyvotor.Libs.JS_Label
        Me.cmbJobID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label39 = New Cyvotor.Libs.JS_Label
        Me.cmbCostID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label44 = New Cyvotor.Libs.JS_Label
        Me.cmbACode1ID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label43 = New Cyvotor.Libs.JS_Label
        Me.cmbACode2ID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label42 = New Cyvotor.Libs.JS_Label
        Me.cmbACode3ID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label41 = New Cyvotor.Libs.JS_Label
        Me.cmbACode4ID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label40 = New Cyvotor.Libs.JS_Label
        Me.cmbACode5ID = New Cyvotor.Libs.JS_ComboEx
        Me.SuperTabItem6 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel7 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel5 = New Cyvotor.Libs.JS_Panel
        Me.JS_Label24 = New Cyvotor.Libs.JS_Label
        Me.txtInvForm = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label
        Me.txtInvCode = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label27 = New Cyvotor.Libs.JS_Label
        Me.txtInvSeri = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label28 = New Cyvotor.Libs.JS_Label
        Me.nudInvValue = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label26 = New Cyvotor.Libs.JS_Label
        Me.cldInvDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label25 = New Cyvotor.Libs.JS_Label
        Me.txtInvName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label46 = New Cyvotor.Libs.JS_Label
        Me.txtInvAddress = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label47 = New Cyvotor.Libs.JS_Label
        Me.txtTaxCode = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label29 = New Cyvotor.Libs.JS_Label
        Me.txtInvBuyer = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label30 = New Cyvotor.Libs.JS_Label
        Me.txtInvMode = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label31 = New Cyvotor.Libs.JS_Label
        Me.txtInvRemarks = New Cyvotor.Libs.JS_TextBox
        Me.SuperTabItem7 = New DevComponents.DotNetBar.SuperTabItem
        Me.lblPOID = New DevComponents.DotNetBar.LabelItem
        Me.lblIRSMRowID = New DevComponents.DotNetBar.LabelItem
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvList = New Cyvotor.Libs.JS_GridX
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem
        Me.lblMRowID = New DevComponents.DotNetBar.LabelItem
        Me.lblStampID = New DevComponents.DotNetBar.LabelItem
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        CType(Me.sptList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sptItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sptCommon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudOrglRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiApp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInvValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel2.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        Me.SuperTabControlPanel4.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.JS_Panel2.SuspendLayout()
        Me.SuperTabControlPanel5.SuspendLayout()
        Me.JS_Panel3.SuspendLayout()
        Me.SuperTabControlPanel6.SuspendLayout()
        Me.JS_Panel4.SuspendLayout()
        Me.SuperTabControlPanel7.SuspendLayout()
        Me.JS_Panel5.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.sptList.SuspendLayout()
        Me.sptItem.SuspendLayout()
        Me.sptCommon.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1002, 5)
        Me.Label1.TabIndex = 1
        '
        'sptList
        '
        Me.sptList.Controls.Add(Me.SuperTabControlPanel2)
        Me.sptList.Controls.Add(Me.SuperTabControlPanel1)
        Me.sptList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sptList.Name = "sptList"
        Me.sptList.ReorderTabsEnabled = True
        Me.sptList.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptList.SelectedTabIndex = 1
        Me.sptList.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptList.TabIndex = 2
        Me.sptList.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2, Me.lblMRowID, Me.lblStampID})
        Me.sptList.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.sptItem)
        Me.SuperTabControlPanel2.Controls.Add(Me.Label2)
        Me.SuperTabControlPanel2.Controls.Add(Me.sptCommon)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.TabIndex = 3
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'sptItem
        '
        Me.sptItem.Controls.Add(Me.SuperTabControlPanel3)
        Me.sptItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sptItem.Name = "sptItem"
        Me.sptItem.ReorderTabsEnabled = True
        Me.sptItem.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptItem.SelectedTabIndex = 0
        Me.sptItem.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptItem.TabIndex = 4
        Me.sptItem.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem3, Me.btnPO, Me.btnPOID, Me.btnIR, Me.btnExcel, Me.btnTools})
        Me.sptItem.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Flat
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.dgvDetail)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.TabIndex = 5
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        '
        'dgvDetail
        '
        Me.dgvDetail.AllowUserToAddRows = False
        Me.dgvDetail.AllowUserToDeleteRows = False
        Me.dgvDetail.AutoColumnsName = True
        Me.dgvDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDetail.EnabledTop = True
        Me.dgvDetail.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.None
        Me.dgvDetail.IsFindAuto = True
        Me.dgvDetail.IsMenu = True
        Me.dgvDetail.IsSearchBarEnable = True
        Me.dgvDetail.IsUseSearchBar = True
        Me.dgvDetail.IsUseSummaryBar = True
        Me.dgvDetail.LockedEdit = True
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.RowHeadersWidth = 30
        Me.dgvDetail.ShowRowNumber = True
        Me.dgvDetail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvDetail.SQLException = ""
        Me.dgvDetail.SQLNoRow = ""
        Me.dgvDetail.SQLOrder = ""
        Me.dgvDetail.SQLResult = ""
        Me.dgvDetail.SQLSelect = ""
        Me.dgvDetail.SQLWhere = ""
        Me.dgvDetail.TabIndex = 6
        '
        'SuperTabItem3
        '
        Me.SuperTabItem3.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "Mặt Hàng"
        '
        'btnPO
        '
        Me.btnPO.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPO.Image = My.Resources.Resources.Right
        Me.btnPO.Name = "btnPO"
        Me.btnPO.Text = "6.Chọn PO"
        Me.btnPO.Tooltip = "Tìm và chọn để Nhận hàng theo Đơn đặt hàng"
        '
        'btnPOID
        '
        Me.btnPOID.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPOID.Image = My.Resources.Resources.Add
        Me.btnPOID.Name = "btnPOID"
        Me.btnPOID.Text = "<u>P</u>.Đọc PO"
        Me.btnPOID.Tooltip = "Quét hoặc nhập số Barcode của Đơn đặt hàng"
        '
        'btnIR
        '
        Me.btnIR.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnIR.Image = My.Resources.Resources.Add
        Me.btnIR.Name = "btnIR"
        Me.btnIR.Text = "7.Đọc Phiếu nhận hàng"
        Me.btnIR.Tooltip = "Quét hoặc nhập số Barcode của Yêu cầu nhập kho"
        '
        'btnExcel
        '
        Me.btnExcel.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnExcel.Image = My.Resources.Resources.Excel
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Text = "9.Nhận từ Excel"
        Me.btnExcel.Tooltip = "Import từ Excel"
        '
        'btnTools
        '
        Me.btnTools.BeginGroup = True
        Me.btnTools.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnTools.Image = My.Resources.Resources.Tag
        Me.btnTools.Name = "btnTools"
        Me.btnTools.AutoExpandOnClick = True
        Me.btnTools.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnIVB, Me.btnDebt, Me.btnCFI, Me.btnDelZero, Me.btnPrice, Me.btnCB, Me.btnDP, Me.btnConfirm, Me.btnAllo})
        Me.btnTools.Text = "Tiện ích"
        '
        'btnIVB
        '
        Me.btnIVB.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnIVB.Image = My.Resources.Resources.Tag
        Me.btnIVB.Name = "btnIVB"
        Me.btnIVB.Text = "Kiểm tra tồn kho"
        '
        'btnDebt
        '
        Me.btnDebt.Name = "btnDebt"
        Me.btnDebt.Text = "Số dư công nợ"
        '
        'btnCFI
        '
        Me.btnCFI.BeginGroup = True
        Me.btnCFI.Name = "btnCFI"
        Me.btnCFI.Text = "Nhập nhanh mặt hàng"
        '
        'btnDelZero
        '
        Me.btnDelZero.Name = "btnDelZero"
        Me.btnDelZero.Text = "Xóa tất cả dòng Số lượng = 0"
        '
        'btnPrice
        '
        Me.btnPrice.Name = "btnPrice"
        Me.btnPrice.Text = "Cập nhật Giá mua"
        '
        'btnCB
        '
        Me.btnCB.BeginGroup = True
        Me.btnCB.Name = "btnCB"
        Me.btnCB.Text = "Chi tiền mua hàng"
        '
        'btnDP
        '
        Me.btnDP.Name = "btnDP"
        Me.btnDP.Text = "Đề nghị thanh toán"
        '
        'btnConfirm
        '
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Text = "Xác nhận thực nhập"
        '
        'btnAllo
        '
        Me.btnAllo.BeginGroup = True
        Me.btnAllo.Name = "btnAllo"
        Me.btnAllo.Text = "Xem/Sửa Tổng số lượng Mặt hàng"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1002, 5)
        Me.Label2.TabIndex = 7
        '
        'sptCommon
        '
        Me.sptCommon.Controls.Add(Me.SuperTabControlPanel4)
        Me.sptCommon.Controls.Add(Me.SuperTabControlPanel5)
        Me.sptCommon.Controls.Add(Me.SuperTabControlPanel6)
        Me.sptCommon.Controls.Add(Me.SuperTabControlPanel7)
        Me.sptCommon.Dock = System.Windows.Forms.DockStyle.Top
        Me.sptCommon.Name = "sptCommon"
        Me.sptCommon.ReorderTabsEnabled = True
        Me.sptCommon.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptCommon.SelectedTabIndex = 0
        Me.sptCommon.Size = New System.Drawing.Size(1002, 205)
        Me.sptCommon.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptCommon.TabIndex = 8
        Me.sptCommon.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem4, Me.SuperTabItem5, Me.SuperTabItem6, Me.SuperTabItem7, Me.lblPOID, Me.lblIRSMRowID})
        Me.sptCommon.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Flat
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.Controls.Add(Me.JS_Panel1)
        Me.SuperTabControlPanel4.Controls.Add(Me.Label3)
        Me.SuperTabControlPanel4.Controls.Add(Me.JS_Panel2)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel4.TabIndex = 9
        Me.SuperTabControlPanel4.TabItem = Me.SuperTabItem4
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.txtDocumentID)
        Me.JS_Panel1.Controls.Add(Me.btnID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.cldDocumentDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label22)
        Me.JS_Panel1.Controls.Add(Me.cmbProfileID)
        Me.JS_Panel1.Controls.Add(Me.txtProfileName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.cmbVenObjectID)
        Me.JS_Panel1.Controls.Add(Me.txtVenObjectName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label23)
        Me.JS_Panel1.Controls.Add(Me.cmbInvObjectID)
        Me.JS_Panel1.Controls.Add(Me.txtInvObjectName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label9)
        Me.JS_Panel1.Controls.Add(Me.cmbBuymanID)
        Me.JS_Panel1.Controls.Add(Me.txtSalemanName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.txtMemoVN)
        Me.JS_Panel1.Controls.Add(Me.txtMemoEG)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.TabIndex = 10
        Me.JS_Panel1.Value = CType(0, Byte)
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label1.TabIndex = 11
        Me.JS_Label1.Text = "Số phiếu mua hàng:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDocumentID
        '
        Me.txtDocumentID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDocumentID.Border.Class = "TextBoxBorder"
        Me.txtDocumentID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDocumentID.FocusHighlightEnabled = True
        Me.txtDocumentID.IsASCII = True
        Me.txtDocumentID.Location = New System.Drawing.Point(115, 10)
        Me.txtDocumentID.LockedEdit = True
        Me.txtDocumentID.MaxLength = 15
        Me.txtDocumentID.Name = "txtDocumentID"
        Me.txtDocumentID.Size = New System.Drawing.Size(100, 20)
        Me.txtDocumentID.TabIndex = 12
        '
        'btnID
        '
        Me.btnID.Location = New System.Drawing.Point(217, 12)
        Me.btnID.LockedEdit = False
        Me.btnID.Name = "btnID"
        Me.btnID.Size = New System.Drawing.Size(16, 16)
        Me.btnID.TabIndex = 13
        Me.btnID.TabStop = False
        Me.btnID.Text = "..."
        Me.btnID.Tooltip = "Tạo số chứng từ mới hoặc đổi số chứng từ"
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.Location = New System.Drawing.Point(243, 10)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label2.TabIndex = 14
        Me.JS_Label2.Text = "Ngày lập:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cldDocumentDate
        '
        Me.cldDocumentDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDocumentDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDocumentDate.FocusHighlightEnabled = True
        Me.cldDocumentDate.Format = "Short"
        Me.cldDocumentDate.Location = New System.Drawing.Point(315, 10)
        Me.cldDocumentDate.LockedEdit = True
        Me.cldDocumentDate.Mask = "00/00/0000"
        Me.cldDocumentDate.Name = "cldDocumentDate"
        Me.cldDocumentDate.Size = New System.Drawing.Size(80, 20)
        Me.cldDocumentDate.TabIndex = 15
        '
        'JS_Label22
        '
        Me.JS_Label22.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.ForeColor = System.Drawing.Color.White
        Me.JS_Label22.Location = New System.Drawing.Point(543, 10)
        Me.JS_Label22.Name = "JS_Label22"
        Me.JS_Label22.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label22.TabIndex = 16
        Me.JS_Label22.Text = "Mã cấu hình:"
        Me.JS_Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbProfileID
        '
        Me.cmbProfileID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbProfileID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbProfileID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbProfileID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbProfileID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbProfileID.Border.Class = "TextBoxBorder"
        Me.cmbProfileID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbProfileID.ColumnShow = CType(2, Byte)
        Me.cmbProfileID.FocusHighlightEnabled = True
        Me.cmbProfileID.IsASCII = True
        Me.cmbProfileID.Location = New System.Drawing.Point(615, 10)
        Me.cmbProfileID.LockedEdit = True
        Me.cmbProfileID.Name = "cmbProfileID"
        Me.cmbProfileID.SelectedIndex = -1
        Me.cmbProfileID.Size = New System.Drawing.Size(62, 20)
        Me.cmbProfileID.TabIndex = 17
        '
        'txtProfileName
        '
        Me.txtProfileName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtProfileName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtProfileName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtProfileName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtProfileName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtProfileName.Border.Class = "TextBoxBorder"
        Me.txtProfileName.Enabled = False
        Me.txtProfileName.FocusHighlightEnabled = True
        Me.txtProfileName.IsASCII = False
        Me.txtProfileName.Location = New System.Drawing.Point(680, 10)
        Me.txtProfileName.LockedEdit = False
        Me.txtProfileName.Name = "txtProfileName"
        Me.txtProfileName.Size = New System.Drawing.Size(15, 20)
        Me.txtProfileName.TabIndex = 18
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label4.TabIndex = 19
        Me.JS_Label4.Text = "Mã NCC giao dịch:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbVenObjectID
        '
        Me.cmbVenObjectID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVenObjectID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVenObjectID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVenObjectID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVenObjectID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbVenObjectID.Border.Class = "TextBoxBorder"
        Me.cmbVenObjectID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbVenObjectID.ColumnShow = CType(2, Byte)
        Me.cmbVenObjectID.FocusHighlightEnabled = True
        Me.cmbVenObjectID.IsASCII = True
        Me.cmbVenObjectID.Location = New System.Drawing.Point(115, 32)
        Me.cmbVenObjectID.LockedEdit = True
        Me.cmbVenObjectID.Name = "cmbVenObjectID"
        Me.cmbVenObjectID.SelectedIndex = -1
        Me.cmbVenObjectID.Size = New System.Drawing.Size(120, 20)
        Me.cmbVenObjectID.TabIndex = 20
        '
        'txtVenObjectName
        '
        Me.txtVenObjectName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVenObjectName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVenObjectName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVenObjectName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVenObjectName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVenObjectName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtVenObjectName.Border.Class = "TextBoxBorder"
        Me.txtVenObjectName.Enabled = False
        Me.txtVenObjectName.FocusHighlightEnabled = True
        Me.txtVenObjectName.IsASCII = False
        Me.txtVenObjectName.Location = New System.Drawing.Point(243, 32)
        Me.txtVenObjectName.LockedEdit = False
        Me.txtVenObjectName.Name = "txtVenObjectName"
        Me.txtVenObjectName.Size = New System.Drawing.Size(452, 20)
        Me.txtVenObjectName.TabIndex = 21
        '
        'JS_Label23
        '
        Me.JS_Label23.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.ForeColor = System.Drawing.Color.White
        Me.JS_Label23.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label23.Name = "JS_Label23"
        Me.JS_Label23.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label23.TabIndex = 22
        Me.JS_Label23.Text = "Mã NCC xuất HĐ:"
        Me.JS_Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbInvObjectID
        '
        Me.cmbInvObjectID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvObjectID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvObjectID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvObjectID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvObjectID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbInvObjectID.Border.Class = "TextBoxBorder"
        Me.cmbInvObjectID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbInvObjectID.ColumnShow = CType(2, Byte)
        Me.cmbInvObjectID.FocusHighlightEnabled = True
        Me.cmbInvObjectID.IsASCII = True
        Me.cmbInvObjectID.Location = New System.Drawing.Point(115, 54)
        Me.cmbInvObjectID.LockedEdit = True
        Me.cmbInvObjectID.Name = "cmbInvObjectID"
        Me.cmbInvObjectID.SelectedIndex = -1
        Me.cmbInvObjectID.Size = New System.Drawing.Size(120, 20)
        Me.cmbInvObjectID.TabIndex = 23
        '
        'txtInvObjectName
        '
        Me.txtInvObjectName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInvObjectName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvObjectName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvObjectName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvObjectName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvObjectName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvObjectName.Border.Class = "TextBoxBorder"
        Me.txtInvObjectName.Enabled = False
        Me.txtInvObjectName.FocusHighlightEnabled = True
        Me.txtInvObjectName.IsASCII = False
        Me.txtInvObjectName.Location = New System.Drawing.Point(243, 54)
        Me.txtInvObjectName.LockedEdit = False
        Me.txtInvObjectName.Name = "txtInvObjectName"
        Me.txtInvObjectName.Size = New System.Drawing.Size(452, 20)
        Me.txtInvObjectName.TabIndex = 24
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label9.TabIndex = 25
        Me.JS_Label9.Text = "Nhân viên MH:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbBuymanID
        '
        Me.cmbBuymanID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBuymanID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBuymanID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBuymanID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBuymanID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbBuymanID.Border.Class = "TextBoxBorder"
        Me.cmbBuymanID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbBuymanID.ColumnShow = CType(2, Byte)
        Me.cmbBuymanID.FocusHighlightEnabled = True
        Me.cmbBuymanID.IsASCII = True
        Me.cmbBuymanID.Location = New System.Drawing.Point(115, 76)
        Me.cmbBuymanID.LockedEdit = True
        Me.cmbBuymanID.Name = "cmbBuymanID"
        Me.cmbBuymanID.SelectedIndex = -1
        Me.cmbBuymanID.Size = New System.Drawing.Size(120, 20)
        Me.cmbBuymanID.TabIndex = 26
        '
        'txtSalemanName
        '
        Me.txtSalemanName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSalemanName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSalemanName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSalemanName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSalemanName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtSalemanName.Border.Class = "TextBoxBorder"
        Me.txtSalemanName.Enabled = False
        Me.txtSalemanName.FocusHighlightEnabled = True
        Me.txtSalemanName.IsASCII = False
        Me.txtSalemanName.Location = New System.Drawing.Point(243, 76)
        Me.txtSalemanName.LockedEdit = False
        Me.txtSalemanName.Name = "txtSalemanName"
        Me.txtSalemanName.Size = New System.Drawing.Size(250, 20)
        Me.txtSalemanName.TabIndex = 27
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.Location = New System.Drawing.Point(500, 76)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label6.TabIndex = 28
        Me.JS_Label6.Text = "Chi nhánh:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbBranchID
        '
        Me.cmbBranchID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbBranchID.Border.Class = "TextBoxBorder"
        Me.cmbBranchID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbBranchID.ColumnShow = CType(2, Byte)
        Me.cmbBranchID.FocusHighlightEnabled = True
        Me.cmbBranchID.IsASCII = True
        Me.cmbBranchID.Location = New System.Drawing.Point(572, 76)
        Me.cmbBranchID.LockedEdit = True
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.SelectedIndex = -1
        Me.cmbBranchID.Size = New System.Drawing.Size(120, 20)
        Me.cmbBranchID.TabIndex = 29
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.Location = New System.Drawing.Point(12, 98)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label3.TabIndex = 30
        Me.JS_Label3.Text = "Diễn giải:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMemoVN
        '
        Me.txtMemoVN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMemoVN.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMemoVN.Border.Class = "TextBoxBorder"
        Me.txtMemoVN.FocusHighlightEnabled = True
        Me.txtMemoVN.IsASCII = False
        Me.txtMemoVN.Location = New System.Drawing.Point(115, 98)
        Me.txtMemoVN.LockedEdit = True
        Me.txtMemoVN.MaxLength = 250
        Me.txtMemoVN.Name = "txtMemoVN"
        Me.txtMemoVN.Size = New System.Drawing.Size(580, 20)
        Me.txtMemoVN.TabIndex = 31
        '
        'txtMemoEG
        '
        Me.txtMemoEG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMemoEG.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMemoEG.Border.Class = "TextBoxBorder"
        Me.txtMemoEG.FocusHighlightEnabled = True
        Me.txtMemoEG.IsASCII = False
        Me.txtMemoEG.Location = New System.Drawing.Point(115, 120)
        Me.txtMemoEG.LockedEdit = True
        Me.txtMemoEG.MaxLength = 250
        Me.txtMemoEG.Name = "txtMemoEG"
        Me.txtMemoEG.Size = New System.Drawing.Size(580, 20)
        Me.txtMemoEG.TabIndex = 32
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(5, 170)
        Me.Label3.TabIndex = 33
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.JS_Label11)
        Me.JS_Panel2.Controls.Add(Me.cmbOrglID)
        Me.JS_Panel2.Controls.Add(Me.nudOrglRate)
        Me.JS_Panel2.Controls.Add(Me.JS_Label8)
        Me.JS_Panel2.Controls.Add(Me.cmbPaymentID)
        Me.JS_Panel2.Controls.Add(Me.txtPaymentName)
        Me.JS_Panel2.Controls.Add(Me.JS_Label13)
        Me.JS_Panel2.Controls.Add(Me.cmbContractID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label45)
        Me.JS_Panel2.Controls.Add(Me.cldDebtDate)
        Me.JS_Panel2.Controls.Add(Me.JS_Label7)
        Me.JS_Panel2.Controls.Add(Me.nudiData)
        Me.JS_Panel2.Controls.Add(Me.txtiDataName)
        Me.JS_Panel2.Controls.Add(Me.JS_Label12)
        Me.JS_Panel2.Controls.Add(Me.nudiApp)
        Me.JS_Panel2.Controls.Add(Me.txtiAppName)
        Me.JS_Panel2.Controls.Add(Me.JS_Label5)
        Me.JS_Panel2.Controls.Add(Me.nudiStatus)
        Me.JS_Panel2.Controls.Add(Me.txtiStatusName)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(279, 170)
        Me.JS_Panel2.TabIndex = 34
        Me.JS_Panel2.Value = CType(0, Byte)
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label11.TabIndex = 35
        Me.JS_Label11.Text = "Nguyên tệ:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbOrglID
        '
        Me.cmbOrglID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOrglID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOrglID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOrglID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOrglID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbOrglID.Border.Class = "TextBoxBorder"
        Me.cmbOrglID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbOrglID.ColumnShow = CType(2, Byte)
        Me.cmbOrglID.FocusHighlightEnabled = True
        Me.cmbOrglID.IsASCII = True
        Me.cmbOrglID.Location = New System.Drawing.Point(102, 10)
        Me.cmbOrglID.LockedEdit = True
        Me.cmbOrglID.Name = "cmbOrglID"
        Me.cmbOrglID.SelectedIndex = -1
        Me.cmbOrglID.Size = New System.Drawing.Size(50, 20)
        Me.cmbOrglID.TabIndex = 36
        '
        'nudOrglRate
        '
        Me.nudOrglRate.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudOrglRate.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudOrglRate.DecimalPlaces = 2
        Me.nudOrglRate.Location = New System.Drawing.Point(155, 10)
        Me.nudOrglRate.LockedEdit = True
        Me.nudOrglRate.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudOrglRate.Name = "nudOrglRate"
        Me.nudOrglRate.Size = New System.Drawing.Size(112, 20)
        Me.nudOrglRate.TabIndex = 37
        Me.nudOrglRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudOrglRate.ThousandsSeparator = True
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label8.TabIndex = 38
        Me.JS_Label8.Text = "Điều khoản TT:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPaymentID
        '
        Me.cmbPaymentID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPaymentID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPaymentID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPaymentID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPaymentID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbPaymentID.Border.Class = "TextBoxBorder"
        Me.cmbPaymentID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbPaymentID.ColumnShow = CType(2, Byte)
        Me.cmbPaymentID.FocusHighlightEnabled = True
        Me.cmbPaymentID.IsASCII = True
        Me.cmbPaymentID.Location = New System.Drawing.Point(102, 32)
        Me.cmbPaymentID.LockedEdit = True
        Me.cmbPaymentID.Name = "cmbPaymentID"
        Me.cmbPaymentID.SelectedIndex = -1
        Me.cmbPaymentID.Size = New System.Drawing.Size(50, 20)
        Me.cmbPaymentID.TabIndex = 39
        '
        'txtPaymentName
        '
        Me.txtPaymentName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPaymentName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPaymentName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPaymentName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPaymentName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtPaymentName.Border.Class = "TextBoxBorder"
        Me.txtPaymentName.Enabled = False
        Me.txtPaymentName.FocusHighlightEnabled = True
        Me.txtPaymentName.IsASCII = False
        Me.txtPaymentName.Location = New System.Drawing.Point(155, 32)
        Me.txtPaymentName.LockedEdit = False
        Me.txtPaymentName.Name = "txtPaymentName"
        Me.txtPaymentName.Size = New System.Drawing.Size(112, 20)
        Me.txtPaymentName.TabIndex = 40
        '
        'JS_Label13
        '
        Me.JS_Label13.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.ForeColor = System.Drawing.Color.White
        Me.JS_Label13.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label13.Name = "JS_Label13"
        Me.JS_Label13.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label13.TabIndex = 41
        Me.JS_Label13.Text = "Số hợp đồng:"
        Me.JS_Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbContractID
        '
        Me.cmbContractID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbContractID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbContractID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbContractID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbContractID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbContractID.Border.Class = "TextBoxBorder"
        Me.cmbContractID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbContractID.ColumnShow = CType(2, Byte)
        Me.cmbContractID.FocusHighlightEnabled = True
        Me.cmbContractID.IsASCII = True
        Me.cmbContractID.Location = New System.Drawing.Point(102, 54)
        Me.cmbContractID.LockedEdit = True
        Me.cmbContractID.Name = "cmbContractID"
        Me.cmbContractID.SelectedIndex = -1
        Me.cmbContractID.Size = New System.Drawing.Size(165, 20)
        Me.cmbContractID.TabIndex = 42
        '
        'JS_Label45
        '
        Me.JS_Label45.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label45.ForeColor = System.Drawing.Color.White
        Me.JS_Label45.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label45.Name = "JS_Label45"
        Me.JS_Label45.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label45.TabIndex = 43
        Me.JS_Label45.Text = "Hạn thanh toán:"
        Me.JS_Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cldDebtDate
        '
        Me.cldDebtDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDebtDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDebtDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDebtDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDebtDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDebtDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDebtDate.FocusHighlightEnabled = True
        Me.cldDebtDate.Format = "Short"
        Me.cldDebtDate.Location = New System.Drawing.Point(102, 76)
        Me.cldDebtDate.LockedEdit = True
        Me.cldDebtDate.Mask = "00/00/0000"
        Me.cldDebtDate.Name = "cldDebtDate"
        Me.cldDebtDate.Size = New System.Drawing.Size(80, 20)
        Me.cldDebtDate.TabIndex = 44
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.Location = New System.Drawing.Point(12, 98)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label7.TabIndex = 45
        Me.JS_Label7.Text = "Lớp dữ liệu:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudiData
        '
        Me.nudiData.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiData.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiData.Enabled = False
        Me.nudiData.Location = New System.Drawing.Point(102, 98)
        Me.nudiData.LockedEdit = False
        Me.nudiData.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudiData.Name = "nudiData"
        Me.nudiData.Size = New System.Drawing.Size(50, 20)
        Me.nudiData.TabIndex = 46
        Me.nudiData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiData.ThousandsSeparator = True
        '
        'txtiDataName
        '
        Me.txtiDataName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiDataName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiDataName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiDataName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiDataName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtiDataName.Border.Class = "TextBoxBorder"
        Me.txtiDataName.Enabled = False
        Me.txtiDataName.FocusHighlightEnabled = True
        Me.txtiDataName.IsASCII = False
        Me.txtiDataName.Location = New System.Drawing.Point(155, 98)
        Me.txtiDataName.LockedEdit = False
        Me.txtiDataName.Name = "txtiDataName"
        Me.txtiDataName.Size = New System.Drawing.Size(112, 20)
        Me.txtiDataName.TabIndex = 47
        '
        'JS_Label12
        '
        Me.JS_Label12.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.ForeColor = System.Drawing.Color.White
        Me.JS_Label12.Location = New System.Drawing.Point(12, 120)
        Me.JS_Label12.Name = "JS_Label12"
        Me.JS_Label12.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label12.TabIndex = 48
        Me.JS_Label12.Text = "TT Xét duyệt:"
        Me.JS_Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudiApp
        '
        Me.nudiApp.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiApp.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiApp.Enabled = False
        Me.nudiApp.Location = New System.Drawing.Point(102, 120)
        Me.nudiApp.LockedEdit = False
        Me.nudiApp.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudiApp.Name = "nudiApp"
        Me.nudiApp.Size = New System.Drawing.Size(50, 20)
        Me.nudiApp.TabIndex = 49
        Me.nudiApp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiApp.ThousandsSeparator = True
        '
        'txtiAppName
        '
        Me.txtiAppName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiAppName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiAppName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiAppName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiAppName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtiAppName.Border.Class = "TextBoxBorder"
        Me.txtiAppName.Enabled = False
        Me.txtiAppName.FocusHighlightEnabled = True
        Me.txtiAppName.IsASCII = False
        Me.txtiAppName.Location = New System.Drawing.Point(155, 120)
        Me.txtiAppName.LockedEdit = False
        Me.txtiAppName.Name = "txtiAppName"
        Me.txtiAppName.Size = New System.Drawing.Size(112, 20)
        Me.txtiAppName.TabIndex = 50
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.Location = New System.Drawing.Point(12, 142)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label5.TabIndex = 51
        Me.JS_Label5.Text = "Tình trạng:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudiStatus
        '
        Me.nudiStatus.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiStatus.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiStatus.Enabled = False
        Me.nudiStatus.Location = New System.Drawing.Point(102, 142)
        Me.nudiStatus.LockedEdit = False
        Me.nudiStatus.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudiStatus.Name = "nudiStatus"
        Me.nudiStatus.Size = New System.Drawing.Size(50, 20)
        Me.nudiStatus.TabIndex = 52
        Me.nudiStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiStatus.ThousandsSeparator = True
        '
        'txtiStatusName
        '
        Me.txtiStatusName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiStatusName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiStatusName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiStatusName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiStatusName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtiStatusName.Border.Class = "TextBoxBorder"
        Me.txtiStatusName.Enabled = False
        Me.txtiStatusName.FocusHighlightEnabled = True
        Me.txtiStatusName.IsASCII = False
        Me.txtiStatusName.Location = New System.Drawing.Point(155, 142)
        Me.txtiStatusName.LockedEdit = False
        Me.txtiStatusName.Name = "txtiStatusName"
        Me.txtiStatusName.Size = New System.Drawing.Size(112, 20)
        Me.txtiStatusName.TabIndex = 53
        '
        'SuperTabItem4
        '
        Me.SuperTabItem4.AttachedControl = Me.SuperTabControlPanel4
        Me.SuperTabItem4.GlobalItem = False
        Me.SuperTabItem4.Name = "SuperTabItem4"
        Me.SuperTabItem4.Text = "3.Thông tin chung"
        '
        'SuperTabControlPanel5
        '
        Me.SuperTabControlPanel5.Controls.Add(Me.JS_Panel3)
        Me.SuperTabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        Me.SuperTabControlPanel5.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel5.TabIndex = 54
        Me.SuperTabControlPanel5.TabItem = Me.SuperTabItem5
        '
        'JS_Panel3
        '
        Me.JS_Panel3.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel3.Controls.Add(Me.JS_Label14)
        Me.JS_Panel3.Controls.Add(Me.txtDevName)
        Me.JS_Panel3.Controls.Add(Me.JS_Label17)
        Me.JS_Panel3.Controls.Add(Me.txtDevAddress)
        Me.JS_Panel3.Controls.Add(Me.JS_Label18)
        Me.JS_Panel3.Controls.Add(Me.txtDevShipper)
        Me.JS_Panel3.Controls.Add(Me.JS_Label19)
        Me.JS_Panel3.Controls.Add(Me.txtDevReceiver)
        Me.JS_Panel3.Controls.Add(Me.JS_Label20)
        Me.JS_Panel3.Controls.Add(Me.cmbDevNationID)
        Me.JS_Panel3.Controls.Add(Me.JS_Label16)
        Me.JS_Panel3.Controls.Add(Me.txtDevSINumber)
        Me.JS_Panel3.Controls.Add(Me.JS_Label15)
        Me.JS_Panel3.Controls.Add(Me.cldDevSIDate)
        Me.JS_Panel3.Controls.Add(Me.JS_Label51)
        Me.JS_Panel3.Controls.Add(Me.cmbTransporterID)
        Me.JS_Panel3.Controls.Add(Me.txtTransporterName)
        Me.JS_Panel3.Controls.Add(Me.JS_Label21)
        Me.JS_Panel3.Controls.Add(Me.txtDevTruck)
        Me.JS_Panel3.Controls.Add(Me.JS_Label34)
        Me.JS_Panel3.Controls.Add(Me.txtDevDriver)
        Me.JS_Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel3.Name = "JS_Panel3"
        Me.JS_Panel3.TabIndex = 55
        Me.JS_Panel3.Value = CType(0, Byte)
        '
        'JS_Label14
        '
        Me.JS_Label14.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.ForeColor = System.Drawing.Color.White
        Me.JS_Label14.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label14.Name = "JS_Label14"
        Me.JS_Label14.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label14.TabIndex = 56
        Me.JS_Label14.Text = "Đơn vị giao hàng:"
        Me.JS_Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDevName
        '
        Me.txtDevName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDevName.Border.Class = "TextBoxBorder"
        Me.txtDevName.FocusHighlightEnabled = True
        Me.txtDevName.IsASCII = False
        Me.txtDevName.Location = New System.Drawing.Point(115, 10)
        Me.txtDevName.LockedEdit = True
        Me.txtDevName.MaxLength = 250
        Me.txtDevName.Name = "txtDevName"
        Me.txtDevName.Size = New System.Drawing.Size(380, 20)
        Me.txtDevName.TabIndex = 57
        '
        'JS_Label17
        '
        Me.JS_Label17.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.ForeColor = System.Drawing.Color.White
        Me.JS_Label17.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label17.Name = "JS_Label17"
        Me.JS_Label17.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label17.TabIndex = 58
        Me.JS_Label17.Text = "Địa chỉ giao nhận:"
        Me.JS_Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDevAddress
        '
        Me.txtDevAddress.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevAddress.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevAddress.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevAddress.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevAddress.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDevAddress.Border.Class = "TextBoxBorder"
        Me.txtDevAddress.FocusHighlightEnabled = True
        Me.txtDevAddress.IsASCII = False
        Me.txtDevAddress.Location = New System.Drawing.Point(115, 32)
        Me.txtDevAddress.LockedEdit = True
        Me.txtDevAddress.MaxLength = 250
        Me.txtDevAddress.Name = "txtDevAddress"
        Me.txtDevAddress.Size = New System.Drawing.Size(380, 20)
        Me.txtDevAddress.TabIndex = 59
        '
        'JS_Label18
        '
        Me.JS_Label18.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.ForeColor = System.Drawing.Color.White
        Me.JS_Label18.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label18.Name = "JS_Label18"
        Me.JS_Label18.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label18.TabIndex = 60
        Me.JS_Label18.Text = "Người giao hàng:"
        Me.JS_Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDevShipper
        '
        Me.txtDevShipper.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevShipper.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevShipper.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevShipper.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevShipper.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDevShipper.Border.Class = "TextBoxBorder"
        Me.txtDevShipper.FocusHighlightEnabled = True
        Me.txtDevShipper.IsASCII = False
        Me.txtDevShipper.Location = New System.Drawing.Point(115, 54)
        Me.txtDevShipper.LockedEdit = True
        Me.txtDevShipper.MaxLength = 250
        Me.txtDevShipper.Name = "txtDevShipper"
        Me.txtDevShipper.Size = New System.Drawing.Size(380, 20)
        Me.txtDevShipper.TabIndex = 61
        '
        'JS_Label19
        '
        Me.JS_Label19.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.ForeColor = System.Drawing.Color.White
        Me.JS_Label19.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label19.Name = "JS_Label19"
        Me.JS_Label19.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label19.TabIndex = 62
        Me.JS_Label19.Text = "Người nhận hàng:"
        Me.JS_Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDevReceiver
        '
        Me.txtDevReceiver.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevReceiver.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevReceiver.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevReceiver.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevReceiver.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDevReceiver.Border.Class = "TextBoxBorder"
        Me.txtDevReceiver.FocusHighlightEnabled = True
        Me.txtDevReceiver.IsASCII = False
        Me.txtDevReceiver.Location = New System.Drawing.Point(115, 76)
        Me.txtDevReceiver.LockedEdit = True
        Me.txtDevReceiver.MaxLength = 250
        Me.txtDevReceiver.Name = "txtDevReceiver"
        Me.txtDevReceiver.Size = New System.Drawing.Size(380, 20)
        Me.txtDevReceiver.TabIndex = 63
        '
        'JS_Label20
        '
        Me.JS_Label20.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.ForeColor = System.Drawing.Color.White
        Me.JS_Label20.Location = New System.Drawing.Point(12, 98)
        Me.JS_Label20.Name = "JS_Label20"
        Me.JS_Label20.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label20.TabIndex = 64
        Me.JS_Label20.Text = "Nước xuất khẩu:"
        Me.JS_Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbDevNationID
        '
        Me.cmbDevNationID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDevNationID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDevNationID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDevNationID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDevNationID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbDevNationID.Border.Class = "TextBoxBorder"
        Me.cmbDevNationID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbDevNationID.ColumnShow = CType(2, Byte)
        Me.cmbDevNationID.FocusHighlightEnabled = True
        Me.cmbDevNationID.IsASCII = True
        Me.cmbDevNationID.Location = New System.Drawing.Point(115, 98)
        Me.cmbDevNationID.LockedEdit = True
        Me.cmbDevNationID.Name = "cmbDevNationID"
        Me.cmbDevNationID.SelectedIndex = -1
        Me.cmbDevNationID.Size = New System.Drawing.Size(120, 20)
        Me.cmbDevNationID.TabIndex = 65
        '
        'JS_Label16
        '
        Me.JS_Label16.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.ForeColor = System.Drawing.Color.White
        Me.JS_Label16.Location = New System.Drawing.Point(510, 10)
        Me.JS_Label16.Name = "JS_Label16"
        Me.JS_Label16.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label16.TabIndex = 66
        Me.JS_Label16.Text = "Số HĐ nhà CC:"
        Me.JS_Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDevSINumber
        '
        Me.txtDevSINumber.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevSINumber.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevSINumber.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevSINumber.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevSINumber.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDevSINumber.Border.Class = "TextBoxBorder"
        Me.txtDevSINumber.FocusHighlightEnabled = True
        Me.txtDevSINumber.IsASCII = False
        Me.txtDevSINumber.Location = New System.Drawing.Point(613, 10)
        Me.txtDevSINumber.LockedEdit = True
        Me.txtDevSINumber.MaxLength = 30
        Me.txtDevSINumber.Name = "txtDevSINumber"
        Me.txtDevSINumber.Size = New System.Drawing.Size(120, 20)
        Me.txtDevSINumber.TabIndex = 67
        '
        'JS_Label15
        '
        Me.JS_Label15.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.ForeColor = System.Drawing.Color.White
        Me.JS_Label15.Location = New System.Drawing.Point(510, 32)
        Me.JS_Label15.Name = "JS_Label15"
        Me.JS_Label15.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label15.TabIndex = 68
        Me.JS_Label15.Text = "Ngày HĐ nhà CC:"
        Me.JS_Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cldDevSIDate
        '
        Me.cldDevSIDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDevSIDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDevSIDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDevSIDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDevSIDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDevSIDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDevSIDate.FocusHighlightEnabled = True
        Me.cldDevSIDate.Format = "Short"
        Me.cldDevSIDate.Location = New System.Drawing.Point(613, 32)
        Me.cldDevSIDate.LockedEdit = True
        Me.cldDevSIDate.Mask = "00/00/0000"
        Me.cldDevSIDate.Name = "cldDevSIDate"
        Me.cldDevSIDate.Size = New System.Drawing.Size(80, 20)
        Me.cldDevSIDate.TabIndex = 69
        '
        'JS_Label51
        '
        Me.JS_Label51.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label51.ForeColor = System.Drawing.Color.White
        Me.JS_Label51.Location = New System.Drawing.Point(510, 54)
        Me.JS_Label51.Name = "JS_Label51"
        Me.JS_Label51.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label51.TabIndex = 70
        Me.JS_Label51.Text = "Đơn vị vận chuyển:"
        Me.JS_Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTransporterID
        '
        Me.cmbTransporterID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTransporterID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTransporterID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTransporterID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTransporterID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbTransporterID.Border.Class = "TextBoxBorder"
        Me.cmbTransporterID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbTransporterID.ColumnShow = CType(2, Byte)
        Me.cmbTransporterID.FocusHighlightEnabled = True
        Me.cmbTransporterID.IsASCII = True
        Me.cmbTransporterID.Location = New System.Drawing.Point(613, 54)
        Me.cmbTransporterID.LockedEdit = True
        Me.cmbTransporterID.Name = "cmbTransporterID"
        Me.cmbTransporterID.SelectedIndex = -1
        Me.cmbTransporterID.Size = New System.Drawing.Size(120, 20)
        Me.cmbTransporterID.TabIndex = 71
        '
        'txtTransporterName
        '
        Me.txtTransporterName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTransporterName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTransporterName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTransporterName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTransporterName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtTransporterName.Border.Class = "TextBoxBorder"
        Me.txtTransporterName.Enabled = False
        Me.txtTransporterName.FocusHighlightEnabled = True
        Me.txtTransporterName.IsASCII = False
        Me.txtTransporterName.Location = New System.Drawing.Point(736, 54)
        Me.txtTransporterName.LockedEdit = False
        Me.txtTransporterName.Name = "txtTransporterName"
        Me.txtTransporterName.Size = New System.Drawing.Size(250, 20)
        Me.txtTransporterName.TabIndex = 72
        '
        'JS_Label21
        '
        Me.JS_Label21.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.ForeColor = System.Drawing.Color.White
        Me.JS_Label21.Location = New System.Drawing.Point(510, 76)
        Me.JS_Label21.Name = "JS_Label21"
        Me.JS_Label21.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label21.TabIndex = 73
        Me.JS_Label21.Text = "Số xe:"
        Me.JS_Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDevTruck
        '
        Me.txtDevTruck.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevTruck.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevTruck.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevTruck.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevTruck.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDevTruck.Border.Class = "TextBoxBorder"
        Me.txtDevTruck.FocusHighlightEnabled = True
        Me.txtDevTruck.IsASCII = False
        Me.txtDevTruck.Location = New System.Drawing.Point(613, 76)
        Me.txtDevTruck.LockedEdit = True
        Me.txtDevTruck.MaxLength = 50
        Me.txtDevTruck.Name = "txtDevTruck"
        Me.txtDevTruck.Size = New System.Drawing.Size(120, 20)
        Me.txtDevTruck.TabIndex = 74
        '
        'JS_Label34
        '
        Me.JS_Label34.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label34.ForeColor = System.Drawing.Color.White
        Me.JS_Label34.Location = New System.Drawing.Point(510, 98)
        Me.JS_Label34.Name = "JS_Label34"
        Me.JS_Label34.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label34.TabIndex = 75
        Me.JS_Label34.Text = "Tài xế:"
        Me.JS_Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDevDriver
        '
        Me.txtDevDriver.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevDriver.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevDriver.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevDriver.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevDriver.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDevDriver.Border.Class = "TextBoxBorder"
        Me.txtDevDriver.FocusHighlightEnabled = True
        Me.txtDevDriver.IsASCII = False
        Me.txtDevDriver.Location = New System.Drawing.Point(613, 98)
        Me.txtDevDriver.LockedEdit = True
        Me.txtDevDriver.MaxLength = 250
        Me.txtDevDriver.Name = "txtDevDriver"
        Me.txtDevDriver.Size = New System.Drawing.Size(250, 20)
        Me.txtDevDriver.TabIndex = 76
        '
        'SuperTabItem5
        '
        Me.SuperTabItem5.AttachedControl = Me.SuperTabControlPanel5
        Me.SuperTabItem5.GlobalItem = False
        Me.SuperTabItem5.Name = "SuperTabItem5"
        Me.SuperTabItem5.Text = "4.Thông tin giao nhận"
        '
        'SuperTabControlPanel6
        '
        Me.SuperTabControlPanel6.Controls.Add(Me.JS_Panel4)
        Me.SuperTabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel6.Name = "SuperTabControlPanel6"
        Me.SuperTabControlPanel6.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel6.TabIndex = 77
        Me.SuperTabControlPanel6.TabItem = Me.SuperTabItem6
        '
        'JS_Panel4
        '
        Me.JS_Panel4.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel4.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel4.Controls.Add(Me.JS_Label35)
        Me.JS_Panel4.Controls.Add(Me.cmbDebtAcctID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label36)
        Me.JS_Panel4.Controls.Add(Me.cmbVATAcctID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label38)
        Me.JS_Panel4.Controls.Add(Me.cmbTAXImpAcctID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label33)
        Me.JS_Panel4.Controls.Add(Me.cmbVATImpAcctID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label32)
        Me.JS_Panel4.Controls.Add(Me.cmbExciseAcctID)
        Me.JS_Panel4.Controls.Add(Me.chkIsNoneVAT)
        Me.JS_Panel4.Controls.Add(Me.chkIsImport)
        Me.JS_Panel4.Controls.Add(Me.chkIsHadVP)
        Me.JS_Panel4.Controls.Add(Me.chkIsLocked)
        Me.JS_Panel4.Controls.Add(Me.JS_Label37)
        Me.JS_Panel4.Controls.Add(Me.cmbJobID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label39)
        Me.JS_Panel4.Controls.Add(Me.cmbCostID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label44)
        Me.JS_Panel4.Controls.Add(Me.cmbACode1ID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label43)
        Me.JS_Panel4.Controls.Add(Me.cmbACode2ID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label42)
        Me.JS_Panel4.Controls.Add(Me.cmbACode3ID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label41)
        Me.JS_Panel4.Controls.Add(Me.cmbACode4ID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label40)
        Me.JS_Panel4.Controls.Add(Me.cmbACode5ID)
        Me.JS_Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel4.Name = "JS_Panel4"
        Me.JS_Panel4.TabIndex = 78
        Me.JS_Panel4.Value = CType(0, Byte)
        '
        'JS_Label35
        '
        Me.JS_Label35.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label35.ForeColor = System.Drawing.Color.White
        Me.JS_Label35.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label35.Name = "JS_Label35"
        Me.JS_Label35.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label35.TabIndex = 79
        Me.JS_Label35.Text = "TK công nợ:"
        Me.JS_Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbDebtAcctID
        '
        Me.cmbDebtAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDebtAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDebtAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDebtAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDebtAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbDebtAcctID.Border.Class = "TextBoxBorder"
        Me.cmbDebtAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbDebtAcctID.ColumnShow = CType(2, Byte)
        Me.cmbDebtAcctID.FocusHighlightEnabled = True
        Me.cmbDebtAcctID.IsASCII = True
        Me.cmbDebtAcctID.Location = New System.Drawing.Point(115, 10)
        Me.cmbDebtAcctID.LockedEdit = True
        Me.cmbDebtAcctID.Name = "cmbDebtAcctID"
        Me.cmbDebtAcctID.SelectedIndex = -1
        Me.cmbDebtAcctID.Size = New System.Drawing.Size(120, 20)
        Me.cmbDebtAcctID.TabIndex = 80
        '
        'JS_Label36
        '
        Me.JS_Label36.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label36.ForeColor = System.Drawing.Color.White
        Me.JS_Label36.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label36.Name = "JS_Label36"
        Me.JS_Label36.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label36.TabIndex = 81
        Me.JS_Label36.Text = "TK thuế GTGT:"
        Me.JS_Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbVATAcctID
        '
        Me.cmbVATAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbVATAcctID.Border.Class = "TextBoxBorder"
        Me.cmbVATAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbVATAcctID.ColumnShow = CType(2, Byte)
        Me.cmbVATAcctID.FocusHighlightEnabled = True
        Me.cmbVATAcctID.IsASCII = True
        Me.cmbVATAcctID.Location = New System.Drawing.Point(115, 32)
        Me.cmbVATAcctID.LockedEdit = True
        Me.cmbVATAcctID.Name = "cmbVATAcctID"
        Me.cmbVATAcctID.SelectedIndex = -1
        Me.cmbVATAcctID.Size = New System.Drawing.Size(120, 20)
        Me.cmbVATAcctID.TabIndex = 82
        '
        'JS_Label38
        '
        Me.JS_Label38.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label38.ForeColor = System.Drawing.Color.White
        Me.JS_Label38.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label38.Name = "JS_Label38"
        Me.JS_Label38.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label38.TabIndex = 83
        Me.JS_Label38.Text = "TK thuế nhập khẩu:"
        Me.JS_Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTAXImpAcctID
        '
        Me.cmbTAXImpAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTAXImpAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTAXImpAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTAXImpAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTAXImpAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbTAXImpAcctID.Border.Class = "TextBoxBorder"
        Me.cmbTAXImpAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbTAXImpAcctID.ColumnShow = CType(2, Byte)
        Me.cmbTAXImpAcctID.FocusHighlightEnabled = True
        Me.cmbTAXImpAcctID.IsASCII = True
        Me.cmbTAXImpAcctID.Location = New System.Drawing.Point(115, 54)
        Me.cmbTAXImpAcctID.LockedEdit = True
        Me.cmbTAXImpAcctID.Name = "cmbTAXImpAcctID"
        Me.cmbTAXImpAcctID.SelectedIndex = -1
        Me.cmbTAXImpAcctID.Size = New System.Drawing.Size(120, 20)
        Me.cmbTAXImpAcctID.TabIndex = 84
        '
        'JS_Label33
        '
        Me.JS_Label33.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label33.ForeColor = System.Drawing.Color.White
        Me.JS_Label33.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label33.Name = "JS_Label33"
        Me.JS_Label33.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label33.TabIndex = 85
        Me.JS_Label33.Text = "TK GTGT hàng NK:"
        Me.JS_Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbVATImpAcctID
        '
        Me.cmbVATImpAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATImpAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATImpAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATImpAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATImpAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbVATImpAcctID.Border.Class = "TextBoxBorder"
        Me.cmbVATImpAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbVATImpAcctID.ColumnShow = CType(2, Byte)
        Me.cmbVATImpAcctID.FocusHighlightEnabled = True
        Me.cmbVATImpAcctID.IsASCII = True
        Me.cmbVATImpAcctID.Location = New System.Drawing.Point(115, 76)
        Me.cmbVATImpAcctID.LockedEdit = True
        Me.cmbVATImpAcctID.Name = "cmbVATImpAcctID"
        Me.cmbVATImpAcctID.SelectedIndex = -1
        Me.cmbVATImpAcctID.Size = New System.Drawing.Size(120, 20)
        Me.cmbVATImpAcctID.TabIndex = 86
        '
        'JS_Label32
        '
        Me.JS_Label32.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label32.ForeColor = System.Drawing.Color.White
        Me.JS_Label32.Location = New System.Drawing.Point(12, 98)
        Me.JS_Label32.Name = "JS_Label32"
        Me.JS_Label32.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label32.TabIndex = 87
        Me.JS_Label32.Text = "TK thuế TTĐB:"
        Me.JS_Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbExciseAcctID
        '
        Me.cmbExciseAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbExciseAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbExciseAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbExciseAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbExciseAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbExciseAcctID.Border.Class = "TextBoxBorder"
        Me.cmbExciseAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbExciseAcctID.ColumnShow = CType(2, Byte)
        Me.cmbExciseAcctID.FocusHighlightEnabled = True
        Me.cmbExciseAcctID.IsASCII = True
        Me.cmbExciseAcctID.Location = New System.Drawing.Point(115, 98)
        Me.cmbExciseAcctID.LockedEdit = True
        Me.cmbExciseAcctID.Name = "cmbExciseAcctID"
        Me.cmbExciseAcctID.SelectedIndex = -1
        Me.cmbExciseAcctID.Size = New System.Drawing.Size(120, 20)
        Me.cmbExciseAcctID.TabIndex = 88
        '
        'chkIsNoneVAT
        '
        Me.chkIsNoneVAT.AutoSize = True
        Me.chkIsNoneVAT.Location = New System.Drawing.Point(260, 10)
        Me.chkIsNoneVAT.LockedEdit = True
        Me.chkIsNoneVAT.Name = "chkIsNoneVAT"
        Me.chkIsNoneVAT.TabIndex = 89
        Me.chkIsNoneVAT.Text = "Chưa nhận hóa đơn"
        Me.chkIsNoneVAT.UseVisualStyleBackColor = True
        '
        'chkIsImport
        '
        Me.chkIsImport.AutoSize = True
        Me.chkIsImport.Location = New System.Drawing.Point(260, 32)
        Me.chkIsImport.LockedEdit = True
        Me.chkIsImport.Name = "chkIsImport"
        Me.chkIsImport.TabIndex = 90
        Me.chkIsImport.Text = "Hàng nhập khẩu"
        Me.chkIsImport.UseVisualStyleBackColor = True
        '
        'chkIsHadVP
        '
        Me.chkIsHadVP.AutoSize = True
        Me.chkIsHadVP.Enabled = False
        Me.chkIsHadVP.Location = New System.Drawing.Point(260, 54)
        Me.chkIsHadVP.LockedEdit = False
        Me.chkIsHadVP.Name = "chkIsHadVP"
        Me.chkIsHadVP.TabIndex = 91
        Me.chkIsHadVP.Text = "Đã nhận hóa đơn"
        Me.chkIsHadVP.UseVisualStyleBackColor = True
        '
        'chkIsLocked
        '
        Me.chkIsLocked.AutoSize = True
        Me.chkIsLocked.Enabled = False
        Me.chkIsLocked.Location = New System.Drawing.Point(260, 76)
        Me.chkIsLocked.LockedEdit = False
        Me.chkIsLocked.Name = "chkIsLocked"
        Me.chkIsLocked.TabIndex = 92
        Me.chkIsLocked.Text = "Đã khóa sổ"
        Me.chkIsLocked.UseVisualStyleBackColor = True
        '
        'JS_Label37
        '
        Me.JS_Label37.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label37.ForeColor = System.Drawing.Color.White
        Me.JS_Label37.Location = New System.Drawing.Point(510, 10)
        Me.JS_Label37.Name = "JS_Label37"
        Me.JS_Label37.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label37.TabIndex = 93
        Me.JS_Label37.Text = "Mã dự án:"
        Me.JS_Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbJobID
        '
        Me.cmbJobID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbJobID.Border.Class = "TextBoxBorder"
        Me.cmbJobID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbJobID.ColumnShow = CType(2, Byte)
        Me.cmbJobID.FocusHighlightEnabled = True
        Me.cmbJobID.IsASCII = True
        Me.cmbJobID.Location = New System.Drawing.Point(613, 10)
        Me.cmbJobID.LockedEdit = True
        Me.cmbJobID.Name = "cmbJobID"
        Me.cmbJobID.SelectedIndex = -1
        Me.cmbJobID.Size = New System.Drawing.Size(120, 20)
        Me.cmbJobID.TabIndex = 94
        '
        'JS_Label39
        '
        Me.JS_Label39.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label39.ForeColor = System.Drawing.Color.White
        Me.JS_Label39.Location = New System.Drawing.Point(510, 32)
        Me.JS_Label39.Name = "JS_Label39"
        Me.JS_Label39.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label39.TabIndex = 95
        Me.JS_Label39.Text = "Mục phí:"
        Me.JS_Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCostID
        '
        Me.cmbCostID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCostID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCostID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCostID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCostID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbCostID.Border.Class = "TextBoxBorder"
        Me.cmbCostID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbCostID.ColumnShow = CType(2, Byte)
        Me.cmbCostID.FocusHighlightEnabled = True
        Me.cmbCostID.IsASCII = True
        Me.cmbCostID.Location = New System.Drawing.Point(613, 32)
        Me.cmbCostID.LockedEdit = True
        Me.cmbCostID.Name = "cmbCostID"
        Me.cmbCostID.SelectedIndex = -1
        Me.cmbCostID.Size = New System.Drawing.Size(120, 20)
        Me.cmbCostID.TabIndex = 96
        '
        'JS_Label44
        '
        Me.JS_Label44.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label44.ForeColor = System.Drawing.Color.White
        Me.JS_Label44.Location = New System.Drawing.Point(510, 54)
        Me.JS_Label44.Name = "JS_Label44"
        Me.JS_Label44.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label44.TabIndex = 97
        Me.JS_Label44.Text = "Mã phân tích 1:"
        Me.JS_Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbACode1ID
        '
        Me.cmbACode1ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode1ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode1ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode1ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode1ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode1ID.Border.Class = "TextBoxBorder"
        Me.cmbACode1ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbACode1ID.ColumnShow = CType(2, Byte)
        Me.cmbACode1ID.FocusHighlightEnabled = True
        Me.cmbACode1ID.IsASCII = True
        Me.cmbACode1ID.Location = New System.Drawing.Point(613, 54)
        Me.cmbACode1ID.LockedEdit = True
        Me.cmbACode1ID.Name = "cmbACode1ID"
        Me.cmbACode1ID.SelectedIndex = -1
        Me.cmbACode1ID.Size = New System.Drawing.Size(120, 20)
        Me.cmbACode1ID.TabIndex = 98
        '
        'JS_Label43
        '
        Me.JS_Label43.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label43.ForeColor = System.Drawing.Color.White
        Me.JS_Label43.Location = New System.Drawing.Point(510, 76)
        Me.JS_Label43.Name = "JS_Label43"
        Me.JS_Label43.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label43.TabIndex = 99
        Me.JS_Label43.Text = "Mã phân tích 2:"
        Me.JS_Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbACode2ID
        '
        Me.cmbACode2ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode2ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode2ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode2ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode2ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode2ID.Border.Class = "TextBoxBorder"
        Me.cmbACode2ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbACode2ID.ColumnShow = CType(2, Byte)
        Me.cmbACode2ID.FocusHighlightEnabled = True
        Me.cmbACode2ID.IsASCII = True
        Me.cmbACode2ID.Location = New System.Drawing.Point(613, 76)
        Me.cmbACode2ID.LockedEdit = True
        Me.cmbACode2ID.Name = "cmbACode2ID"
        Me.cmbACode2ID.SelectedIndex = -1
        Me.cmbACode2ID.Size = New System.Drawing.Size(120, 20)
        Me.cmbACode2ID.TabIndex = 100
        '
        'JS_Label42
        '
        Me.JS_Label42.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label42.ForeColor = System.Drawing.Color.White
        Me.JS_Label42.Location = New System.Drawing.Point(510, 98)
        Me.JS_Label42.Name = "JS_Label42"
        Me.JS_Label42.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label42.TabIndex = 101
        Me.JS_Label42.Text = "Mã phân tích 3:"
        Me.JS_Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbACode3ID
        '
        Me.cmbACode3ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode3ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode3ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode3ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode3ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode3ID.Border.Class = "TextBoxBorder"
        Me.cmbACode3ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbACode3ID.ColumnShow = CType(2, Byte)
        Me.cmbACode3ID.FocusHighlightEnabled = True
        Me.cmbACode3ID.IsASCII = True
        Me.cmbACode3ID.Location = New System.Drawing.Point(613, 98)
        Me.cmbACode3ID.LockedEdit = True
        Me.cmbACode3ID.Name = "cmbACode3ID"
        Me.cmbACode3ID.SelectedIndex = -1
        Me.cmbACode3ID.Size = New System.Drawing.Size(120, 20)
        Me.cmbACode3ID.TabIndex = 102
        '
        'JS_Label41
        '
        Me.JS_Label41.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label41.ForeColor = System.Drawing.Color.White
        Me.JS_Label41.Location = New System.Drawing.Point(510, 120)
        Me.JS_Label41.Name = "JS_Label41"
        Me.JS_Label41.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label41.TabIndex = 103
        Me.JS_Label41.Text = "Mã phân tích 4:"
        Me.JS_Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbACode4ID
        '
        Me.cmbACode4ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode4ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode4ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode4ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode4ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode4ID.Border.Class = "TextBoxBorder"
        Me.cmbACode4ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbACode4ID.ColumnShow = CType(2, Byte)
        Me.cmbACode4ID.FocusHighlightEnabled = True
        Me.cmbACode4ID.IsASCII = True
        Me.cmbACode4ID.Location = New System.Drawing.Point(613, 120)
        Me.cmbACode4ID.LockedEdit = True
        Me.cmbACode4ID.Name = "cmbACode4ID"
        Me.cmbACode4ID.SelectedIndex = -1
        Me.cmbACode4ID.Size = New System.Drawing.Size(120, 20)
        Me.cmbACode4ID.TabIndex = 104
        '
        'JS_Label40
        '
        Me.JS_Label40.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label40.ForeColor = System.Drawing.Color.White
        Me.JS_Label40.Location = New System.Drawing.Point(510, 142)
        Me.JS_Label40.Name = "JS_Label40"
        Me.JS_Label40.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label40.TabIndex = 105
        Me.JS_Label40.Text = "Mã phân tích 5:"
        Me.JS_Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbACode5ID
        '
        Me.cmbACode5ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode5ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode5ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode5ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode5ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode5ID.Border.Class = "TextBoxBorder"
        Me.cmbACode5ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbACode5ID.ColumnShow = CType(2, Byte)
        Me.cmbACode5ID.FocusHighlightEnabled = True
        Me.cmbACode5ID.IsASCII = True
        Me.cmbACode5ID.Location = New System.Drawing.Point(613, 142)
        Me.cmbACode5ID.LockedEdit = True
        Me.cmbACode5ID.Name = "cmbACode5ID"
        Me.cmbACode5ID.SelectedIndex = -1
        Me.cmbACode5ID.Size = New System.Drawing.Size(120, 20)
        Me.cmbACode5ID.TabIndex = 106
        '
        'SuperTabItem6
        '
        Me.SuperTabItem6.AttachedControl = Me.SuperTabControlPanel6
        Me.SuperTabItem6.GlobalItem = False
        Me.SuperTabItem6.Name = "SuperTabItem6"
        Me.SuperTabItem6.Text = "5.Kế toán"
        '
        'SuperTabControlPanel7
        '
        Me.SuperTabControlPanel7.Controls.Add(Me.JS_Panel5)
        Me.SuperTabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel7.Name = "SuperTabControlPanel7"
        Me.SuperTabControlPanel7.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel7.TabIndex = 107
        Me.SuperTabControlPanel7.TabItem = Me.SuperTabItem7
        '
        'JS_Panel5
        '
        Me.JS_Panel5.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel5.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel5.Controls.Add(Me.JS_Label24)
        Me.JS_Panel5.Controls.Add(Me.txtInvForm)
        Me.JS_Panel5.Controls.Add(Me.JS_Label10)
        Me.JS_Panel5.Controls.Add(Me.txtInvCode)
        Me.JS_Panel5.Controls.Add(Me.JS_Label27)
        Me.JS_Panel5.Controls.Add(Me.txtInvSeri)
        Me.JS_Panel5.Controls.Add(Me.JS_Label28)
        Me.JS_Panel5.Controls.Add(Me.nudInvValue)
        Me.JS_Panel5.Controls.Add(Me.JS_Label26)
        Me.JS_Panel5.Controls.Add(Me.cldInvDate)
        Me.JS_Panel5.Controls.Add(Me.JS_Label25)
        Me.JS_Panel5.Controls.Add(Me.txtInvName)
        Me.JS_Panel5.Controls.Add(Me.JS_Label46)
        Me.JS_Panel5.Controls.Add(Me.txtInvAddress)
        Me.JS_Panel5.Controls.Add(Me.JS_Label47)
        Me.JS_Panel5.Controls.Add(Me.txtTaxCode)
        Me.JS_Panel5.Controls.Add(Me.JS_Label29)
        Me.JS_Panel5.Controls.Add(Me.txtInvBuyer)
        Me.JS_Panel5.Controls.Add(Me.JS_Label30)
        Me.JS_Panel5.Controls.Add(Me.txtInvMode)
        Me.JS_Panel5.Controls.Add(Me.JS_Label31)
        Me.JS_Panel5.Controls.Add(Me.txtInvRemarks)
        Me.JS_Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel5.Name = "JS_Panel5"
        Me.JS_Panel5.TabIndex = 108
        Me.JS_Panel5.Value = CType(0, Byte)
        '
        'JS_Label24
        '
        Me.JS_Label24.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.ForeColor = System.Drawing.Color.White
        Me.JS_Label24.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label24.Name = "JS_Label24"
        Me.JS_Label24.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label24.TabIndex = 109
        Me.JS_Label24.Text = "Mẫu số HĐ:"
        Me.JS_Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtInvForm
        '
        Me.txtInvForm.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvForm.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvForm.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvForm.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvForm.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvForm.Border.Class = "TextBoxBorder"
        Me.txtInvForm.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvForm.FocusHighlightEnabled = True
        Me.txtInvForm.IsASCII = True
        Me.txtInvForm.Location = New System.Drawing.Point(115, 10)
        Me.txtInvForm.LockedEdit = True
        Me.txtInvForm.MaxLength = 30
        Me.txtInvForm.Name = "txtInvForm"
        Me.txtInvForm.Size = New System.Drawing.Size(120, 20)
        Me.txtInvForm.TabIndex = 110
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label10.TabIndex = 111
        Me.JS_Label10.Text = "Ký hiệu HĐ:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtInvCode
        '
        Me.txtInvCode.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCode.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCode.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCode.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCode.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvCode.Border.Class = "TextBoxBorder"
        Me.txtInvCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvCode.FocusHighlightEnabled = True
        Me.txtInvCode.IsASCII = True
        Me.txtInvCode.Location = New System.Drawing.Point(115, 32)
        Me.txtInvCode.LockedEdit = True
        Me.txtInvCode.MaxLength = 30
        Me.txtInvCode.Name = "txtInvCode"
        Me.txtInvCode.Size = New System.Drawing.Size(120, 20)
        Me.txtInvCode.TabIndex = 112
        '
        'JS_Label27
        '
        Me.JS_Label27.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.ForeColor = System.Drawing.Color.White
        Me.JS_Label27.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label27.Name = "JS_Label27"
        Me.JS_Label27.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label27.TabIndex = 113
        Me.JS_Label27.Text = "Số seri:"
        Me.JS_Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtInvSeri
        '
        Me.txtInvSeri.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeri.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeri.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeri.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeri.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvSeri.Border.Class = "TextBoxBorder"
        Me.txtInvSeri.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvSeri.FocusHighlightEnabled = True
        Me.txtInvSeri.IsASCII = True
        Me.txtInvSeri.Location = New System.Drawing.Point(115, 54)
        Me.txtInvSeri.LockedEdit = True
        Me.txtInvSeri.MaxLength = 30
        Me.txtInvSeri.Name = "txtInvSeri"
        Me.txtInvSeri.Size = New System.Drawing.Size(120, 20)
        Me.txtInvSeri.TabIndex = 114
        '
        'JS_Label28
        '
        Me.JS_Label28.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label28.ForeColor = System.Drawing.Color.White
        Me.JS_Label28.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label28.Name = "JS_Label28"
        Me.JS_Label28.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label28.TabIndex = 115
        Me.JS_Label28.Text = "Số hóa đơn:"
        Me.JS_Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudInvValue
        '
        Me.nudInvValue.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudInvValue.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudInvValue.Location = New System.Drawing.Point(115, 76)
        Me.nudInvValue.LockedEdit = True
        Me.nudInvValue.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudInvValue.Name = "nudInvValue"
        Me.nudInvValue.Size = New System.Drawing.Size(120, 20)
        Me.nudInvValue.TabIndex = 116
        Me.nudInvValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudInvValue.ThousandsSeparator = True
        '
        'JS_Label26
        '
        Me.JS_Label26.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.ForeColor = System.Drawing.Color.White
        Me.JS_Label26.Location = New System.Drawing.Point(12, 98)
        Me.JS_Label26.Name = "JS_Label26"
        Me.JS_Label26.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label26.TabIndex = 117
        Me.JS_Label26.Text = "Ngày hóa đơn:"
        Me.JS_Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cldInvDate
        '
        Me.cldInvDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInvDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInvDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInvDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInvDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldInvDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldInvDate.FocusHighlightEnabled = True
        Me.cldInvDate.Format = "Short"
        Me.cldInvDate.Location = New System.Drawing.Point(115, 98)
        Me.cldInvDate.LockedEdit = True
        Me.cldInvDate.Mask = "00/00/0000"
        Me.cldInvDate.Name = "cldInvDate"
        Me.cldInvDate.Size = New System.Drawing.Size(80, 20)
        Me.cldInvDate.TabIndex = 118
        '
        'JS_Label25
        '
        Me.JS_Label25.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.ForeColor = System.Drawing.Color.White
        Me.JS_Label25.Location = New System.Drawing.Point(260, 10)
        Me.JS_Label25.Name = "JS_Label25"
        Me.JS_Label25.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label25.TabIndex = 119
        Me.JS_Label25.Text = "Tên đơn vị bán:"
        Me.JS_Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtInvName
        '
        Me.txtInvName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvName.Border.Class = "TextBoxBorder"
        Me.txtInvName.FocusHighlightEnabled = True
        Me.txtInvName.IsASCII = False
        Me.txtInvName.Location = New System.Drawing.Point(363, 10)
        Me.txtInvName.LockedEdit = True
        Me.txtInvName.MaxLength = 250
        Me.txtInvName.Name = "txtInvName"
        Me.txtInvName.Size = New System.Drawing.Size(380, 20)
        Me.txtInvName.TabIndex = 120
        '
        'JS_Label46
        '
        Me.JS_Label46.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label46.ForeColor = System.Drawing.Color.White
        Me.JS_Label46.Location = New System.Drawing.Point(260, 32)
        Me.JS_Label46.Name = "JS_Label46"
        Me.JS_Label46.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label46.TabIndex = 121
        Me.JS_Label46.Text = "Địa chỉ:"
        Me.JS_Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtInvAddress
        '
        Me.txtInvAddress.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvAddress.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvAddress.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvAddress.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvAddress.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvAddress.Border.Class = "TextBoxBorder"
        Me.txtInvAddress.FocusHighlightEnabled = True
        Me.txtInvAddress.IsASCII = False
        Me.txtInvAddress.Location = New System.Drawing.Point(363, 32)
        Me.txtInvAddress.LockedEdit = True
        Me.txtInvAddress.MaxLength = 250
        Me.txtInvAddress.Name = "txtInvAddress"
        Me.txtInvAddress.Size = New System.Drawing.Size(380, 20)
        Me.txtInvAddress.TabIndex = 122
        '
        'JS_Label47
        '
        Me.JS_Label47.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label47.ForeColor = System.Drawing.Color.White
        Me.JS_Label47.Location = New System.Drawing.Point(260, 54)
        Me.JS_Label47.Name = "JS_Label47"
        Me.JS_Label47.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label47.TabIndex = 123
        Me.JS_Label47.Text = "Mã số thuế:"
        Me.JS_Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTaxCode
        '
        Me.txtTaxCode.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTaxCode.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTaxCode.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTaxCode.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTaxCode.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtTaxCode.Border.Class = "TextBoxBorder"
        Me.txtTaxCode.FocusHighlightEnabled = True
        Me.txtTaxCode.IsASCII = False
        Me.txtTaxCode.Location = New System.Drawing.Point(363, 54)
        Me.txtTaxCode.LockedEdit = True
        Me.txtTaxCode.MaxLength = 30
        Me.txtTaxCode.Name = "txtTaxCode"
        Me.txtTaxCode.Size = New System.Drawing.Size(150, 20)
        Me.txtTaxCode.TabIndex = 124
        '
        'JS_Label29
        '
        Me.JS_Label29.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label29.ForeColor = System.Drawing.Color.White
        Me.JS_Label29.Location = New System.Drawing.Point(260, 76)
        Me.JS_Label29.Name = "JS_Label29"
        Me.JS_Label29.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label29.TabIndex = 125
        Me.JS_Label29.Text = "Người bán hàng:"
        Me.JS_Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtInvBuyer
        '
        Me.txtInvBuyer.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvBuyer.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvBuyer.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvBuyer.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvBuyer.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvBuyer.Border.Class = "TextBoxBorder"
        Me.txtInvBuyer.FocusHighlightEnabled = True
        Me.txtInvBuyer.IsASCII = False
        Me.txtInvBuyer.Location = New System.Drawing.Point(363, 76)
        Me.txtInvBuyer.LockedEdit = True
        Me.txtInvBuyer.MaxLength = 250
        Me.txtInvBuyer.Name = "txtInvBuyer"
        Me.txtInvBuyer.Size = New System.Drawing.Size(380, 20)
        Me.txtInvBuyer.TabIndex = 126
        '
        'JS_Label30
        '
        Me.JS_Label30.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label30.ForeColor = System.Drawing.Color.White
        Me.JS_Label30.Location = New System.Drawing.Point(260, 98)
        Me.JS_Label30.Name = "JS_Label30"
        Me.JS_Label30.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label30.TabIndex = 127
        Me.JS_Label30.Text = "Hình thức TT:"
        Me.JS_Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtInvMode
        '
        Me.txtInvMode.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvMode.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvMode.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvMode.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvMode.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvMode.Border.Class = "TextBoxBorder"
        Me.txtInvMode.FocusHighlightEnabled = True
        Me.txtInvMode.IsASCII = False
        Me.txtInvMode.Location = New System.Drawing.Point(363, 98)
        Me.txtInvMode.LockedEdit = True
        Me.txtInvMode.MaxLength = 50
        Me.txtInvMode.Name = "txtInvMode"
        Me.txtInvMode.Size = New System.Drawing.Size(150, 20)
        Me.txtInvMode.TabIndex = 128
        '
        'JS_Label31
        '
        Me.JS_Label31.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label31.ForeColor = System.Drawing.Color.White
        Me.JS_Label31.Location = New System.Drawing.Point(260, 120)
        Me.JS_Label31.Name = "JS_Label31"
        Me.JS_Label31.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label31.TabIndex = 129
        Me.JS_Label31.Text = "Ghi chú HĐ:"
        Me.JS_Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtInvRemarks
        '
        Me.txtInvRemarks.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvRemarks.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvRemarks.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvRemarks.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvRemarks.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvRemarks.Border.Class = "TextBoxBorder"
        Me.txtInvRemarks.FocusHighlightEnabled = True
        Me.txtInvRemarks.IsASCII = False
        Me.txtInvRemarks.Location = New System.Drawing.Point(363, 120)
        Me.txtInvRemarks.LockedEdit = True
        Me.txtInvRemarks.MaxLength = 250
        Me.txtInvRemarks.Name = "txtInvRemarks"
        Me.txtInvRemarks.Size = New System.Drawing.Size(380, 20)
        Me.txtInvRemarks.TabIndex = 130
        '
        'SuperTabItem7
        '
        Me.SuperTabItem7.AttachedControl = Me.SuperTabControlPanel7
        Me.SuperTabItem7.GlobalItem = False
        Me.SuperTabItem7.Name = "SuperTabItem7"
        Me.SuperTabItem7.Text = "6.Hóa đơn"
        '
        'lblPOID
        '
        Me.lblPOID.Name = "lblPOID"
        Me.lblPOID.Stretch = True
        '
        'lblIRSMRowID
        '
        Me.lblIRSMRowID.Name = "lblIRSMRowID"
        Me.lblIRSMRowID.Stretch = True
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "2.Phiếu mua hàng"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.dgvList)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.TabIndex = 131
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.AutoColumnsName = True
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.EnabledTop = True
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.None
        Me.dgvList.IsFindAuto = True
        Me.dgvList.IsMenu = True
        Me.dgvList.IsSearchBarEnable = True
        Me.dgvList.IsUseSearchBar = True
        Me.dgvList.IsUseSummaryBar = False
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.RowHeadersWidth = 30
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.SQLException = ""
        Me.dgvList.SQLNoRow = ""
        Me.dgvList.SQLOrder = ""
        Me.dgvList.SQLResult = ""
        Me.dgvList.SQLSelect = ""
        Me.dgvList.SQLWhere = ""
        Me.dgvList.TabIndex = 132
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
        Me.JS_ActionBar1.AddText = "&Thêm"
        Me.JS_ActionBar1.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBar1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_ActionBar1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_ActionBar1.CloseText = "Đó&ng"
        Me.JS_ActionBar1.DelText = "&Xóa"
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.Size = New System.Drawing.Size(1002, 26)
        Me.JS_ActionBar1.TabIndex = 133
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        '
        'PI_frmPurchasingItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.sptList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "PI_frmPurchasingItem"
        Me.Text = "Phiếu mua hàng"
        CType(Me.sptList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sptItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sptCommon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOrglRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiApp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInvValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel2.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.SuperTabControlPanel4.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel2.ResumeLayout(False)
        Me.SuperTabControlPanel5.ResumeLayout(False)
        Me.JS_Panel3.ResumeLayout(False)
        Me.SuperTabControlPanel6.ResumeLayout(False)
        Me.JS_Panel4.ResumeLayout(False)
        Me.SuperTabControlPanel7.ResumeLayout(False)
        Me.JS_Panel5.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.sptList.ResumeLayout(False)
        Me.sptItem.ResumeLayout(False)
        Me.sptCommon.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents JS_ActionBar1 As Libs.JS_ActionBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents sptList As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents sptItem As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvDetail As Libs.JS_GridX
    Friend WithEvents SuperTabItem3 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents JS_Panel1 As Libs.JS_Panel
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvList As Libs.JS_GridX
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents JS_Label1 As Libs.JS_Label
    Friend WithEvents btnID As Libs.JS_Button
    Friend WithEvents txtDocumentID As Libs.JS_TextBox
    Friend WithEvents JS_Label4 As Libs.JS_Label
    Friend WithEvents txtMemoVN As Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Libs.JS_Label
    Friend WithEvents cldDocumentDate As Libs.JS_Date
    Friend WithEvents JS_Label2 As Libs.JS_Label
    Friend WithEvents lblMRowID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents btnPOID As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents JS_Label8 As Libs.JS_Label
    Friend WithEvents JS_Label9 As Libs.JS_Label
    Friend WithEvents btnExcel As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmbPaymentID As Libs.JS_ComboEx
    Friend WithEvents cmbBuymanID As Libs.JS_ComboEx
    Friend WithEvents cmbVenObjectID As Libs.JS_ComboEx
    Friend WithEvents sptCommon As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel4 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem4 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel5 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem5 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel6 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem6 As DevComponents.DotNetBar.SuperTabItem
End Class
