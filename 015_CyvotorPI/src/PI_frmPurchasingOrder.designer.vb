Partial Class PI_frmPurchasingOrder
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PI_frmPurchasingOrder))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label1 = New System.Windows.Forms.Label
        Me.tabList = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.sptItem = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX
        Me.JS_GridBar1 = New Cyvotor.Libs.JS_GridBar
        Me.tabItem = New DevComponents.DotNetBar.SuperTabItem
        Me.btnPQ = New DevComponents.DotNetBar.ButtonItem
        Me.btnPR = New DevComponents.DotNetBar.ButtonItem
        Me.btnPRID = New DevComponents.DotNetBar.ButtonItem
        Me.btnPBID = New DevComponents.DotNetBar.ButtonItem
        Me.btnSOID = New DevComponents.DotNetBar.ButtonItem
        Me.btnPOID = New DevComponents.DotNetBar.ButtonItem
        Me.btnSMP = New DevComponents.DotNetBar.ButtonItem
        Me.btnExcel = New DevComponents.DotNetBar.ButtonItem
        Me.btnTools = New DevComponents.DotNetBar.ButtonItem
        Me.btnIVB = New DevComponents.DotNetBar.ButtonItem
        Me.btnDebt = New DevComponents.DotNetBar.ButtonItem
        Me.btnCFI = New DevComponents.DotNetBar.ButtonItem
        Me.btnDelZero = New DevComponents.DotNetBar.ButtonItem
        Me.btnPrice = New DevComponents.DotNetBar.ButtonItem
        Me.btnCB = New DevComponents.DotNetBar.ButtonItem
        Me.btnAllo = New DevComponents.DotNetBar.ButtonItem
        Me.Label2 = New System.Windows.Forms.Label
        Me.tabDoc = New DevComponents.DotNetBar.SuperTabControl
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
        Me.cmbExecutorID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label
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
        Me.chkIsParentPO = New Cyvotor.Libs.JS_CheckBox
        Me.nudiApp = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudiStatus = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudiPOType = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label13 = New Cyvotor.Libs.JS_Label
        Me.cmbContractID = New Cyvotor.Libs.JS_ComboEx
        Me.txtiAppName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label
        Me.nudOrglRate = New Cyvotor.Libs.JS_NumericUpDown
        Me.cmbPaymentID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label
        Me.cmbOrglID = New Cyvotor.Libs.JS_ComboEx
        Me.txtiPOTypeName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label
        Me.txtiStatusName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label
        Me.SuperTabItem4 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel3 = New Cyvotor.Libs.JS_Panel
        Me.txtDevPayment = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label21 = New Cyvotor.Libs.JS_Label
        Me.cmbDevNationID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label20 = New Cyvotor.Libs.JS_Label
        Me.txtDevReceiver = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label19 = New Cyvotor.Libs.JS_Label
        Me.txtDevShipper = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label18 = New Cyvotor.Libs.JS_Label
        Me.txtDevAddress = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label17 = New Cyvotor.Libs.JS_Label
        Me.txtDevSONumber = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label16 = New Cyvotor.Libs.JS_Label
        Me.cldDevSODate = New Cyvotor.Libs.JS_Date
        Me.JS_Label15 = New Cyvotor.Libs.JS_Label
        Me.txtDevName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label14 = New Cyvotor.Libs.JS_Label
        Me.SuperTabItem5 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.txtRemarks = New Cyvotor.Libs.JS_TextBox
        Me.SuperTabItem6 = New DevComponents.DotNetBar.SuperTabItem
        Me.btnText = New DevComponents.DotNetBar.ButtonItem
        Me.lblPRID = New DevComponents.DotNetBar.LabelItem
        Me.lblSOID = New DevComponents.DotNetBar.LabelItem
        Me.lblPOID = New DevComponents.DotNetBar.LabelItem
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvList = New Cyvotor.Libs.JS_GridX
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem
        Me.lblMRowID = New DevComponents.DotNetBar.LabelItem
        Me.lblStampID = New DevComponents.DotNetBar.LabelItem
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        CType(Me.tabList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabList.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.sptItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptItem.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDoc.SuspendLayout()
        Me.SuperTabControlPanel4.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.JS_Panel2.SuspendLayout()
        CType(Me.nudiApp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiPOType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudOrglRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel5.SuspendLayout()
        Me.JS_Panel3.SuspendLayout()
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
        'tabList
        '
        '
        '
        '
        Me.tabList.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.tabList.ControlBox.MenuBox.Name = ""
        Me.tabList.ControlBox.Name = ""
        Me.tabList.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabList.ControlBox.MenuBox, Me.tabList.ControlBox.CloseBox})
        Me.tabList.Controls.Add(Me.SuperTabControlPanel2)
        Me.tabList.Controls.Add(Me.SuperTabControlPanel1)
        Me.tabList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabList.ItemPadding.Left = 3
        Me.tabList.Location = New System.Drawing.Point(3, 3)
        Me.tabList.Name = "tabList"
        Me.tabList.ReorderTabsEnabled = True
        Me.tabList.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tabList.SelectedTabIndex = 1
        Me.tabList.Size = New System.Drawing.Size(1002, 693)
        Me.tabList.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.tabList.TabIndex = 0
        Me.tabList.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2, Me.lblMRowID, Me.lblStampID})
        Me.tabList.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.tabList.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.sptItem)
        Me.SuperTabControlPanel2.Controls.Add(Me.Label2)
        Me.SuperTabControlPanel2.Controls.Add(Me.tabDoc)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(1002, 670)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'sptItem
        '
        '
        '
        '
        Me.sptItem.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.sptItem.ControlBox.MenuBox.Name = ""
        Me.sptItem.ControlBox.Name = ""
        Me.sptItem.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.sptItem.ControlBox.MenuBox, Me.sptItem.ControlBox.CloseBox})
        Me.sptItem.Controls.Add(Me.SuperTabControlPanel3)
        Me.sptItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sptItem.ItemPadding.Left = 5
        Me.sptItem.Location = New System.Drawing.Point(0, 188)
        Me.sptItem.Name = "sptItem"
        Me.sptItem.ReorderTabsEnabled = True
        Me.sptItem.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptItem.SelectedTabIndex = 0
        Me.sptItem.Size = New System.Drawing.Size(1002, 482)
        Me.sptItem.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptItem.TabIndex = 2
        Me.sptItem.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabItem, Me.btnPQ, Me.btnPR, Me.btnPRID, Me.btnPBID, Me.btnSOID, Me.btnPOID, Me.btnSMP, Me.btnExcel, Me.btnTools})
        Me.sptItem.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Flat
        Me.sptItem.Text = "SuperTabControl2"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.Panel1)
        Me.SuperTabControlPanel3.Controls.Add(Me.JS_GridBar1)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(1002, 458)
        Me.SuperTabControlPanel3.TabIndex = 1
        Me.SuperTabControlPanel3.TabItem = Me.tabItem
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvDetail)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(972, 458)
        Me.Panel1.TabIndex = 2
        '
        'dgvDetail
        '
        Me.dgvDetail.AllowUserToAddRows = False
        Me.dgvDetail.AllowUserToDeleteRows = False
        Me.dgvDetail.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Linen
        Me.dgvDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDetail.AutoColumnsName = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvDetail.ControlAutoShow = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDetail.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvDetail.EnabledTop = True
        Me.dgvDetail.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.None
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
        Me.dgvDetail.Location = New System.Drawing.Point(57, 36)
        Me.dgvDetail.LockedEdit = True
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.RowHeadersWidth = 30
        Me.dgvDetail.ShowRowNumber = True
        Me.dgvDetail.Size = New System.Drawing.Size(79, 96)
        Me.dgvDetail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvDetail.SQLException = ""
        Me.dgvDetail.SQLNoRow = ""
        Me.dgvDetail.SQLOrder = ""
        Me.dgvDetail.SQLResult = ""
        Me.dgvDetail.SQLSelect = ""
        Me.dgvDetail.SQLWhere = ""
        Me.dgvDetail.TabIndex = 0
        '
        'JS_GridBar1
        '
        Me.JS_GridBar1.AddEnabled = True
        Me.JS_GridBar1.AddTooltip = "Tách dòng"
        Me.JS_GridBar1.AddVisible = True
        Me.JS_GridBar1.BackColor = System.Drawing.Color.Transparent
        Me.JS_GridBar1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GridBar1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_GridBar1.Copy1Enabled = True
        Me.JS_GridBar1.Copy1Tooltip = ""
        Me.JS_GridBar1.Copy1Visible = False
        Me.JS_GridBar1.Copy2Enabled = True
        Me.JS_GridBar1.Copy2Tooltip = ""
        Me.JS_GridBar1.Copy2Visible = False
        Me.JS_GridBar1.Data = Nothing
        Me.JS_GridBar1.DataGrid = Nothing
        Me.JS_GridBar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.JS_GridBar1.DownEnabled = True
        Me.JS_GridBar1.DownTooltip = "Dời dòng xuống dưới"
        Me.JS_GridBar1.DownVisible = True
        Me.JS_GridBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JS_GridBar1.Location = New System.Drawing.Point(972, 0)
        Me.JS_GridBar1.Name = "JS_GridBar1"
        Me.JS_GridBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_GridBar1.PKID = "RowID"
        Me.JS_GridBar1.RemoveEnabled = True
        Me.JS_GridBar1.RemoveTooltip = "Xóa dòng"
        Me.JS_GridBar1.RemoveVisible = True
        Me.JS_GridBar1.Size = New System.Drawing.Size(30, 458)
        Me.JS_GridBar1.TabIndex = 1
        Me.JS_GridBar1.UpEnabled = True
        Me.JS_GridBar1.UpTooltip = "Di chuyển dòng lên trên"
        Me.JS_GridBar1.UpVisible = True
        Me.JS_GridBar1.Value = CType(0, Byte)
        '
        'tabItem
        '
        Me.tabItem.AttachedControl = Me.SuperTabControlPanel3
        Me.tabItem.GlobalItem = False
        Me.tabItem.Name = "tabItem"
        Me.tabItem.Text = "Mặt Hàng"
        '
        'btnPQ
        '
        Me.btnPQ.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPQ.Image = My.Resources.Resources.Right
        Me.btnPQ.Name = "btnPQ"
        Me.btnPQ.Text = "6.Chọn Báo giá"
        Me.btnPQ.Tooltip = "Tìm và chọn để Đặt hàng theo Bảng báo giá của nhà cung cấp"
        '
        'btnPR
        '
        Me.btnPR.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPR.Image = My.Resources.Resources.Right
        Me.btnPR.Name = "btnPR"
        Me.btnPR.Text = "7.Chọn YCMH"
        Me.btnPR.Tooltip = "Tìm và chọn để Đặt hàng theo Yêu cầu mua hàng"
        '
        'btnPRID
        '
        Me.btnPRID.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPRID.Image = My.Resources.Resources.Add
        Me.btnPRID.Name = "btnPRID"
        Me.btnPRID.Text = "<u>B</u>. Đọc YCMH"
        Me.btnPRID.Tooltip = "Quét hoặc nhập số Barcode của Yêu cầu mua hàng"
        '
        'btnPBID
        '
        Me.btnPBID.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPBID.Image = My.Resources.Resources.Add
        Me.btnPBID.Name = "btnPBID"
        Me.btnPBID.Text = "8. Đọc KHNL"
        Me.btnPBID.Tooltip = "Đọc mã kế hoạch nguyên liệu"
        '
        'btnSOID
        '
        Me.btnSOID.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSOID.Image = My.Resources.Resources.Add
        Me.btnSOID.Name = "btnSOID"
        Me.btnSOID.Text = "<u>S</u>. Đọc SO"
        Me.btnSOID.Tooltip = "Đọc mã barcode Đơn hàng"
        '
        'btnPOID
        '
        Me.btnPOID.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPOID.Image = My.Resources.Resources.Right
        Me.btnPOID.Name = "btnPOID"
        Me.btnPOID.Text = "<u>P</u>.Đọc PO Tổng"
        '
        'btnSMP
        '
        Me.btnSMP.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSMP.Image = My.Resources.Resources.Right
        Me.btnSMP.Name = "btnSMP"
        Me.btnSMP.Text = "Đọc KHTK"
        Me.btnSMP.Tooltip = "Đọc Kế hoạch triển khai"
        '
        'btnExcel
        '
        Me.btnExcel.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnExcel.Image = My.Resources.Resources.Excel
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Text = "9.Nhận từ Excel"
        Me.btnExcel.Tooltip = "Import từ Excel"
        Me.btnExcel.Visible = False
        '
        'btnTools
        '
        Me.btnTools.AutoCollapseOnClick = False
        Me.btnTools.AutoExpandOnClick = True
        Me.btnTools.BeginGroup = True
        Me.btnTools.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnTools.Image = My.Resources.Resources.Tag
        Me.btnTools.Name = "btnTools"
        Me.btnTools.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnIVB, Me.btnDebt, Me.btnCFI, Me.btnDelZero, Me.btnPrice, Me.btnCB, Me.btnAllo})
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
        Me.btnDebt.Symbol = ChrW(&HF06E)
        Me.btnDebt.SymbolSize = 12.0!
        Me.btnDebt.Text = "Số dư công nợ"
        '
        'btnCFI
        '
        Me.btnCFI.BeginGroup = True
        Me.btnCFI.Name = "btnCFI"
        Me.btnCFI.Symbol = ChrW(&HF00B)
        Me.btnCFI.SymbolSize = 12.0!
        Me.btnCFI.Text = "Nhập nhanh mặt hàng"
        '
        'btnDelZero
        '
        Me.btnDelZero.Name = "btnDelZero"
        Me.btnDelZero.Symbol = ChrW(&HF05C)
        Me.btnDelZero.SymbolSize = 12.0!
        Me.btnDelZero.Text = "Xóa tất cả dòng Số lượng = 0"
        '
        'btnPrice
        '
        Me.btnPrice.Name = "btnPrice"
        Me.btnPrice.Symbol = ChrW(&HF029)
        Me.btnPrice.SymbolSize = 12.0!
        Me.btnPrice.Text = "Cập nhật Giá mua"
        '
        'btnCB
        '
        Me.btnCB.Name = "btnCB"
        Me.btnCB.Symbol = ChrW(&HF0A4)
        Me.btnCB.SymbolSize = 12.0!
        Me.btnCB.Text = "Chi đặt cọc (ứng trước)"
        '
        'btnAllo
        '
        Me.btnAllo.BeginGroup = True
        Me.btnAllo.Name = "btnAllo"
        Me.btnAllo.Symbol = ChrW(&HF055)
        Me.btnAllo.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAllo.SymbolSize = 12.0!
        Me.btnAllo.Text = "Xem/Sửa Tổng số lượng Mặt hàng"
        Me.btnAllo.Tooltip = "Nếu 1 mã hàng có nhiều dòng, tiện ích này cho phép nhập số tổng, và phần mềm tự t" & _
            "ính lại số lượng cho từng dòng"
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
        'tabDoc
        '
        '
        '
        '
        Me.tabDoc.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.tabDoc.ControlBox.MenuBox.Name = ""
        Me.tabDoc.ControlBox.Name = ""
        Me.tabDoc.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabDoc.ControlBox.MenuBox, Me.tabDoc.ControlBox.CloseBox})
        Me.tabDoc.Controls.Add(Me.SuperTabControlPanel4)
        Me.tabDoc.Controls.Add(Me.SuperTabControlPanel5)
        Me.tabDoc.Controls.Add(Me.SuperTabControlPanel6)
        Me.tabDoc.Dock = System.Windows.Forms.DockStyle.Top
        Me.tabDoc.ItemPadding.Left = 5
        Me.tabDoc.Location = New System.Drawing.Point(0, 0)
        Me.tabDoc.Name = "tabDoc"
        Me.tabDoc.ReorderTabsEnabled = True
        Me.tabDoc.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tabDoc.SelectedTabIndex = 0
        Me.tabDoc.Size = New System.Drawing.Size(1002, 183)
        Me.tabDoc.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.tabDoc.TabIndex = 0
        Me.tabDoc.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem4, Me.SuperTabItem5, Me.SuperTabItem6, Me.btnText, Me.lblPRID, Me.lblSOID, Me.lblPOID})
        Me.tabDoc.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Flat
        Me.tabDoc.Text = "SuperTabControl3"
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
        Me.JS_Panel1.Controls.Add(Me.cmbExecutorID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label10)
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
        Me.JS_Panel1.Value = CType(0, Byte)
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
        Me.cmbInvObjectID.SQLTableName = Nothing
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
        Me.txtSalemanName.Location = New System.Drawing.Point(398, 76)
        Me.txtSalemanName.LockedEdit = False
        Me.txtSalemanName.Name = "txtSalemanName"
        Me.txtSalemanName.PreventEnterBeep = True
        Me.txtSalemanName.Size = New System.Drawing.Size(297, 20)
        Me.txtSalemanName.TabIndex = 20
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
        Me.cmbExecutorID.Location = New System.Drawing.Point(115, 76)
        Me.cmbExecutorID.LockedEdit = True
        Me.cmbExecutorID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbExecutorID.Name = "cmbExecutorID"
        Me.cmbExecutorID.PreventEnterBeep = True
        Me.cmbExecutorID.RowHeadersVisible = True
        Me.cmbExecutorID.SelectedIndex = -1
        Me.cmbExecutorID.SelectedValue = ""
        Me.cmbExecutorID.Size = New System.Drawing.Size(120, 20)
        Me.cmbExecutorID.SQLSearchID = Nothing
        Me.cmbExecutorID.SQLTableName = Nothing
        Me.cmbExecutorID.SQLValueMember = Nothing
        Me.cmbExecutorID.TabIndex = 17
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 16
        Me.JS_Label10.Text = "NV triển khai PO:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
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
        Me.txtMemoEG.Location = New System.Drawing.Point(115, 120)
        Me.txtMemoEG.LockedEdit = True
        Me.txtMemoEG.MaxLength = 250
        Me.txtMemoEG.Name = "txtMemoEG"
        Me.txtMemoEG.PreventEnterBeep = True
        Me.txtMemoEG.Size = New System.Drawing.Size(580, 20)
        Me.txtMemoEG.TabIndex = 23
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
        Me.cmbBuymanID.Location = New System.Drawing.Point(322, 76)
        Me.cmbBuymanID.LockedEdit = True
        Me.cmbBuymanID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBuymanID.Name = "cmbBuymanID"
        Me.cmbBuymanID.PreventEnterBeep = True
        Me.cmbBuymanID.RowHeadersVisible = True
        Me.cmbBuymanID.SelectedIndex = -1
        Me.cmbBuymanID.SelectedValue = ""
        Me.cmbBuymanID.Size = New System.Drawing.Size(73, 20)
        Me.cmbBuymanID.SQLSearchID = Nothing
        Me.cmbBuymanID.SQLTableName = Nothing
        Me.cmbBuymanID.SQLValueMember = Nothing
        Me.cmbBuymanID.TabIndex = 19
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
        Me.cmbVenObjectID.SQLTableName = Nothing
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
        Me.JS_Label9.Location = New System.Drawing.Point(243, 76)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(76, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 18
        Me.JS_Label9.Text = "Nhân viên MH:"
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
        Me.JS_Label4.TabIndex = 10
        Me.JS_Label4.Text = "Mã NCC giao dịch:"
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
        Me.txtMemoVN.Location = New System.Drawing.Point(115, 98)
        Me.txtMemoVN.LockedEdit = True
        Me.txtMemoVN.MaxLength = 250
        Me.txtMemoVN.Name = "txtMemoVN"
        Me.txtMemoVN.PreventEnterBeep = True
        Me.txtMemoVN.Size = New System.Drawing.Size(580, 20)
        Me.txtMemoVN.TabIndex = 22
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
        Me.JS_Label3.TabIndex = 21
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
        Me.JS_Label1.Text = "Số đơn đặt hàng:"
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
        Me.JS_Panel2.Controls.Add(Me.chkIsParentPO)
        Me.JS_Panel2.Controls.Add(Me.nudiApp)
        Me.JS_Panel2.Controls.Add(Me.nudiStatus)
        Me.JS_Panel2.Controls.Add(Me.nudiPOType)
        Me.JS_Panel2.Controls.Add(Me.JS_Label13)
        Me.JS_Panel2.Controls.Add(Me.cmbContractID)
        Me.JS_Panel2.Controls.Add(Me.txtiAppName)
        Me.JS_Panel2.Controls.Add(Me.JS_Label12)
        Me.JS_Panel2.Controls.Add(Me.nudOrglRate)
        Me.JS_Panel2.Controls.Add(Me.cmbPaymentID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label11)
        Me.JS_Panel2.Controls.Add(Me.cmbOrglID)
        Me.JS_Panel2.Controls.Add(Me.txtiPOTypeName)
        Me.JS_Panel2.Controls.Add(Me.JS_Label8)
        Me.JS_Panel2.Controls.Add(Me.JS_Label7)
        Me.JS_Panel2.Controls.Add(Me.txtiStatusName)
        Me.JS_Panel2.Controls.Add(Me.JS_Label5)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.JS_Panel2.Location = New System.Drawing.Point(718, 5)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(279, 150)
        Me.JS_Panel2.TabIndex = 2
        Me.JS_Panel2.Value = CType(0, Byte)
        '
        'chkIsParentPO
        '
        Me.chkIsParentPO.AutoSize = True
        Me.chkIsParentPO.Location = New System.Drawing.Point(155, 121)
        Me.chkIsParentPO.LockedEdit = True
        Me.chkIsParentPO.Name = "chkIsParentPO"
        Me.chkIsParentPO.Size = New System.Drawing.Size(119, 18)
        Me.chkIsParentPO.TabIndex = 17
        Me.chkIsParentPO.TabStop = False
        Me.chkIsParentPO.Text = "Đơn đặt hàng Tổng"
        Me.chkIsParentPO.UseVisualStyleBackColor = True
        '
        'nudiApp
        '
        Me.nudiApp.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiApp.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiApp.Enabled = False
        Me.nudiApp.FocusColor = System.Drawing.Color.Yellow
        Me.nudiApp.Location = New System.Drawing.Point(102, 54)
        Me.nudiApp.LockedEdit = False
        Me.nudiApp.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudiApp.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiApp.Name = "nudiApp"
        Me.nudiApp.Size = New System.Drawing.Size(50, 20)
        Me.nudiApp.TabIndex = 7
        Me.nudiApp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiApp.ThousandsSeparator = True
        '
        'nudiStatus
        '
        Me.nudiStatus.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiStatus.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiStatus.Enabled = False
        Me.nudiStatus.FocusColor = System.Drawing.Color.Yellow
        Me.nudiStatus.Location = New System.Drawing.Point(102, 32)
        Me.nudiStatus.LockedEdit = False
        Me.nudiStatus.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudiStatus.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiStatus.Name = "nudiStatus"
        Me.nudiStatus.Size = New System.Drawing.Size(50, 20)
        Me.nudiStatus.TabIndex = 4
        Me.nudiStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiStatus.ThousandsSeparator = True
        '
        'nudiPOType
        '
        Me.nudiPOType.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiPOType.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiPOType.Enabled = False
        Me.nudiPOType.FocusColor = System.Drawing.Color.Yellow
        Me.nudiPOType.Location = New System.Drawing.Point(102, 10)
        Me.nudiPOType.LockedEdit = True
        Me.nudiPOType.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudiPOType.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiPOType.Name = "nudiPOType"
        Me.nudiPOType.Size = New System.Drawing.Size(50, 20)
        Me.nudiPOType.TabIndex = 1
        Me.nudiPOType.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiPOType.ThousandsSeparator = True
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
        Me.JS_Label13.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label13.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.TabIndex = 12
        Me.JS_Label13.Text = "Số hợp đồng:"
        Me.JS_Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label13.UseGradient = False
        '
        'cmbContractID
        '
        Me.cmbContractID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbContractID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbContractID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbContractID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbContractID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbContractID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbContractID.Border.Class = "TextBoxBorder"
        Me.cmbContractID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbContractID.Cached = Nothing
        Me.cmbContractID.CacheID = Nothing
        Me.cmbContractID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbContractID.ColumnHeadersVisible = True
        Me.cmbContractID.ColumnShow = CType(2, Byte)
        Me.cmbContractID.FillterVisible = False
        Me.cmbContractID.FocusHighlightEnabled = True
        Me.cmbContractID.iAllow = CType(0, Byte)
        Me.cmbContractID.iOption = CType(0, Byte)
        Me.cmbContractID.IsASCII = True
        Me.cmbContractID.IsEmbed = False
        Me.cmbContractID.IsUseSP = False
        Me.cmbContractID.Location = New System.Drawing.Point(102, 98)
        Me.cmbContractID.LockedEdit = True
        Me.cmbContractID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbContractID.Name = "cmbContractID"
        Me.cmbContractID.PreventEnterBeep = True
        Me.cmbContractID.RowHeadersVisible = True
        Me.cmbContractID.SelectedIndex = -1
        Me.cmbContractID.SelectedValue = ""
        Me.cmbContractID.Size = New System.Drawing.Size(165, 20)
        Me.cmbContractID.SQLSearchID = Nothing
        Me.cmbContractID.SQLTableName = Nothing
        Me.cmbContractID.SQLValueMember = Nothing
        Me.cmbContractID.TabIndex = 13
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
        Me.txtiAppName.Location = New System.Drawing.Point(155, 54)
        Me.txtiAppName.LockedEdit = False
        Me.txtiAppName.Name = "txtiAppName"
        Me.txtiAppName.PreventEnterBeep = True
        Me.txtiAppName.Size = New System.Drawing.Size(112, 20)
        Me.txtiAppName.TabIndex = 8
        '
        'JS_Label12
        '
        Me.JS_Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label12.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.ForeColor = System.Drawing.Color.White
        Me.JS_Label12.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label12.GradientRightToLeft = False
        Me.JS_Label12.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label12.Name = "JS_Label12"
        Me.JS_Label12.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label12.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.TabIndex = 6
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
        Me.nudOrglRate.Location = New System.Drawing.Point(155, 76)
        Me.nudOrglRate.LockedEdit = True
        Me.nudOrglRate.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudOrglRate.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudOrglRate.Name = "nudOrglRate"
        Me.nudOrglRate.Size = New System.Drawing.Size(112, 20)
        Me.nudOrglRate.TabIndex = 11
        Me.nudOrglRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudOrglRate.ThousandsSeparator = True
        '
        'cmbPaymentID
        '
        Me.cmbPaymentID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.cmbPaymentID.Location = New System.Drawing.Point(102, 120)
        Me.cmbPaymentID.LockedEdit = True
        Me.cmbPaymentID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPaymentID.Name = "cmbPaymentID"
        Me.cmbPaymentID.PreventEnterBeep = True
        Me.cmbPaymentID.RowHeadersVisible = True
        Me.cmbPaymentID.SelectedIndex = -1
        Me.cmbPaymentID.SelectedValue = ""
        Me.cmbPaymentID.Size = New System.Drawing.Size(50, 20)
        Me.cmbPaymentID.SQLSearchID = Nothing
        Me.cmbPaymentID.SQLTableName = Nothing
        Me.cmbPaymentID.SQLValueMember = Nothing
        Me.cmbPaymentID.TabIndex = 15
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 9
        Me.JS_Label11.Text = "Nguyên tệ:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
        '
        'cmbOrglID
        '
        Me.cmbOrglID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.cmbOrglID.Location = New System.Drawing.Point(102, 76)
        Me.cmbOrglID.LockedEdit = True
        Me.cmbOrglID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbOrglID.Name = "cmbOrglID"
        Me.cmbOrglID.PreventEnterBeep = True
        Me.cmbOrglID.RowHeadersVisible = True
        Me.cmbOrglID.SelectedIndex = -1
        Me.cmbOrglID.SelectedValue = ""
        Me.cmbOrglID.Size = New System.Drawing.Size(50, 20)
        Me.cmbOrglID.SQLSearchID = Nothing
        Me.cmbOrglID.SQLTableName = Nothing
        Me.cmbOrglID.SQLValueMember = Nothing
        Me.cmbOrglID.TabIndex = 10
        '
        'txtiPOTypeName
        '
        Me.txtiPOTypeName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtiPOTypeName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiPOTypeName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtiPOTypeName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiPOTypeName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiPOTypeName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiPOTypeName.Border.Class = "TextBoxBorder"
        Me.txtiPOTypeName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtiPOTypeName.Enabled = False
        Me.txtiPOTypeName.FocusHighlightEnabled = True
        Me.txtiPOTypeName.IsASCII = False
        Me.txtiPOTypeName.Location = New System.Drawing.Point(155, 10)
        Me.txtiPOTypeName.LockedEdit = False
        Me.txtiPOTypeName.Name = "txtiPOTypeName"
        Me.txtiPOTypeName.PreventEnterBeep = True
        Me.txtiPOTypeName.Size = New System.Drawing.Size(112, 20)
        Me.txtiPOTypeName.TabIndex = 2
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(12, 120)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 14
        Me.JS_Label8.Text = "Điều khoản TT:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 0
        Me.JS_Label7.Text = "Loại Đ.đặt hàng:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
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
        Me.txtiStatusName.Location = New System.Drawing.Point(155, 32)
        Me.txtiStatusName.LockedEdit = False
        Me.txtiStatusName.Name = "txtiStatusName"
        Me.txtiStatusName.PreventEnterBeep = True
        Me.txtiStatusName.Size = New System.Drawing.Size(112, 20)
        Me.txtiStatusName.TabIndex = 5
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 3
        Me.JS_Label5.Text = "Tình trạng PO:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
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
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        Me.SuperTabControlPanel5.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(1002, 160)
        Me.SuperTabControlPanel5.TabIndex = 0
        Me.SuperTabControlPanel5.TabItem = Me.SuperTabItem5
        '
        'JS_Panel3
        '
        Me.JS_Panel3.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel3.Controls.Add(Me.txtDevPayment)
        Me.JS_Panel3.Controls.Add(Me.JS_Label21)
        Me.JS_Panel3.Controls.Add(Me.cmbDevNationID)
        Me.JS_Panel3.Controls.Add(Me.JS_Label20)
        Me.JS_Panel3.Controls.Add(Me.txtDevReceiver)
        Me.JS_Panel3.Controls.Add(Me.JS_Label19)
        Me.JS_Panel3.Controls.Add(Me.txtDevShipper)
        Me.JS_Panel3.Controls.Add(Me.JS_Label18)
        Me.JS_Panel3.Controls.Add(Me.txtDevAddress)
        Me.JS_Panel3.Controls.Add(Me.JS_Label17)
        Me.JS_Panel3.Controls.Add(Me.txtDevSONumber)
        Me.JS_Panel3.Controls.Add(Me.JS_Label16)
        Me.JS_Panel3.Controls.Add(Me.cldDevSODate)
        Me.JS_Panel3.Controls.Add(Me.JS_Label15)
        Me.JS_Panel3.Controls.Add(Me.txtDevName)
        Me.JS_Panel3.Controls.Add(Me.JS_Label14)
        Me.JS_Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel3.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel3.Name = "JS_Panel3"
        Me.JS_Panel3.Size = New System.Drawing.Size(992, 150)
        Me.JS_Panel3.TabIndex = 0
        Me.JS_Panel3.Value = CType(0, Byte)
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
        Me.txtDevPayment.Location = New System.Drawing.Point(115, 120)
        Me.txtDevPayment.LockedEdit = True
        Me.txtDevPayment.MaxLength = 100
        Me.txtDevPayment.Name = "txtDevPayment"
        Me.txtDevPayment.PreventEnterBeep = True
        Me.txtDevPayment.Size = New System.Drawing.Size(533, 20)
        Me.txtDevPayment.TabIndex = 15
        '
        'JS_Label21
        '
        Me.JS_Label21.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.ForeColor = System.Drawing.Color.White
        Me.JS_Label21.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label21.GradientRightToLeft = False
        Me.JS_Label21.Location = New System.Drawing.Point(12, 120)
        Me.JS_Label21.Name = "JS_Label21"
        Me.JS_Label21.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label21.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.TabIndex = 14
        Me.JS_Label21.Text = "Đ.Kiện thanh toán:"
        Me.JS_Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label21.UseGradient = False
        '
        'cmbDevNationID
        '
        Me.cmbDevNationID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbDevNationID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDevNationID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbDevNationID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDevNationID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDevNationID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDevNationID.Border.Class = "TextBoxBorder"
        Me.cmbDevNationID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbDevNationID.Cached = Nothing
        Me.cmbDevNationID.CacheID = Nothing
        Me.cmbDevNationID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbDevNationID.ColumnHeadersVisible = True
        Me.cmbDevNationID.ColumnShow = CType(2, Byte)
        Me.cmbDevNationID.FillterVisible = False
        Me.cmbDevNationID.FocusHighlightEnabled = True
        Me.cmbDevNationID.iAllow = CType(0, Byte)
        Me.cmbDevNationID.iOption = CType(0, Byte)
        Me.cmbDevNationID.IsASCII = True
        Me.cmbDevNationID.IsEmbed = False
        Me.cmbDevNationID.IsUseSP = False
        Me.cmbDevNationID.Location = New System.Drawing.Point(528, 10)
        Me.cmbDevNationID.LockedEdit = True
        Me.cmbDevNationID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbDevNationID.Name = "cmbDevNationID"
        Me.cmbDevNationID.PreventEnterBeep = True
        Me.cmbDevNationID.RowHeadersVisible = True
        Me.cmbDevNationID.SelectedIndex = -1
        Me.cmbDevNationID.SelectedValue = ""
        Me.cmbDevNationID.Size = New System.Drawing.Size(120, 20)
        Me.cmbDevNationID.SQLSearchID = Nothing
        Me.cmbDevNationID.SQLTableName = Nothing
        Me.cmbDevNationID.SQLValueMember = Nothing
        Me.cmbDevNationID.TabIndex = 5
        '
        'JS_Label20
        '
        Me.JS_Label20.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.ForeColor = System.Drawing.Color.White
        Me.JS_Label20.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label20.GradientRightToLeft = False
        Me.JS_Label20.Location = New System.Drawing.Point(425, 10)
        Me.JS_Label20.Name = "JS_Label20"
        Me.JS_Label20.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label20.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.TabIndex = 4
        Me.JS_Label20.Text = "Nước xuất khẩu:"
        Me.JS_Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label20.UseGradient = False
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
        Me.txtDevReceiver.Location = New System.Drawing.Point(115, 98)
        Me.txtDevReceiver.LockedEdit = True
        Me.txtDevReceiver.MaxLength = 100
        Me.txtDevReceiver.Name = "txtDevReceiver"
        Me.txtDevReceiver.PreventEnterBeep = True
        Me.txtDevReceiver.Size = New System.Drawing.Size(533, 20)
        Me.txtDevReceiver.TabIndex = 13
        '
        'JS_Label19
        '
        Me.JS_Label19.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.ForeColor = System.Drawing.Color.White
        Me.JS_Label19.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label19.GradientRightToLeft = False
        Me.JS_Label19.Location = New System.Drawing.Point(12, 98)
        Me.JS_Label19.Name = "JS_Label19"
        Me.JS_Label19.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label19.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.TabIndex = 12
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
        Me.txtDevShipper.Location = New System.Drawing.Point(115, 76)
        Me.txtDevShipper.LockedEdit = True
        Me.txtDevShipper.MaxLength = 100
        Me.txtDevShipper.Name = "txtDevShipper"
        Me.txtDevShipper.PreventEnterBeep = True
        Me.txtDevShipper.Size = New System.Drawing.Size(533, 20)
        Me.txtDevShipper.TabIndex = 11
        '
        'JS_Label18
        '
        Me.JS_Label18.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.ForeColor = System.Drawing.Color.White
        Me.JS_Label18.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label18.GradientRightToLeft = False
        Me.JS_Label18.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label18.Name = "JS_Label18"
        Me.JS_Label18.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label18.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.TabIndex = 10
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
        Me.txtDevAddress.Location = New System.Drawing.Point(115, 54)
        Me.txtDevAddress.LockedEdit = True
        Me.txtDevAddress.MaxLength = 250
        Me.txtDevAddress.Name = "txtDevAddress"
        Me.txtDevAddress.PreventEnterBeep = True
        Me.txtDevAddress.Size = New System.Drawing.Size(533, 20)
        Me.txtDevAddress.TabIndex = 9
        '
        'JS_Label17
        '
        Me.JS_Label17.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.ForeColor = System.Drawing.Color.White
        Me.JS_Label17.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label17.GradientRightToLeft = False
        Me.JS_Label17.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label17.Name = "JS_Label17"
        Me.JS_Label17.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label17.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.TabIndex = 8
        Me.JS_Label17.Text = "Địa chỉ giao nhận:"
        Me.JS_Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label17.UseGradient = False
        '
        'txtDevSONumber
        '
        Me.txtDevSONumber.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtDevSONumber.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevSONumber.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDevSONumber.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevSONumber.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevSONumber.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevSONumber.Border.Class = "TextBoxBorder"
        Me.txtDevSONumber.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDevSONumber.FocusHighlightEnabled = True
        Me.txtDevSONumber.IsASCII = True
        Me.txtDevSONumber.Location = New System.Drawing.Point(115, 10)
        Me.txtDevSONumber.LockedEdit = True
        Me.txtDevSONumber.MaxLength = 100
        Me.txtDevSONumber.Name = "txtDevSONumber"
        Me.txtDevSONumber.PreventEnterBeep = True
        Me.txtDevSONumber.Size = New System.Drawing.Size(120, 20)
        Me.txtDevSONumber.TabIndex = 1
        '
        'JS_Label16
        '
        Me.JS_Label16.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.ForeColor = System.Drawing.Color.White
        Me.JS_Label16.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label16.GradientRightToLeft = False
        Me.JS_Label16.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label16.Name = "JS_Label16"
        Me.JS_Label16.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label16.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.TabIndex = 0
        Me.JS_Label16.Text = "Số SO nhà CC:"
        Me.JS_Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label16.UseGradient = False
        '
        'cldDevSODate
        '
        '
        '
        '
        Me.cldDevSODate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDevSODate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDevSODate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDevSODate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDevSODate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDevSODate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDevSODate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldDevSODate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldDevSODate.FocusHighlightEnabled = True
        Me.cldDevSODate.Format = "Short"
        Me.cldDevSODate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDevSODate.Location = New System.Drawing.Point(319, 10)
        Me.cldDevSODate.LockedEdit = True
        Me.cldDevSODate.Mask = "00/00/0000"
        Me.cldDevSODate.Name = "cldDevSODate"
        Me.cldDevSODate.Size = New System.Drawing.Size(100, 20)
        Me.cldDevSODate.TabIndex = 3
        Me.cldDevSODate.Text = "18072013"
        Me.cldDevSODate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label15
        '
        Me.JS_Label15.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.ForeColor = System.Drawing.Color.White
        Me.JS_Label15.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label15.GradientRightToLeft = False
        Me.JS_Label15.Location = New System.Drawing.Point(241, 10)
        Me.JS_Label15.Name = "JS_Label15"
        Me.JS_Label15.Size = New System.Drawing.Size(75, 20)
        Me.JS_Label15.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.TabIndex = 2
        Me.JS_Label15.Text = "Ngày SO:"
        Me.JS_Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label15.UseGradient = False
        '
        'txtDevName
        '
        Me.txtDevName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtDevName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDevName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevName.Border.Class = "TextBoxBorder"
        Me.txtDevName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDevName.FocusHighlightEnabled = True
        Me.txtDevName.IsASCII = False
        Me.txtDevName.Location = New System.Drawing.Point(115, 32)
        Me.txtDevName.LockedEdit = True
        Me.txtDevName.MaxLength = 250
        Me.txtDevName.Name = "txtDevName"
        Me.txtDevName.PreventEnterBeep = True
        Me.txtDevName.Size = New System.Drawing.Size(533, 20)
        Me.txtDevName.TabIndex = 7
        '
        'JS_Label14
        '
        Me.JS_Label14.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.ForeColor = System.Drawing.Color.White
        Me.JS_Label14.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label14.GradientRightToLeft = False
        Me.JS_Label14.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label14.Name = "JS_Label14"
        Me.JS_Label14.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label14.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.TabIndex = 6
        Me.JS_Label14.Text = "Đơn vị giao hàng:"
        Me.JS_Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label14.UseGradient = False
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
        Me.SuperTabControlPanel6.Controls.Add(Me.txtRemarks)
        Me.SuperTabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel6.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel6.Name = "SuperTabControlPanel6"
        Me.SuperTabControlPanel6.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel6.Size = New System.Drawing.Size(1002, 183)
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
        Me.txtRemarks.Size = New System.Drawing.Size(992, 173)
        Me.txtRemarks.TabIndex = 1
        '
        'SuperTabItem6
        '
        Me.SuperTabItem6.AttachedControl = Me.SuperTabControlPanel6
        Me.SuperTabItem6.GlobalItem = False
        Me.SuperTabItem6.Name = "SuperTabItem6"
        Me.SuperTabItem6.Text = "5.Thông tin khác"
        Me.SuperTabItem6.TextAlignment = DevComponents.DotNetBar.eItemAlignment.Near
        '
        'btnText
        '
        Me.btnText.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnText.Name = "btnText"
        Me.btnText.Symbol = ChrW(&HF0EC)
        Me.btnText.SymbolColor = System.Drawing.Color.OrangeRed
        Me.btnText.SymbolSize = 12.0!
        Me.btnText.Text = "Thông tin HĐ"
        Me.btnText.Tooltip = "Thông tin các điều khoản hợp đồng mua hàng"
        '
        'lblPRID
        '
        Me.lblPRID.Name = "lblPRID"
        Me.lblPRID.Stretch = True
        '
        'lblSOID
        '
        Me.lblSOID.Name = "lblSOID"
        Me.lblSOID.Stretch = True
        '
        'lblPOID
        '
        Me.lblPOID.Name = "lblPOID"
        Me.lblPOID.Stretch = True
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "2.Đơn đặt hàng"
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
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Linen
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvList.AutoColumnsName = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvList.ControlAutoShow = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle6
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
        'PI_frmPurchasingOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.tabList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "PI_frmPurchasingOrder"
        Me.Text = "Đơn đặt hàng - PO"
        CType(Me.tabList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabList.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.sptItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptItem.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDoc.ResumeLayout(False)
        Me.SuperTabControlPanel4.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel2.ResumeLayout(False)
        Me.JS_Panel2.PerformLayout()
        CType(Me.nudiApp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiPOType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOrglRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel5.ResumeLayout(False)
        Me.JS_Panel3.ResumeLayout(False)
        Me.SuperTabControlPanel6.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
