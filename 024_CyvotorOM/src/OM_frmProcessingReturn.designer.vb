Partial Class OM_frmProcessingReturn
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OM_frmProcessingReturn))
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle8 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle9 = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label1 = New System.Windows.Forms.Label
        Me.sptList = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.sptDetail = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvF = New Cyvotor.Libs.JS_GridX
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel7 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvM = New Cyvotor.Libs.JS_GridX
        Me.SuperTabItem7 = New DevComponents.DotNetBar.SuperTabItem
        Me.btnCalcM = New DevComponents.DotNetBar.ButtonItem
        Me.btnPM = New DevComponents.DotNetBar.ButtonItem
        Me.btnPMID = New DevComponents.DotNetBar.ButtonItem
        Me.btnTools = New DevComponents.DotNetBar.ButtonItem
        Me.btnIVB = New DevComponents.DotNetBar.ButtonItem
        Me.btnAlloF = New DevComponents.DotNetBar.ButtonItem
        Me.btnAlloM = New DevComponents.DotNetBar.ButtonItem
        Me.mnuDelZero = New DevComponents.DotNetBar.ButtonItem
        Me.Label2 = New System.Windows.Forms.Label
        Me.sptCommon = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.txtProfileName = New Cyvotor.Libs.JS_TextBox
        Me.cmbProfileID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label22 = New Cyvotor.Libs.JS_Label
        Me.txtObjectName = New Cyvotor.Libs.JS_TextBox
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label
        Me.txtMemoEG = New Cyvotor.Libs.JS_TextBox
        Me.cmbObjectID = New Cyvotor.Libs.JS_ComboEx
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
        Me.cmbDebtAcctID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label35 = New Cyvotor.Libs.JS_Label
        Me.txtiDataName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label
        Me.txtiAppName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label
        Me.txtiStatusName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label
        Me.SuperTabItem4 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel3 = New Cyvotor.Libs.JS_Panel
        Me.txtInvCode = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label
        Me.txtInvForm = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label
        Me.txtInvRemarks = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label29 = New Cyvotor.Libs.JS_Label
        Me.txtInvAddress = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label26 = New Cyvotor.Libs.JS_Label
        Me.txtTaxCode = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label25 = New Cyvotor.Libs.JS_Label
        Me.txtInvName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label24 = New Cyvotor.Libs.JS_Label
        Me.cldInvDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label
        Me.nudInvValue = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label30 = New Cyvotor.Libs.JS_Label
        Me.txtInvSeri = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label31 = New Cyvotor.Libs.JS_Label
        Me.SuperTabItem5 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel4 = New Cyvotor.Libs.JS_Panel
        Me.cmbVATAcctID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label36 = New Cyvotor.Libs.JS_Label
        Me.chkIsPost = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsNoneVAT = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsHadOV = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsFixedCostF = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsFixedCostM = New Cyvotor.Libs.JS_CheckBox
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
        Me.lblPMID = New DevComponents.DotNetBar.LabelItem
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvList = New Cyvotor.Libs.JS_GridX
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem
        Me.lblMRowID = New DevComponents.DotNetBar.LabelItem
        Me.lblStampID = New DevComponents.DotNetBar.LabelItem
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.lblIRSMRowID = New DevComponents.DotNetBar.LabelItem
        Me.btnIRS = New DevComponents.DotNetBar.ButtonItem
        CType(Me.sptList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptList.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.sptDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptDetail.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        CType(Me.dgvF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel7.SuspendLayout()
        CType(Me.dgvM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sptCommon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptCommon.SuspendLayout()
        Me.SuperTabControlPanel4.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.JS_Panel2.SuspendLayout()
        CType(Me.nudiApp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel5.SuspendLayout()
        Me.JS_Panel3.SuspendLayout()
        CType(Me.nudInvValue, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.sptList.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2, Me.lblMRowID, Me.lblStampID, Me.lblIRSMRowID})
        Me.sptList.TabStyle = CType(6, DevComponents.DotNetBar.eSuperTabStyle)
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
        Me.sptDetail.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem3, Me.SuperTabItem7, Me.btnCalcM, Me.btnPM, Me.btnPMID, Me.btnIRS, Me.btnTools})
        Me.sptDetail.TabStyle = CType(1, DevComponents.DotNetBar.eSuperTabStyle)
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.dgvF)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(1002, 502)
        Me.SuperTabControlPanel3.TabIndex = 1
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        '
        'dgvF
        '
        Me.dgvF.AllowUserToAddRows = False
        Me.dgvF.AllowUserToDeleteRows = False
        Me.dgvF.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Linen
        Me.dgvF.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvF.AutoColumnsName = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvF.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvF.ControlAutoShow = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvF.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvF.EnabledTop = True
        Me.dgvF.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvF.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvF.IsFindAuto = True
        Me.dgvF.IsHideZero = False
        Me.dgvF.IsMenu = True
        Me.dgvF.IsSearchBarEnable = True
        Me.dgvF.IsShow = False
        Me.dgvF.IsUseAdvMenu = False
        Me.dgvF.IsUsedID = False
        Me.dgvF.IsUseSearchBar = True
        Me.dgvF.IsUseSummaryBar = True
        Me.dgvF.Location = New System.Drawing.Point(0, 0)
        Me.dgvF.LockedEdit = True
        Me.dgvF.Name = "dgvF"
        Me.dgvF.RowHeadersWidth = 30
        Me.dgvF.ShowRowNumber = True
        Me.dgvF.Size = New System.Drawing.Size(1002, 502)
        Me.dgvF.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvF.SQLException = ""
        Me.dgvF.SQLNoRow = ""
        Me.dgvF.SQLOrder = ""
        Me.dgvF.SQLResult = ""
        Me.dgvF.SQLSelect = ""
        Me.dgvF.SQLWhere = ""
        Me.dgvF.TabIndex = 0
        '
        'SuperTabItem3
        '
        Me.SuperTabItem3.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "6.Sản phẩm"
        '
        'SuperTabControlPanel7
        '
        Me.SuperTabControlPanel7.Controls.Add(Me.dgvM)
        Me.SuperTabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel7.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel7.Name = "SuperTabControlPanel7"
        Me.SuperTabControlPanel7.Size = New System.Drawing.Size(1002, 526)
        Me.SuperTabControlPanel7.TabIndex = 0
        Me.SuperTabControlPanel7.TabItem = Me.SuperTabItem7
        '
        'dgvM
        '
        Me.dgvM.AllowUserToAddRows = False
        Me.dgvM.AllowUserToDeleteRows = False
        Me.dgvM.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Linen
        Me.dgvM.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvM.AutoColumnsName = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvM.ControlAutoShow = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvM.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvM.EnabledTop = True
        Me.dgvM.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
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
        Me.dgvM.Location = New System.Drawing.Point(0, 0)
        Me.dgvM.LockedEdit = True
        Me.dgvM.Name = "dgvM"
        Me.dgvM.RowHeadersWidth = 30
        Me.dgvM.ShowRowNumber = True
        Me.dgvM.Size = New System.Drawing.Size(1002, 526)
        Me.dgvM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvM.SQLException = ""
        Me.dgvM.SQLNoRow = ""
        Me.dgvM.SQLOrder = ""
        Me.dgvM.SQLResult = ""
        Me.dgvM.SQLSelect = ""
        Me.dgvM.SQLWhere = ""
        Me.dgvM.TabIndex = 0
        '
        'SuperTabItem7
        '
        Me.SuperTabItem7.AttachedControl = Me.SuperTabControlPanel7
        Me.SuperTabItem7.GlobalItem = False
        Me.SuperTabItem7.Name = "SuperTabItem7"
        Me.SuperTabItem7.Text = "7.Nguyên liệu"
        '
        'btnCalcM
        '
        Me.btnCalcM.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnCalcM.Image = My.Resources.Resources.Calc
        Me.btnCalcM.Name = "btnCalcM"
        Me.btnCalcM.Text = "8.Tính NVL"
        Me.btnCalcM.Tooltip = "Tính toán số lượng TP/BTP/NVL cần sản xuất, cần sử dụng"
        '
        'btnPM
        '
        Me.btnPM.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPM.Image = My.Resources.Resources.Right
        Me.btnPM.Name = "btnPM"
        Me.btnPM.Text = "9.Chọn LSX"
        Me.btnPM.Tooltip = "Tạo Kế hoạch sản xuất theo Đơn hàng"
        '
        'btnPMID
        '
        Me.btnPMID.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPMID.Image = My.Resources.Resources.Tag
        Me.btnPMID.Name = "btnPMID"
        Me.btnPMID.Text = "<u>B.</u> Đọc Barcode"
        '
        'btnTools
        '
        Me.btnTools.AutoExpandOnClick = True
        Me.btnTools.BeginGroup = True
        Me.btnTools.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnTools.Image = My.Resources.Resources.Tag
        Me.btnTools.Name = "btnTools"
        Me.btnTools.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnIVB, Me.btnAlloF, Me.btnAlloM, Me.mnuDelZero})
        Me.btnTools.Text = "Tiện ích"
        '
        'btnIVB
        '
        Me.btnIVB.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnIVB.Image = My.Resources.Resources.Tag
        Me.btnIVB.Name = "btnIVB"
        Me.btnIVB.Text = "Kiểm tra tồn kho"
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
        Me.sptCommon.Controls.Add(Me.SuperTabControlPanel5)
        Me.sptCommon.Controls.Add(Me.SuperTabControlPanel6)
        Me.sptCommon.Dock = System.Windows.Forms.DockStyle.Top
        Me.sptCommon.Location = New System.Drawing.Point(0, 0)
        Me.sptCommon.Name = "sptCommon"
        Me.sptCommon.ReorderTabsEnabled = True
        Me.sptCommon.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptCommon.SelectedTabIndex = 0
        Me.sptCommon.Size = New System.Drawing.Size(1002, 139)
        Me.sptCommon.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptCommon.TabIndex = 0
        Me.sptCommon.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem4, Me.SuperTabItem5, Me.SuperTabItem6, Me.lblPMID})
        Me.sptCommon.TabStyle = CType(1, DevComponents.DotNetBar.eSuperTabStyle)
        Me.sptCommon.Text = "SuperTabControl3"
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
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(1002, 116)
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
        Me.JS_Panel1.Size = New System.Drawing.Size(708, 106)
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
        Me.cmbProfileID.ShortcutsEnabled = False
        Me.cmbProfileID.Size = New System.Drawing.Size(62, 20)
        Me.cmbProfileID.SQLSearchID = Nothing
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
        Me.JS_Label4.Text = "Đối tượng GC:"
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
        Me.btnID.ColorTable = CType(8, DevComponents.DotNetBar.eButtonColor)
        Me.btnID.Location = New System.Drawing.Point(217, 12)
        Me.btnID.LockedEdit = False
        Me.btnID.Name = "btnID"
        Me.btnID.Size = New System.Drawing.Size(16, 16)
        Me.btnID.Style = CType(6, DevComponents.DotNetBar.eDotNetBarStyle)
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
        Me.Label3.Size = New System.Drawing.Size(5, 106)
        Me.Label3.TabIndex = 2
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.nudiApp)
        Me.JS_Panel2.Controls.Add(Me.nudiStatus)
        Me.JS_Panel2.Controls.Add(Me.nudiData)
        Me.JS_Panel2.Controls.Add(Me.cmbDebtAcctID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label35)
        Me.JS_Panel2.Controls.Add(Me.txtiDataName)
        Me.JS_Panel2.Controls.Add(Me.JS_Label7)
        Me.JS_Panel2.Controls.Add(Me.txtiAppName)
        Me.JS_Panel2.Controls.Add(Me.JS_Label12)
        Me.JS_Panel2.Controls.Add(Me.txtiStatusName)
        Me.JS_Panel2.Controls.Add(Me.JS_Label5)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.JS_Panel2.Location = New System.Drawing.Point(718, 5)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(279, 106)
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
        'nudiData
        '
        Me.nudiData.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiData.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiData.Enabled = False
        Me.nudiData.FocusColor = System.Drawing.Color.Yellow
        Me.nudiData.Location = New System.Drawing.Point(102, 10)
        Me.nudiData.LockedEdit = True
        Me.nudiData.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudiData.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiData.Name = "nudiData"
        Me.nudiData.Size = New System.Drawing.Size(50, 20)
        Me.nudiData.TabIndex = 1
        Me.nudiData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiData.ThousandsSeparator = True
        '
        'cmbDebtAcctID
        '
        Me.cmbDebtAcctID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.cmbDebtAcctID.Location = New System.Drawing.Point(155, 76)
        Me.cmbDebtAcctID.LockedEdit = True
        Me.cmbDebtAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbDebtAcctID.Name = "cmbDebtAcctID"
        Me.cmbDebtAcctID.PreventEnterBeep = True
        Me.cmbDebtAcctID.RowHeadersVisible = True
        Me.cmbDebtAcctID.SelectedIndex = -1
        Me.cmbDebtAcctID.SelectedValue = ""
        Me.cmbDebtAcctID.Size = New System.Drawing.Size(112, 20)
        Me.cmbDebtAcctID.SQLSearchID = Nothing
        Me.cmbDebtAcctID.SQLValueMember = Nothing
        Me.cmbDebtAcctID.TabIndex = 10
        '
        'JS_Label35
        '
        Me.JS_Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label35.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label35.ForeColor = System.Drawing.Color.White
        Me.JS_Label35.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label35.GradientRightToLeft = False
        Me.JS_Label35.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label35.Name = "JS_Label35"
        Me.JS_Label35.Size = New System.Drawing.Size(140, 20)
        Me.JS_Label35.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label35.TabIndex = 9
        Me.JS_Label35.Text = "Tài khoản công nợ g.công:"
        Me.JS_Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label35.UseGradient = False
        '
        'txtiDataName
        '
        Me.txtiDataName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.JS_Label7.Text = "Lớp dữ liệu:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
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
        Me.JS_Label5.Text = "Tình trạng PXK:"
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
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        Me.SuperTabControlPanel5.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(1002, 139)
        Me.SuperTabControlPanel5.TabIndex = 0
        Me.SuperTabControlPanel5.TabItem = Me.SuperTabItem5
        '
        'JS_Panel3
        '
        Me.JS_Panel3.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel3.Controls.Add(Me.txtInvCode)
        Me.JS_Panel3.Controls.Add(Me.JS_Label9)
        Me.JS_Panel3.Controls.Add(Me.txtInvForm)
        Me.JS_Panel3.Controls.Add(Me.JS_Label8)
        Me.JS_Panel3.Controls.Add(Me.txtInvRemarks)
        Me.JS_Panel3.Controls.Add(Me.JS_Label29)
        Me.JS_Panel3.Controls.Add(Me.txtInvAddress)
        Me.JS_Panel3.Controls.Add(Me.JS_Label26)
        Me.JS_Panel3.Controls.Add(Me.txtTaxCode)
        Me.JS_Panel3.Controls.Add(Me.JS_Label25)
        Me.JS_Panel3.Controls.Add(Me.txtInvName)
        Me.JS_Panel3.Controls.Add(Me.JS_Label24)
        Me.JS_Panel3.Controls.Add(Me.cldInvDate)
        Me.JS_Panel3.Controls.Add(Me.JS_Label10)
        Me.JS_Panel3.Controls.Add(Me.nudInvValue)
        Me.JS_Panel3.Controls.Add(Me.JS_Label30)
        Me.JS_Panel3.Controls.Add(Me.txtInvSeri)
        Me.JS_Panel3.Controls.Add(Me.JS_Label31)
        Me.JS_Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel3.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel3.Name = "JS_Panel3"
        Me.JS_Panel3.Size = New System.Drawing.Size(992, 129)
        Me.JS_Panel3.TabIndex = 0
        Me.JS_Panel3.Value = 0
        '
        'txtInvCode
        '
        Me.txtInvCode.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.txtInvCode.Location = New System.Drawing.Point(677, 32)
        Me.txtInvCode.LockedEdit = True
        Me.txtInvCode.MaxLength = 50
        Me.txtInvCode.Name = "txtInvCode"
        Me.txtInvCode.PreventEnterBeep = True
        Me.txtInvCode.Size = New System.Drawing.Size(100, 20)
        Me.txtInvCode.TabIndex = 11
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(587, 32)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 10
        Me.JS_Label9.Text = "Ký hiệu mẫu HĐ:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
        '
        'txtInvForm
        '
        Me.txtInvForm.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.txtInvForm.Location = New System.Drawing.Point(677, 9)
        Me.txtInvForm.LockedEdit = True
        Me.txtInvForm.MaxLength = 50
        Me.txtInvForm.Name = "txtInvForm"
        Me.txtInvForm.PreventEnterBeep = True
        Me.txtInvForm.Size = New System.Drawing.Size(100, 20)
        Me.txtInvForm.TabIndex = 9
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(587, 9)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 8
        Me.JS_Label8.Text = "Mẫu hóa đơn:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'txtInvRemarks
        '
        Me.txtInvRemarks.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtInvRemarks.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvRemarks.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvRemarks.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvRemarks.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvRemarks.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvRemarks.Border.Class = "TextBoxBorder"
        Me.txtInvRemarks.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvRemarks.FocusHighlightEnabled = True
        Me.txtInvRemarks.IsASCII = False
        Me.txtInvRemarks.Location = New System.Drawing.Point(115, 76)
        Me.txtInvRemarks.LockedEdit = True
        Me.txtInvRemarks.MaxLength = 250
        Me.txtInvRemarks.Name = "txtInvRemarks"
        Me.txtInvRemarks.PreventEnterBeep = True
        Me.txtInvRemarks.Size = New System.Drawing.Size(662, 20)
        Me.txtInvRemarks.TabIndex = 17
        '
        'JS_Label29
        '
        Me.JS_Label29.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label29.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label29.ForeColor = System.Drawing.Color.White
        Me.JS_Label29.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label29.GradientRightToLeft = False
        Me.JS_Label29.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label29.Name = "JS_Label29"
        Me.JS_Label29.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label29.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label29.TabIndex = 16
        Me.JS_Label29.Text = "Nội dung hóa đơn:"
        Me.JS_Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label29.UseGradient = False
        '
        'txtInvAddress
        '
        Me.txtInvAddress.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtInvAddress.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvAddress.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvAddress.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvAddress.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvAddress.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvAddress.Border.Class = "TextBoxBorder"
        Me.txtInvAddress.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvAddress.FocusHighlightEnabled = True
        Me.txtInvAddress.IsASCII = False
        Me.txtInvAddress.Location = New System.Drawing.Point(314, 54)
        Me.txtInvAddress.LockedEdit = True
        Me.txtInvAddress.MaxLength = 250
        Me.txtInvAddress.Name = "txtInvAddress"
        Me.txtInvAddress.PreventEnterBeep = True
        Me.txtInvAddress.Size = New System.Drawing.Size(463, 20)
        Me.txtInvAddress.TabIndex = 15
        '
        'JS_Label26
        '
        Me.JS_Label26.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.ForeColor = System.Drawing.Color.White
        Me.JS_Label26.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label26.GradientRightToLeft = False
        Me.JS_Label26.Location = New System.Drawing.Point(221, 54)
        Me.JS_Label26.Name = "JS_Label26"
        Me.JS_Label26.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label26.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.TabIndex = 14
        Me.JS_Label26.Text = "Địa chỉ:"
        Me.JS_Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label26.UseGradient = False
        '
        'txtTaxCode
        '
        Me.txtTaxCode.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtTaxCode.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTaxCode.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtTaxCode.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTaxCode.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTaxCode.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTaxCode.Border.Class = "TextBoxBorder"
        Me.txtTaxCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTaxCode.FocusHighlightEnabled = True
        Me.txtTaxCode.IsASCII = False
        Me.txtTaxCode.Location = New System.Drawing.Point(115, 54)
        Me.txtTaxCode.LockedEdit = True
        Me.txtTaxCode.MaxLength = 50
        Me.txtTaxCode.Name = "txtTaxCode"
        Me.txtTaxCode.PreventEnterBeep = True
        Me.txtTaxCode.Size = New System.Drawing.Size(100, 20)
        Me.txtTaxCode.TabIndex = 13
        '
        'JS_Label25
        '
        Me.JS_Label25.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.ForeColor = System.Drawing.Color.White
        Me.JS_Label25.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label25.GradientRightToLeft = False
        Me.JS_Label25.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label25.Name = "JS_Label25"
        Me.JS_Label25.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label25.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.TabIndex = 12
        Me.JS_Label25.Text = "Mã số thuế:"
        Me.JS_Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label25.UseGradient = False
        '
        'txtInvName
        '
        Me.txtInvName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtInvName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvName.Border.Class = "TextBoxBorder"
        Me.txtInvName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvName.FocusHighlightEnabled = True
        Me.txtInvName.IsASCII = False
        Me.txtInvName.Location = New System.Drawing.Point(115, 32)
        Me.txtInvName.LockedEdit = True
        Me.txtInvName.MaxLength = 250
        Me.txtInvName.Name = "txtInvName"
        Me.txtInvName.PreventEnterBeep = True
        Me.txtInvName.Size = New System.Drawing.Size(466, 20)
        Me.txtInvName.TabIndex = 7
        '
        'JS_Label24
        '
        Me.JS_Label24.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.ForeColor = System.Drawing.Color.White
        Me.JS_Label24.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label24.GradientRightToLeft = False
        Me.JS_Label24.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label24.Name = "JS_Label24"
        Me.JS_Label24.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label24.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.TabIndex = 6
        Me.JS_Label24.Text = "Đơn vị bán hàng:"
        Me.JS_Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label24.UseGradient = False
        '
        'cldInvDate
        '
        '
        '
        '
        Me.cldInvDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInvDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldInvDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInvDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInvDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInvDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldInvDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldInvDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldInvDate.FocusHighlightEnabled = True
        Me.cldInvDate.Format = "dd/MM/yyyy"
        Me.cldInvDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldInvDate.Location = New System.Drawing.Point(501, 9)
        Me.cldInvDate.LockedEdit = True
        Me.cldInvDate.Mask = "00/00/0000"
        Me.cldInvDate.Name = "cldInvDate"
        Me.cldInvDate.Size = New System.Drawing.Size(80, 20)
        Me.cldInvDate.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.cldInvDate.TabIndex = 5
        Me.cldInvDate.Text = "22072013"
        Me.cldInvDate.Value = New Date(2013, 7, 22, 0, 0, 0, 0)
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(420, 9)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(78, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 4
        Me.JS_Label10.Text = "Ngày hóa đơn:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        '
        'nudInvValue
        '
        Me.nudInvValue.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudInvValue.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudInvValue.FocusColor = System.Drawing.Color.Yellow
        Me.nudInvValue.Location = New System.Drawing.Point(314, 9)
        Me.nudInvValue.LockedEdit = True
        Me.nudInvValue.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudInvValue.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudInvValue.Name = "nudInvValue"
        Me.nudInvValue.Size = New System.Drawing.Size(100, 20)
        Me.nudInvValue.TabIndex = 3
        Me.nudInvValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudInvValue.ThousandsSeparator = True
        '
        'JS_Label30
        '
        Me.JS_Label30.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label30.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label30.ForeColor = System.Drawing.Color.White
        Me.JS_Label30.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label30.GradientRightToLeft = False
        Me.JS_Label30.Location = New System.Drawing.Point(221, 9)
        Me.JS_Label30.Name = "JS_Label30"
        Me.JS_Label30.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label30.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label30.TabIndex = 2
        Me.JS_Label30.Text = "Số hóa đơn:"
        Me.JS_Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label30.UseGradient = False
        '
        'txtInvSeri
        '
        Me.txtInvSeri.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.txtInvSeri.Location = New System.Drawing.Point(115, 10)
        Me.txtInvSeri.LockedEdit = True
        Me.txtInvSeri.MaxLength = 50
        Me.txtInvSeri.Name = "txtInvSeri"
        Me.txtInvSeri.PreventEnterBeep = True
        Me.txtInvSeri.Size = New System.Drawing.Size(100, 20)
        Me.txtInvSeri.TabIndex = 1
        '
        'JS_Label31
        '
        Me.JS_Label31.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label31.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label31.ForeColor = System.Drawing.Color.White
        Me.JS_Label31.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label31.GradientRightToLeft = False
        Me.JS_Label31.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label31.Name = "JS_Label31"
        Me.JS_Label31.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label31.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label31.TabIndex = 0
        Me.JS_Label31.Text = "Ký hiệu HĐ:"
        Me.JS_Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label31.UseGradient = False
        '
        'SuperTabItem5
        '
        Me.SuperTabItem5.AttachedControl = Me.SuperTabControlPanel5
        Me.SuperTabItem5.GlobalItem = False
        Me.SuperTabItem5.Name = "SuperTabItem5"
        Me.SuperTabItem5.Text = "4.Thông tin hóa đơn"
        '
        'SuperTabControlPanel6
        '
        Me.SuperTabControlPanel6.Controls.Add(Me.JS_Panel4)
        Me.SuperTabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel6.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel6.Name = "SuperTabControlPanel6"
        Me.SuperTabControlPanel6.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel6.Size = New System.Drawing.Size(1002, 139)
        Me.SuperTabControlPanel6.TabIndex = 0
        Me.SuperTabControlPanel6.TabItem = Me.SuperTabItem6
        '
        'JS_Panel4
        '
        Me.JS_Panel4.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel4.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel4.Controls.Add(Me.cmbVATAcctID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label36)
        Me.JS_Panel4.Controls.Add(Me.chkIsPost)
        Me.JS_Panel4.Controls.Add(Me.chkIsNoneVAT)
        Me.JS_Panel4.Controls.Add(Me.chkIsHadOV)
        Me.JS_Panel4.Controls.Add(Me.chkIsFixedCostF)
        Me.JS_Panel4.Controls.Add(Me.chkIsFixedCostM)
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
        Me.JS_Panel4.Size = New System.Drawing.Size(992, 129)
        Me.JS_Panel4.TabIndex = 0
        Me.JS_Panel4.Value = 0
        '
        'cmbVATAcctID
        '
        Me.cmbVATAcctID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.cmbVATAcctID.Location = New System.Drawing.Point(115, 10)
        Me.cmbVATAcctID.LockedEdit = True
        Me.cmbVATAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbVATAcctID.Name = "cmbVATAcctID"
        Me.cmbVATAcctID.PreventEnterBeep = True
        Me.cmbVATAcctID.RowHeadersVisible = True
        Me.cmbVATAcctID.SelectedIndex = -1
        Me.cmbVATAcctID.SelectedValue = ""
        Me.cmbVATAcctID.Size = New System.Drawing.Size(100, 20)
        Me.cmbVATAcctID.SQLSearchID = Nothing
        Me.cmbVATAcctID.SQLValueMember = Nothing
        Me.cmbVATAcctID.TabIndex = 1
        '
        'JS_Label36
        '
        Me.JS_Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label36.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label36.ForeColor = System.Drawing.Color.White
        Me.JS_Label36.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label36.GradientRightToLeft = False
        Me.JS_Label36.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label36.Name = "JS_Label36"
        Me.JS_Label36.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label36.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label36.TabIndex = 0
        Me.JS_Label36.Text = "T.K thuế GTGT:"
        Me.JS_Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label36.UseGradient = False
        '
        'chkIsPost
        '
        Me.chkIsPost.AutoSize = True
        Me.chkIsPost.Location = New System.Drawing.Point(440, 56)
        Me.chkIsPost.LockedEdit = True
        Me.chkIsPost.Name = "chkIsPost"
        Me.chkIsPost.Size = New System.Drawing.Size(153, 18)
        Me.chkIsPost.TabIndex = 18
        Me.chkIsPost.TabStop = False
        Me.chkIsPost.Text = "Hạch toán chi phí gia công"
        Me.chkIsPost.UseVisualStyleBackColor = True
        '
        'chkIsNoneVAT
        '
        Me.chkIsNoneVAT.AutoSize = True
        Me.chkIsNoneVAT.Enabled = False
        Me.chkIsNoneVAT.Location = New System.Drawing.Point(440, 12)
        Me.chkIsNoneVAT.LockedEdit = True
        Me.chkIsNoneVAT.Name = "chkIsNoneVAT"
        Me.chkIsNoneVAT.Size = New System.Drawing.Size(163, 18)
        Me.chkIsNoneVAT.TabIndex = 16
        Me.chkIsNoneVAT.TabStop = False
        Me.chkIsNoneVAT.Text = "Không hạch toán thuế GTGT"
        Me.chkIsNoneVAT.UseVisualStyleBackColor = True
        '
        'chkIsHadOV
        '
        Me.chkIsHadOV.AutoSize = True
        Me.chkIsHadOV.Enabled = False
        Me.chkIsHadOV.Location = New System.Drawing.Point(440, 34)
        Me.chkIsHadOV.LockedEdit = False
        Me.chkIsHadOV.Name = "chkIsHadOV"
        Me.chkIsHadOV.Size = New System.Drawing.Size(129, 18)
        Me.chkIsHadOV.TabIndex = 17
        Me.chkIsHadOV.TabStop = False
        Me.chkIsHadOV.Text = "Đã có hóa đơn GTGT"
        Me.chkIsHadOV.UseVisualStyleBackColor = True
        '
        'chkIsFixedCostF
        '
        Me.chkIsFixedCostF.AutoSize = True
        Me.chkIsFixedCostF.Enabled = False
        Me.chkIsFixedCostF.Location = New System.Drawing.Point(546, 77)
        Me.chkIsFixedCostF.LockedEdit = False
        Me.chkIsFixedCostF.Name = "chkIsFixedCostF"
        Me.chkIsFixedCostF.Size = New System.Drawing.Size(109, 18)
        Me.chkIsFixedCostF.TabIndex = 20
        Me.chkIsFixedCostF.TabStop = False
        Me.chkIsFixedCostF.Text = "Cố định giá thành"
        Me.chkIsFixedCostF.UseVisualStyleBackColor = True
        '
        'chkIsFixedCostM
        '
        Me.chkIsFixedCostM.AutoSize = True
        Me.chkIsFixedCostM.Location = New System.Drawing.Point(440, 77)
        Me.chkIsFixedCostM.LockedEdit = True
        Me.chkIsFixedCostM.Name = "chkIsFixedCostM"
        Me.chkIsFixedCostM.Size = New System.Drawing.Size(100, 18)
        Me.chkIsFixedCostM.TabIndex = 19
        Me.chkIsFixedCostM.TabStop = False
        Me.chkIsFixedCostM.Text = "Cố định giá vốn"
        Me.chkIsFixedCostM.UseVisualStyleBackColor = True
        '
        'cmbACode5ID
        '
        Me.cmbACode5ID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.cmbACode5ID.Location = New System.Drawing.Point(332, 76)
        Me.cmbACode5ID.LockedEdit = True
        Me.cmbACode5ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode5ID.Name = "cmbACode5ID"
        Me.cmbACode5ID.PreventEnterBeep = True
        Me.cmbACode5ID.RowHeadersVisible = True
        Me.cmbACode5ID.SelectedIndex = -1
        Me.cmbACode5ID.SelectedValue = ""
        Me.cmbACode5ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode5ID.SQLSearchID = Nothing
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
        Me.JS_Label40.Location = New System.Drawing.Point(229, 76)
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
        '
        '
        '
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
        Me.cmbACode4ID.Location = New System.Drawing.Point(332, 54)
        Me.cmbACode4ID.LockedEdit = True
        Me.cmbACode4ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode4ID.Name = "cmbACode4ID"
        Me.cmbACode4ID.PreventEnterBeep = True
        Me.cmbACode4ID.RowHeadersVisible = True
        Me.cmbACode4ID.SelectedIndex = -1
        Me.cmbACode4ID.SelectedValue = ""
        Me.cmbACode4ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode4ID.SQLSearchID = Nothing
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
        Me.JS_Label41.Location = New System.Drawing.Point(229, 54)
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
        '
        '
        '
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
        Me.cmbACode3ID.Location = New System.Drawing.Point(332, 32)
        Me.cmbACode3ID.LockedEdit = True
        Me.cmbACode3ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode3ID.Name = "cmbACode3ID"
        Me.cmbACode3ID.PreventEnterBeep = True
        Me.cmbACode3ID.RowHeadersVisible = True
        Me.cmbACode3ID.SelectedIndex = -1
        Me.cmbACode3ID.SelectedValue = ""
        Me.cmbACode3ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode3ID.SQLSearchID = Nothing
        Me.cmbACode3ID.SQLValueMember = Nothing
        Me.cmbACode3ID.TabIndex = 11
        '
        'JS_Label42
        '
        Me.JS_Label42.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label42.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label42.ForeColor = System.Drawing.Color.White
        Me.JS_Label42.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label42.GradientRightToLeft = False
        Me.JS_Label42.Location = New System.Drawing.Point(229, 32)
        Me.JS_Label42.Name = "JS_Label42"
        Me.JS_Label42.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label42.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label42.TabIndex = 10
        Me.JS_Label42.Text = "Mã phân tích 3:"
        Me.JS_Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label42.UseGradient = False
        '
        'cmbACode2ID
        '
        Me.cmbACode2ID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.cmbACode2ID.Location = New System.Drawing.Point(332, 10)
        Me.cmbACode2ID.LockedEdit = True
        Me.cmbACode2ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode2ID.Name = "cmbACode2ID"
        Me.cmbACode2ID.PreventEnterBeep = True
        Me.cmbACode2ID.RowHeadersVisible = True
        Me.cmbACode2ID.SelectedIndex = -1
        Me.cmbACode2ID.SelectedValue = ""
        Me.cmbACode2ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode2ID.SQLSearchID = Nothing
        Me.cmbACode2ID.SQLValueMember = Nothing
        Me.cmbACode2ID.TabIndex = 9
        '
        'JS_Label43
        '
        Me.JS_Label43.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label43.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label43.ForeColor = System.Drawing.Color.White
        Me.JS_Label43.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label43.GradientRightToLeft = False
        Me.JS_Label43.Location = New System.Drawing.Point(229, 10)
        Me.JS_Label43.Name = "JS_Label43"
        Me.JS_Label43.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label43.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label43.TabIndex = 8
        Me.JS_Label43.Text = "Mã phân tích 2:"
        Me.JS_Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label43.UseGradient = False
        '
        'cmbACode1ID
        '
        Me.cmbACode1ID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.cmbACode1ID.Location = New System.Drawing.Point(115, 76)
        Me.cmbACode1ID.LockedEdit = True
        Me.cmbACode1ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode1ID.Name = "cmbACode1ID"
        Me.cmbACode1ID.PreventEnterBeep = True
        Me.cmbACode1ID.RowHeadersVisible = True
        Me.cmbACode1ID.SelectedIndex = -1
        Me.cmbACode1ID.SelectedValue = ""
        Me.cmbACode1ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode1ID.SQLSearchID = Nothing
        Me.cmbACode1ID.SQLValueMember = Nothing
        Me.cmbACode1ID.TabIndex = 7
        '
        'JS_Label44
        '
        Me.JS_Label44.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label44.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label44.ForeColor = System.Drawing.Color.White
        Me.JS_Label44.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label44.GradientRightToLeft = False
        Me.JS_Label44.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label44.Name = "JS_Label44"
        Me.JS_Label44.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label44.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label44.TabIndex = 6
        Me.JS_Label44.Text = "Mã phân tích 1:"
        Me.JS_Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label44.UseGradient = False
        '
        'cmbCostID
        '
        Me.cmbCostID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.cmbCostID.Location = New System.Drawing.Point(115, 54)
        Me.cmbCostID.LockedEdit = True
        Me.cmbCostID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbCostID.Name = "cmbCostID"
        Me.cmbCostID.PreventEnterBeep = True
        Me.cmbCostID.RowHeadersVisible = True
        Me.cmbCostID.SelectedIndex = -1
        Me.cmbCostID.SelectedValue = ""
        Me.cmbCostID.Size = New System.Drawing.Size(100, 20)
        Me.cmbCostID.SQLSearchID = Nothing
        Me.cmbCostID.SQLValueMember = Nothing
        Me.cmbCostID.TabIndex = 5
        '
        'JS_Label39
        '
        Me.JS_Label39.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label39.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label39.ForeColor = System.Drawing.Color.White
        Me.JS_Label39.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label39.GradientRightToLeft = False
        Me.JS_Label39.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label39.Name = "JS_Label39"
        Me.JS_Label39.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label39.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label39.TabIndex = 4
        Me.JS_Label39.Text = "Khoản mục phí:"
        Me.JS_Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label39.UseGradient = False
        '
        'cmbJobID
        '
        Me.cmbJobID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.cmbJobID.Location = New System.Drawing.Point(115, 32)
        Me.cmbJobID.LockedEdit = True
        Me.cmbJobID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbJobID.Name = "cmbJobID"
        Me.cmbJobID.PreventEnterBeep = True
        Me.cmbJobID.RowHeadersVisible = True
        Me.cmbJobID.SelectedIndex = -1
        Me.cmbJobID.SelectedValue = ""
        Me.cmbJobID.Size = New System.Drawing.Size(100, 20)
        Me.cmbJobID.SQLSearchID = Nothing
        Me.cmbJobID.SQLValueMember = Nothing
        Me.cmbJobID.TabIndex = 3
        '
        'JS_Label37
        '
        Me.JS_Label37.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label37.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label37.ForeColor = System.Drawing.Color.White
        Me.JS_Label37.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label37.GradientRightToLeft = False
        Me.JS_Label37.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label37.Name = "JS_Label37"
        Me.JS_Label37.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label37.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label37.TabIndex = 2
        Me.JS_Label37.Text = "Trung tâm chi phí:"
        Me.JS_Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label37.UseGradient = False
        '
        'SuperTabItem6
        '
        Me.SuperTabItem6.AttachedControl = Me.SuperTabControlPanel6
        Me.SuperTabItem6.GlobalItem = False
        Me.SuperTabItem6.Name = "SuperTabItem6"
        Me.SuperTabItem6.Text = "5. Thông tin khác"
        '
        'lblPMID
        '
        Me.lblPMID.Name = "lblPMID"
        Me.lblPMID.Stretch = True
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "2.Phiếu trả lại hàng GC"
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
        'lblIRSMRowID
        '
        Me.lblIRSMRowID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblIRSMRowID.Name = "lblIRSMRowID"
        Me.lblIRSMRowID.Stretch = True
        Me.lblIRSMRowID.Width = 10
        '
        'btnIRS
        '
        Me.btnIRS.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnIRS.Image = My.Resources.Resources.Tag
        Me.btnIRS.Name = "btnIRS"
        Me.btnIRS.Text = "<u>V.</u> Đọc Yêu cầu XK"
        '
        'OM_frmProcessingReturn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.sptList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "OM_frmProcessingReturn"
        Me.Text = "Trả lại hàng gia công"
        CType(Me.sptList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptList.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.sptDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptDetail.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        CType(Me.dgvF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel7.ResumeLayout(False)
        CType(Me.dgvM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sptCommon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptCommon.ResumeLayout(False)
        Me.SuperTabControlPanel4.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel2.ResumeLayout(False)
        CType(Me.nudiApp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel5.ResumeLayout(False)
        Me.JS_Panel3.ResumeLayout(False)
        CType(Me.nudInvValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel6.ResumeLayout(False)
        Me.JS_Panel4.ResumeLayout(False)
        Me.JS_Panel4.PerformLayout()
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
