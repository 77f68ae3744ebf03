Partial Class PI_frmPurchasingRequest
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PI_frmPurchasingRequest))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sptItem = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX()
        Me.JS_GridBar1 = New Cyvotor.Libs.JS_GridBar()
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvObj = New Cyvotor.Libs.JS_Grid()
        Me.SuperTabItem5 = New DevComponents.DotNetBar.SuperTabItem()
        Me.btnPB = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPBID = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSOID = New DevComponents.DotNetBar.ButtonItem()
        Me.btnExcel = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSMP = New DevComponents.DotNetBar.ButtonItem()
        Me.btnTools = New DevComponents.DotNetBar.ButtonItem()
        Me.btnIVB = New DevComponents.DotNetBar.ButtonItem()
        Me.btnDelZero = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCFI = New DevComponents.DotNetBar.ButtonItem()
        Me.btnAllo = New DevComponents.DotNetBar.ButtonItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuperTabControl2 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.txtProfileName = New Cyvotor.Libs.JS_TextBox()
        Me.cmbProfileID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label22 = New Cyvotor.Libs.JS_Label()
        Me.txtExecutorName = New Cyvotor.Libs.JS_TextBox()
        Me.cmbExecutorID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label()
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.txtMemoEG = New Cyvotor.Libs.JS_TextBox()
        Me.cmbBuymanID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label()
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
        Me.nudiPRType = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label13 = New Cyvotor.Libs.JS_Label()
        Me.cmbContractID = New Cyvotor.Libs.JS_ComboEx()
        Me.txtiAppName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label()
        Me.txtiPRTypeName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.txtiStatusName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.SuperTabItem4 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.JS_Panel4 = New Cyvotor.Libs.JS_Panel()
        Me.SuperTabItem6 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvList = New Cyvotor.Libs.JS_GridX()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.lblMRowID = New DevComponents.DotNetBar.LabelItem()
        Me.lblStampID = New DevComponents.DotNetBar.LabelItem()
        Me.lblSOID = New DevComponents.DotNetBar.LabelItem()
        Me.lblPBID = New DevComponents.DotNetBar.LabelItem()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.sptItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptItem.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel5.SuspendLayout()
        CType(Me.dgvObj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SuperTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl2.SuspendLayout()
        Me.SuperTabControlPanel4.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.JS_Panel2.SuspendLayout()
        CType(Me.nudiApp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiPRType, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2, Me.lblMRowID, Me.lblStampID, Me.lblSOID, Me.lblPBID})
        Me.SuperTabControl1.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.SuperTabControl1.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.sptItem)
        Me.SuperTabControlPanel2.Controls.Add(Me.Label2)
        Me.SuperTabControlPanel2.Controls.Add(Me.SuperTabControl2)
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
        Me.sptItem.Controls.Add(Me.SuperTabControlPanel5)
        Me.sptItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sptItem.ItemPadding.Left = 5
        Me.sptItem.Location = New System.Drawing.Point(0, 145)
        Me.sptItem.Name = "sptItem"
        Me.sptItem.ReorderTabsEnabled = True
        Me.sptItem.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptItem.SelectedTabIndex = 0
        Me.sptItem.Size = New System.Drawing.Size(1002, 525)
        Me.sptItem.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptItem.TabIndex = 2
        Me.sptItem.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem3, Me.SuperTabItem5, Me.btnPB, Me.btnPBID, Me.btnSOID, Me.btnExcel, Me.btnSMP, Me.btnTools})
        Me.sptItem.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.OneNote2007
        Me.sptItem.Text = "SuperTabControl2"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.Panel1)
        Me.SuperTabControlPanel3.Controls.Add(Me.JS_GridBar1)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(1002, 501)
        Me.SuperTabControlPanel3.TabIndex = 1
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvDetail)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(972, 501)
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDetail.ControlAutoShow = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDetail.DefaultCellStyle = DataGridViewCellStyle3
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
        Me.dgvDetail.Location = New System.Drawing.Point(11, 15)
        Me.dgvDetail.LockedEdit = True
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.RowHeadersWidth = 30
        Me.dgvDetail.ShowRowNumber = True
        Me.dgvDetail.Size = New System.Drawing.Size(130, 148)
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
        Me.JS_GridBar1.Size = New System.Drawing.Size(30, 501)
        Me.JS_GridBar1.TabIndex = 1
        Me.JS_GridBar1.UpEnabled = True
        Me.JS_GridBar1.UpTooltip = "Di chuyển dòng lên trên"
        Me.JS_GridBar1.UpVisible = True
        Me.JS_GridBar1.Value = CType(0, Byte)
        '
        'SuperTabItem3
        '
        Me.SuperTabItem3.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "5.Mặt Hàng"
        '
        'SuperTabControlPanel5
        '
        Me.SuperTabControlPanel5.Controls.Add(Me.dgvObj)
        Me.SuperTabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(1002, 525)
        Me.SuperTabControlPanel5.TabIndex = 0
        Me.SuperTabControlPanel5.TabItem = Me.SuperTabItem5
        '
        'dgvObj
        '
        Me.dgvObj.AllowUserToAddRows = False
        Me.dgvObj.AllowUserToDeleteRows = False
        Me.dgvObj.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Linen
        Me.dgvObj.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvObj.AutoColumnsName = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvObj.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvObj.ControlAutoShow = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvObj.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvObj.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvObj.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvObj.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvObj.IsFindAuto = True
        Me.dgvObj.IsHideZero = False
        Me.dgvObj.IsMenu = True
        Me.dgvObj.IsShow = False
        Me.dgvObj.IsUsedID = True
        Me.dgvObj.Location = New System.Drawing.Point(0, 0)
        Me.dgvObj.LockedEdit = True
        Me.dgvObj.Name = "dgvObj"
        Me.dgvObj.ShowRowNumber = True
        Me.dgvObj.Size = New System.Drawing.Size(1002, 525)
        Me.dgvObj.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvObj.TabIndex = 0
        '
        'SuperTabItem5
        '
        Me.SuperTabItem5.AttachedControl = Me.SuperTabControlPanel5
        Me.SuperTabItem5.GlobalItem = False
        Me.SuperTabItem5.Name = "SuperTabItem5"
        Me.SuperTabItem5.Text = "6.Nhà cung cấp"
        '
        'btnPB
        '
        Me.btnPB.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPB.Image = My.Resources.Resources.Right
        Me.btnPB.Name = "btnPB"
        Me.btnPB.Text = "7.Chọn KHNL"
        Me.btnPB.Tooltip = "Thừa hưởng dữ liệu từ Kế hoạch nguyên liệu"
        '
        'btnPBID
        '
        Me.btnPBID.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPBID.Image = My.Resources.Resources.Add
        Me.btnPBID.Name = "btnPBID"
        Me.btnPBID.Text = "<u>B</u>.Đọc KHNL"
        Me.btnPBID.Tooltip = "Nhập số kế hoạch NVL"
        '
        'btnSOID
        '
        Me.btnSOID.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSOID.Image = My.Resources.Resources.Add
        Me.btnSOID.Name = "btnSOID"
        Me.btnSOID.Text = "<u>S</u>. Đọc số SO"
        Me.btnSOID.Tooltip = "Đọc mã barcode Đơn hàng"
        '
        'btnExcel
        '
        Me.btnExcel.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnExcel.Image = My.Resources.Resources.Excel
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Text = "9.Nhận từ Excel"
        Me.btnExcel.Tooltip = "Nhập từ excel"
        Me.btnExcel.Visible = False
        '
        'btnSMP
        '
        Me.btnSMP.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSMP.Image = My.Resources.Resources.Right
        Me.btnSMP.Name = "btnSMP"
        Me.btnSMP.Text = "Đọc KHTK"
        Me.btnSMP.Tooltip = "Đọc Kế hoạch triển khai"
        '
        'btnTools
        '
        Me.btnTools.AutoCollapseOnClick = False
        Me.btnTools.AutoExpandOnClick = True
        Me.btnTools.BeginGroup = True
        Me.btnTools.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnTools.Image = My.Resources.Resources.Tag
        Me.btnTools.Name = "btnTools"
        Me.btnTools.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnIVB, Me.btnDelZero, Me.btnCFI, Me.btnAllo})
        Me.btnTools.Text = "Tiện ích"
        '
        'btnIVB
        '
        Me.btnIVB.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnIVB.Name = "btnIVB"
        Me.btnIVB.Symbol = ChrW(&HF06E)
        Me.btnIVB.SymbolSize = 12.0!
        Me.btnIVB.Text = "Kiểm tra tồn kho"
        '
        'btnDelZero
        '
        Me.btnDelZero.BeginGroup = True
        Me.btnDelZero.Name = "btnDelZero"
        Me.btnDelZero.Symbol = ChrW(&HF05C)
        Me.btnDelZero.SymbolSize = 12.0!
        Me.btnDelZero.Text = "Xóa tất cả dòng Số lượng = 0"
        '
        'btnCFI
        '
        Me.btnCFI.Name = "btnCFI"
        Me.btnCFI.Symbol = ChrW(&HF00B)
        Me.btnCFI.SymbolSize = 12.0!
        Me.btnCFI.Text = "Nhập nhanh mặt hàng"
        '
        'btnAllo
        '
        Me.btnAllo.Name = "btnAllo"
        Me.btnAllo.Symbol = ChrW(&HF055)
        Me.btnAllo.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAllo.SymbolSize = 12.0!
        Me.btnAllo.Text = "Xem/Sửa Tổng số lượng Mặt hàng"
        Me.btnAllo.Tooltip = "Nếu 1 mã hàng có nhiều dòng, tiện ích này cho phép nhập số tổng, và phần mềm tự " & _
    "tính lại số lượng cho từng dòng"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(0, 140)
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
        Me.SuperTabControl2.Controls.Add(Me.SuperTabControlPanel4)
        Me.SuperTabControl2.Controls.Add(Me.SuperTabControlPanel6)
        Me.SuperTabControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.SuperTabControl2.ItemPadding.Left = 5
        Me.SuperTabControl2.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControl2.Name = "SuperTabControl2"
        Me.SuperTabControl2.ReorderTabsEnabled = True
        Me.SuperTabControl2.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl2.SelectedTabIndex = 0
        Me.SuperTabControl2.Size = New System.Drawing.Size(1002, 140)
        Me.SuperTabControl2.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl2.TabIndex = 0
        Me.SuperTabControl2.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem4, Me.SuperTabItem6})
        Me.SuperTabControl2.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.OneNote2007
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
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(1002, 117)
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
        Me.JS_Panel1.Controls.Add(Me.txtExecutorName)
        Me.JS_Panel1.Controls.Add(Me.cmbExecutorID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label10)
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.txtMemoEG)
        Me.JS_Panel1.Controls.Add(Me.cmbBuymanID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label9)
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
        Me.JS_Panel1.Size = New System.Drawing.Size(708, 107)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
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
        'txtExecutorName
        '
        Me.txtExecutorName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExecutorName.BackColor = System.Drawing.SystemColors.Window
        Me.txtExecutorName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtExecutorName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtExecutorName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtExecutorName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtExecutorName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtExecutorName.Border.Class = "TextBoxBorder"
        Me.txtExecutorName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtExecutorName.Enabled = False
        Me.txtExecutorName.FocusHighlightEnabled = True
        Me.txtExecutorName.IsASCII = False
        Me.txtExecutorName.Location = New System.Drawing.Point(403, 33)
        Me.txtExecutorName.LockedEdit = False
        Me.txtExecutorName.Name = "txtExecutorName"
        Me.txtExecutorName.PreventEnterBeep = True
        Me.txtExecutorName.Size = New System.Drawing.Size(292, 20)
        Me.txtExecutorName.TabIndex = 14
        '
        'cmbExecutorID
        '
        Me.cmbExecutorID.BackColor = System.Drawing.SystemColors.Window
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
        Me.cmbExecutorID.Location = New System.Drawing.Point(317, 33)
        Me.cmbExecutorID.LockedEdit = True
        Me.cmbExecutorID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbExecutorID.Name = "cmbExecutorID"
        Me.cmbExecutorID.PreventEnterBeep = True
        Me.cmbExecutorID.RowHeadersVisible = True
        Me.cmbExecutorID.SelectedIndex = -1
        Me.cmbExecutorID.SelectedValue = ""
        Me.cmbExecutorID.Size = New System.Drawing.Size(80, 20)
        Me.cmbExecutorID.SQLSearchID = Nothing
        Me.cmbExecutorID.SQLTableName = Nothing
        Me.cmbExecutorID.SQLValueMember = Nothing
        Me.cmbExecutorID.TabIndex = 13
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(243, 32)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(71, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 12
        Me.JS_Label10.Text = "NV triển khai:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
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
        Me.txtMemoEG.TabIndex = 17
        '
        'cmbBuymanID
        '
        Me.cmbBuymanID.BackColor = System.Drawing.SystemColors.Window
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
        Me.cmbBuymanID.Location = New System.Drawing.Point(115, 32)
        Me.cmbBuymanID.LockedEdit = True
        Me.cmbBuymanID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBuymanID.Name = "cmbBuymanID"
        Me.cmbBuymanID.PreventEnterBeep = True
        Me.cmbBuymanID.RowHeadersVisible = True
        Me.cmbBuymanID.SelectedIndex = -1
        Me.cmbBuymanID.SelectedValue = ""
        Me.cmbBuymanID.Size = New System.Drawing.Size(120, 20)
        Me.cmbBuymanID.SQLSearchID = Nothing
        Me.cmbBuymanID.SQLTableName = Nothing
        Me.cmbBuymanID.SQLValueMember = Nothing
        Me.cmbBuymanID.TabIndex = 11
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 10
        Me.JS_Label9.Text = "Người yêu cầu MH:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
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
        Me.txtMemoVN.Location = New System.Drawing.Point(115, 54)
        Me.txtMemoVN.LockedEdit = True
        Me.txtMemoVN.MaxLength = 250
        Me.txtMemoVN.Name = "txtMemoVN"
        Me.txtMemoVN.PreventEnterBeep = True
        Me.txtMemoVN.Size = New System.Drawing.Size(580, 20)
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
        Me.cldDocumentDate.Location = New System.Drawing.Point(317, 10)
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
        Me.JS_Label2.Size = New System.Drawing.Size(71, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 3
        Me.JS_Label2.Text = "Ngày lập:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'btnID
        '
        Me.btnID.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnID.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btnID.Location = New System.Drawing.Point(217, 12)
        Me.btnID.LockedEdit = False
        Me.btnID.Name = "btnID"
        Me.btnID.Size = New System.Drawing.Size(16, 16)
        Me.btnID.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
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
        Me.JS_Label1.Text = "Số YC mua hàng:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Location = New System.Drawing.Point(713, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(5, 107)
        Me.Label3.TabIndex = 2
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.nudiApp)
        Me.JS_Panel2.Controls.Add(Me.nudiStatus)
        Me.JS_Panel2.Controls.Add(Me.nudiPRType)
        Me.JS_Panel2.Controls.Add(Me.JS_Label13)
        Me.JS_Panel2.Controls.Add(Me.cmbContractID)
        Me.JS_Panel2.Controls.Add(Me.txtiAppName)
        Me.JS_Panel2.Controls.Add(Me.JS_Label12)
        Me.JS_Panel2.Controls.Add(Me.txtiPRTypeName)
        Me.JS_Panel2.Controls.Add(Me.JS_Label7)
        Me.JS_Panel2.Controls.Add(Me.txtiStatusName)
        Me.JS_Panel2.Controls.Add(Me.JS_Label5)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.JS_Panel2.Location = New System.Drawing.Point(718, 5)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(279, 107)
        Me.JS_Panel2.TabIndex = 1
        Me.JS_Panel2.Value = 0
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
        'nudiPRType
        '
        Me.nudiPRType.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiPRType.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiPRType.Enabled = False
        Me.nudiPRType.FocusColor = System.Drawing.Color.Yellow
        Me.nudiPRType.Location = New System.Drawing.Point(102, 10)
        Me.nudiPRType.LockedEdit = True
        Me.nudiPRType.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudiPRType.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiPRType.Name = "nudiPRType"
        Me.nudiPRType.Size = New System.Drawing.Size(50, 20)
        Me.nudiPRType.TabIndex = 1
        Me.nudiPRType.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiPRType.ThousandsSeparator = True
        '
        'JS_Label13
        '
        Me.JS_Label13.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.ForeColor = System.Drawing.Color.White
        Me.JS_Label13.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label13.GradientRightToLeft = False
        Me.JS_Label13.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label13.Name = "JS_Label13"
        Me.JS_Label13.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label13.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.TabIndex = 9
        Me.JS_Label13.Text = "Số hợp đồng:"
        Me.JS_Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label13.UseGradient = False
        '
        'cmbContractID
        '
        Me.cmbContractID.BackColor = System.Drawing.SystemColors.Window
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
        Me.cmbContractID.Location = New System.Drawing.Point(102, 76)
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
        Me.cmbContractID.TabIndex = 10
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
        'txtiPRTypeName
        '
        Me.txtiPRTypeName.BackColor = System.Drawing.SystemColors.Window
        Me.txtiPRTypeName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiPRTypeName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtiPRTypeName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiPRTypeName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiPRTypeName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiPRTypeName.Border.Class = "TextBoxBorder"
        Me.txtiPRTypeName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtiPRTypeName.Enabled = False
        Me.txtiPRTypeName.FocusHighlightEnabled = True
        Me.txtiPRTypeName.IsASCII = False
        Me.txtiPRTypeName.Location = New System.Drawing.Point(155, 10)
        Me.txtiPRTypeName.LockedEdit = False
        Me.txtiPRTypeName.Name = "txtiPRTypeName"
        Me.txtiPRTypeName.PreventEnterBeep = True
        Me.txtiPRTypeName.Size = New System.Drawing.Size(112, 20)
        Me.txtiPRTypeName.TabIndex = 2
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
        Me.JS_Label7.Text = "Phân loại YCMH:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'txtiStatusName
        '
        Me.txtiStatusName.BackColor = System.Drawing.SystemColors.Window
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
        Me.JS_Label5.Text = "Tình trạng:"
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
        'SuperTabControlPanel6
        '
        Me.SuperTabControlPanel6.Controls.Add(Me.JS_Panel4)
        Me.SuperTabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel6.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel6.Name = "SuperTabControlPanel6"
        Me.SuperTabControlPanel6.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel6.Size = New System.Drawing.Size(1002, 140)
        Me.SuperTabControlPanel6.TabIndex = 0
        Me.SuperTabControlPanel6.TabItem = Me.SuperTabItem6
        '
        'JS_Panel4
        '
        Me.JS_Panel4.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel4.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel4.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel4.Name = "JS_Panel4"
        Me.JS_Panel4.Size = New System.Drawing.Size(992, 130)
        Me.JS_Panel4.TabIndex = 0
        Me.JS_Panel4.Value = 0
        '
        'SuperTabItem6
        '
        Me.SuperTabItem6.AttachedControl = Me.SuperTabControlPanel6
        Me.SuperTabItem6.GlobalItem = False
        Me.SuperTabItem6.Name = "SuperTabItem6"
        Me.SuperTabItem6.Text = "4.Thông tin khác"
        Me.SuperTabItem6.Visible = False
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "2.Yêu cầu MH"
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
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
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
        'lblPBID
        '
        Me.lblPBID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblPBID.Name = "lblPBID"
        Me.lblPBID.Stretch = True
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
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Left
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Right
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
        'PI_frmPurchasingRequest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.SuperTabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "PI_frmPurchasingRequest"
        Me.Text = "Yêu cầu mua hàng"
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.sptItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptItem.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel5.ResumeLayout(False)
        CType(Me.dgvObj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SuperTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl2.ResumeLayout(False)
        Me.SuperTabControlPanel4.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel2.ResumeLayout(False)
        CType(Me.nudiApp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiPRType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel6.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
