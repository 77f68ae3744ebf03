Partial Class IV_frmIERequired
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IV_frmIERequired))
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle()
        Label1 = New System.Windows.Forms.Label()
        sptList = New DevComponents.DotNetBar.SuperTabControl()
        SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        sptDetail = New DevComponents.DotNetBar.SuperTabControl()
        SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Panel1 = New System.Windows.Forms.Panel()
        dgvDetail = New Cyvotor.Libs.JS_GridX()
        SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem()
        btnSelect = New DevComponents.DotNetBar.ButtonItem()
        btnLoad = New DevComponents.DotNetBar.ButtonItem()
        btnTools = New DevComponents.DotNetBar.ButtonItem()
        btnIVB = New DevComponents.DotNetBar.ButtonItem()
        mnuDelZero = New DevComponents.DotNetBar.ButtonItem()
        btnAllo = New DevComponents.DotNetBar.ButtonItem()
        Label2 = New System.Windows.Forms.Label()
        sptMaster = New DevComponents.DotNetBar.SuperTabControl()
        SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        JS_Panel2 = New Cyvotor.Libs.JS_Panel()
        cmbExecutorID = New Cyvotor.Libs.JS_ComboEx()
        JS_Label10 = New Cyvotor.Libs.JS_Label()
        cmbIVTransID = New Cyvotor.Libs.JS_ComboEx()
        JS_Label8 = New Cyvotor.Libs.JS_Label()
        cmbRQTransID = New Cyvotor.Libs.JS_ComboEx()
        JS_Label7 = New Cyvotor.Libs.JS_Label()
        cmbProfileID = New Cyvotor.Libs.JS_ComboEx()
        JS_Label22 = New Cyvotor.Libs.JS_Label()
        JS_Label6 = New Cyvotor.Libs.JS_Label()
        cmbBranchID = New Cyvotor.Libs.JS_ComboEx()
        Label3 = New System.Windows.Forms.Label()
        JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        txtObjectName = New Cyvotor.Libs.JS_TextBox()
        txtDevReceiver = New Cyvotor.Libs.JS_TextBox()
        JS_Label19 = New Cyvotor.Libs.JS_Label()
        txtDevShipper = New Cyvotor.Libs.JS_TextBox()
        JS_Label18 = New Cyvotor.Libs.JS_Label()
        cldDocumentDate = New Cyvotor.Libs.JS_Date()
        JS_Label9 = New Cyvotor.Libs.JS_Label()
        JS_Label2 = New Cyvotor.Libs.JS_Label()
        cldExpectDate = New Cyvotor.Libs.JS_Date()
        txtMemoEG = New Cyvotor.Libs.JS_TextBox()
        cmbObjectID = New Cyvotor.Libs.JS_ComboEx()
        JS_Label4 = New Cyvotor.Libs.JS_Label()
        txtMemoVN = New Cyvotor.Libs.JS_TextBox()
        JS_Label3 = New Cyvotor.Libs.JS_Label()
        btnID = New Cyvotor.Libs.JS_Button()
        txtDocumentID = New Cyvotor.Libs.JS_TextBox()
        JS_Label1 = New Cyvotor.Libs.JS_Label()
        SuperTabItem4 = New DevComponents.DotNetBar.SuperTabItem()
        SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel()
        JS_Panel4 = New Cyvotor.Libs.JS_Panel()
        SuperTabItem6 = New DevComponents.DotNetBar.SuperTabItem()
        Machine = New DevComponents.DotNetBar.LabelItem()
        btnTruck = New DevComponents.DotNetBar.ButtonItem()
        SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        dgvList = New Cyvotor.Libs.JS_GridX()
        SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        lblMRowID = New DevComponents.DotNetBar.LabelItem()
        lblStampID = New DevComponents.DotNetBar.LabelItem()
        lblPMID = New DevComponents.DotNetBar.LabelItem()
        JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        CType(Me.sptList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptList.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.sptDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptDetail.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sptMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptMaster.SuspendLayout()
        Me.SuperTabControlPanel4.SuspendLayout()
        Me.JS_Panel2.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.SuperTabControlPanel6.SuspendLayout()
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
        'sptList
        Me.sptList.ControlBox.CloseBox.Name = ""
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
        Me.sptList.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2, Me.lblMRowID, Me.lblStampID, Me.lblPMID})
        Me.sptList.TabStyle = CType(6, DevComponents.DotNetBar.eSuperTabStyle)
        Me.sptList.Text = "SuperTabControl1"
        'SuperTabControlPanel2
        Me.SuperTabControlPanel2.Controls.Add(Me.sptDetail)
        Me.SuperTabControlPanel2.Controls.Add(Me.Label2)
        Me.SuperTabControlPanel2.Controls.Add(Me.sptMaster)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(1002, 670)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        'sptDetail
        Me.sptDetail.ControlBox.CloseBox.Name = ""
        Me.sptDetail.ControlBox.MenuBox.Name = ""
        Me.sptDetail.ControlBox.Name = ""
        Me.sptDetail.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.sptDetail.ControlBox.MenuBox, Me.sptDetail.ControlBox.CloseBox})
        Me.sptDetail.Controls.Add(Me.SuperTabControlPanel3)
        Me.sptDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sptDetail.ItemPadding.Left = 5
        Me.sptDetail.Location = New System.Drawing.Point(0, 170)
        Me.sptDetail.Name = "sptDetail"
        Me.sptDetail.ReorderTabsEnabled = True
        Me.sptDetail.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptDetail.SelectedTabIndex = 0
        Me.sptDetail.Size = New System.Drawing.Size(1002, 500)
        Me.sptDetail.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptDetail.TabIndex = 2
        Me.sptDetail.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem3, Me.btnSelect, Me.btnLoad, Me.btnTools})
        Me.sptDetail.TabStyle = CType(1, DevComponents.DotNetBar.eSuperTabStyle)
        Me.sptDetail.Text = "SuperTabControl2"
        'SuperTabControlPanel3
        Me.SuperTabControlPanel3.Controls.Add(Me.Panel1)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(1002, 476)
        Me.SuperTabControlPanel3.TabIndex = 1
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        'Panel1
        Me.Panel1.Controls.Add(Me.dgvDetail)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1002, 476)
        Me.Panel1.TabIndex = 3
        'dgvDetail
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
        Me.dgvDetail.IsHideZero = True
        Me.dgvDetail.IsMenu = True
        Me.dgvDetail.IsSearchBarEnable = True
        Me.dgvDetail.IsShow = False
        Me.dgvDetail.IsUseAdvMenu = False
        Me.dgvDetail.IsUsedID = True
        Me.dgvDetail.IsUseSearchBar = True
        Me.dgvDetail.IsUseSummaryBar = True
        Me.dgvDetail.Location = New System.Drawing.Point(52, 67)
        Me.dgvDetail.LockedEdit = True
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.RowHeadersWidth = 30
        Me.dgvDetail.ShowRowNumber = True
        Me.dgvDetail.Size = New System.Drawing.Size(187, 195)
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
        Me.SuperTabItem3.Text = "Mặt hàng"
        'btnSelect
        Me.btnSelect.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSelect.Image = Global.Cyvotor.IV.My.Resources.Resources.Tag
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Text = "<u>6.</u> Chọn C.Từ"
        'btnLoad
        Me.btnLoad.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLoad.Image = Global.Cyvotor.IV.My.Resources.Resources.Tag
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Text = "<u>7.</u> Đọc C.Từ"
        'btnTools
        Me.btnTools.AutoExpandOnClick = True
        Me.btnTools.BeginGroup = True
        Me.btnTools.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnTools.Image = Global.Cyvotor.IV.My.Resources.Resources.Tag
        Me.btnTools.Name = "btnTools"
        Me.btnTools.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnIVB, Me.mnuDelZero, Me.btnAllo})
        Me.btnTools.Text = "Tiện ích"
        'btnIVB
        Me.btnIVB.BeginGroup = True
        Me.btnIVB.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnIVB.Image = Global.Cyvotor.IV.My.Resources.Resources.Tag
        Me.btnIVB.Name = "btnIVB"
        Me.btnIVB.Text = "Kiểm tra tồn kho"
        'mnuDelZero
        Me.mnuDelZero.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.mnuDelZero.Image = Global.Cyvotor.IV.My.Resources.Resources.Add
        Me.mnuDelZero.Name = "mnuDelZero"
        Me.mnuDelZero.Text = "Xóa tất cả dòng Số lượng = 0"
        'btnAllo
        Me.btnAllo.Name = "btnAllo"
        Me.btnAllo.Symbol = "" & Global.Microsoft.VisualBasic.ChrW(61525)
        Me.btnAllo.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAllo.SymbolSize = 12.0!
        Me.btnAllo.Text = "Xem/Sửa Tổng số lượng Mặt hàng"
        Me.btnAllo.Tooltip = "Nếu 1 mã hàng có nhiều dòng, tiện ích này cho phép nhập số tổng, và phần mềm tự t" & _
            "ính lại số lượng cho từng dòng"
        'Label2
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(0, 165)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1002, 5)
        Me.Label2.TabIndex = 1
        'sptMaster
        Me.sptMaster.ControlBox.CloseBox.Name = ""
        Me.sptMaster.ControlBox.MenuBox.Name = ""
        Me.sptMaster.ControlBox.Name = ""
        Me.sptMaster.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.sptMaster.ControlBox.MenuBox, Me.sptMaster.ControlBox.CloseBox})
        Me.sptMaster.Controls.Add(Me.SuperTabControlPanel4)
        Me.sptMaster.Controls.Add(Me.SuperTabControlPanel6)
        Me.sptMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.sptMaster.ItemPadding.Left = 5
        Me.sptMaster.Location = New System.Drawing.Point(0, 0)
        Me.sptMaster.Name = "sptMaster"
        Me.sptMaster.ReorderTabsEnabled = True
        Me.sptMaster.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptMaster.SelectedTabIndex = 0
        Me.sptMaster.Size = New System.Drawing.Size(1002, 165)
        Me.sptMaster.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptMaster.TabIndex = 0
        Me.sptMaster.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem4, Me.SuperTabItem6, Me.Machine, Me.btnTruck})
        Me.sptMaster.TabStyle = CType(1, DevComponents.DotNetBar.eSuperTabStyle)
        Me.sptMaster.Text = "SuperTabControl3"
        'SuperTabControlPanel4
        Me.SuperTabControlPanel4.CanvasColor = System.Drawing.Color.SteelBlue
        Me.SuperTabControlPanel4.Controls.Add(Me.JS_Panel2)
        Me.SuperTabControlPanel4.Controls.Add(Me.Label3)
        Me.SuperTabControlPanel4.Controls.Add(Me.JS_Panel1)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(1002, 142)
        Me.SuperTabControlPanel4.TabIndex = 0
        Me.SuperTabControlPanel4.TabItem = Me.SuperTabItem4
        'JS_Panel2
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.cmbExecutorID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label10)
        Me.JS_Panel2.Controls.Add(Me.cmbIVTransID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label8)
        Me.JS_Panel2.Controls.Add(Me.cmbRQTransID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label7)
        Me.JS_Panel2.Controls.Add(Me.cmbProfileID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label22)
        Me.JS_Panel2.Controls.Add(Me.JS_Label6)
        Me.JS_Panel2.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel2.Location = New System.Drawing.Point(629, 5)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(368, 132)
        Me.JS_Panel2.TabIndex = 2
        Me.JS_Panel2.Value = 0
        'cmbExecutorID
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
        Me.cmbExecutorID.Location = New System.Drawing.Point(121, 54)
        Me.cmbExecutorID.LockedEdit = True
        Me.cmbExecutorID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbExecutorID.Name = "cmbExecutorID"
        Me.cmbExecutorID.PreventEnterBeep = True
        Me.cmbExecutorID.RowHeadersVisible = True
        Me.cmbExecutorID.SelectedIndex = -1
        Me.cmbExecutorID.SelectedValue = ""
        Me.cmbExecutorID.Size = New System.Drawing.Size(169, 20)
        Me.cmbExecutorID.SQLSearchID = Nothing
        Me.cmbExecutorID.SQLTableName = Nothing
        Me.cmbExecutorID.SQLValueMember = Nothing
        Me.cmbExecutorID.TabIndex = 5
        'JS_Label10
        Me.JS_Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(106, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 4
        Me.JS_Label10.Text = "Nhân viên thực hiện:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        'cmbIVTransID
        Me.cmbIVTransID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbIVTransID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbIVTransID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbIVTransID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbIVTransID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbIVTransID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbIVTransID.Border.Class = "TextBoxBorder"
        Me.cmbIVTransID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbIVTransID.Cached = Nothing
        Me.cmbIVTransID.CacheID = Nothing
        Me.cmbIVTransID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbIVTransID.ColumnHeadersVisible = True
        Me.cmbIVTransID.ColumnShow = CType(2, Byte)
        Me.cmbIVTransID.FillterVisible = False
        Me.cmbIVTransID.FocusHighlightEnabled = True
        Me.cmbIVTransID.iAllow = CType(0, Byte)
        Me.cmbIVTransID.iOption = CType(0, Byte)
        Me.cmbIVTransID.IsASCII = True
        Me.cmbIVTransID.IsEmbed = False
        Me.cmbIVTransID.IsUseSP = False
        Me.cmbIVTransID.Location = New System.Drawing.Point(191, 98)
        Me.cmbIVTransID.LockedEdit = True
        Me.cmbIVTransID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbIVTransID.Name = "cmbIVTransID"
        Me.cmbIVTransID.PreventEnterBeep = True
        Me.cmbIVTransID.RowHeadersVisible = True
        Me.cmbIVTransID.SelectedIndex = -1
        Me.cmbIVTransID.SelectedValue = ""
        Me.cmbIVTransID.Size = New System.Drawing.Size(99, 20)
        Me.cmbIVTransID.SQLSearchID = Nothing
        Me.cmbIVTransID.SQLTableName = Nothing
        Me.cmbIVTransID.SQLValueMember = Nothing
        Me.cmbIVTransID.TabIndex = 9
        'JS_Label8
        Me.JS_Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(12, 98)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(176, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 8
        Me.JS_Label8.Text = "Yêu cầu nhập/xuất đến nghiệp vụ:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        'cmbRQTransID
        Me.cmbRQTransID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRQTransID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbRQTransID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbRQTransID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbRQTransID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbRQTransID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbRQTransID.Border.Class = "TextBoxBorder"
        Me.cmbRQTransID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbRQTransID.Cached = Nothing
        Me.cmbRQTransID.CacheID = Nothing
        Me.cmbRQTransID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbRQTransID.ColumnHeadersVisible = True
        Me.cmbRQTransID.ColumnShow = CType(2, Byte)
        Me.cmbRQTransID.FillterVisible = False
        Me.cmbRQTransID.FocusHighlightEnabled = True
        Me.cmbRQTransID.iAllow = CType(0, Byte)
        Me.cmbRQTransID.iOption = CType(0, Byte)
        Me.cmbRQTransID.IsASCII = True
        Me.cmbRQTransID.IsEmbed = False
        Me.cmbRQTransID.IsUseSP = False
        Me.cmbRQTransID.Location = New System.Drawing.Point(191, 76)
        Me.cmbRQTransID.LockedEdit = True
        Me.cmbRQTransID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbRQTransID.Name = "cmbRQTransID"
        Me.cmbRQTransID.PreventEnterBeep = True
        Me.cmbRQTransID.RowHeadersVisible = True
        Me.cmbRQTransID.SelectedIndex = -1
        Me.cmbRQTransID.SelectedValue = ""
        Me.cmbRQTransID.Size = New System.Drawing.Size(99, 20)
        Me.cmbRQTransID.SQLSearchID = Nothing
        Me.cmbRQTransID.SQLTableName = Nothing
        Me.cmbRQTransID.SQLValueMember = Nothing
        Me.cmbRQTransID.TabIndex = 7
        'JS_Label7
        Me.JS_Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(176, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 6
        Me.JS_Label7.Text = "Yêu cầu nhập/xuất từ nghiệp vụ:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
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
        Me.cmbProfileID.Location = New System.Drawing.Point(240, 10)
        Me.cmbProfileID.LockedEdit = True
        Me.cmbProfileID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbProfileID.Name = "cmbProfileID"
        Me.cmbProfileID.PreventEnterBeep = True
        Me.cmbProfileID.RowHeadersVisible = True
        Me.cmbProfileID.SelectedIndex = -1
        Me.cmbProfileID.SelectedValue = ""
        Me.cmbProfileID.Size = New System.Drawing.Size(50, 20)
        Me.cmbProfileID.SQLSearchID = Nothing
        Me.cmbProfileID.SQLTableName = Nothing
        Me.cmbProfileID.SQLValueMember = Nothing
        Me.cmbProfileID.TabIndex = 3
        'JS_Label22
        Me.JS_Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label22.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.ForeColor = System.Drawing.Color.White
        Me.JS_Label22.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label22.GradientRightToLeft = False
        Me.JS_Label22.Location = New System.Drawing.Point(168, 10)
        Me.JS_Label22.Name = "JS_Label22"
        Me.JS_Label22.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label22.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.TabIndex = 2
        Me.JS_Label22.Text = "Mã cấu hình:"
        Me.JS_Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label22.UseGradient = False
        'JS_Label6
        Me.JS_Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 0
        Me.JS_Label6.Text = "Chi nhánh:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        'cmbBranchID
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
        Me.cmbBranchID.Location = New System.Drawing.Point(98, 10)
        Me.cmbBranchID.LockedEdit = True
        Me.cmbBranchID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.PreventEnterBeep = True
        Me.cmbBranchID.RowHeadersVisible = True
        Me.cmbBranchID.SelectedIndex = -1
        Me.cmbBranchID.SelectedValue = ""
        Me.cmbBranchID.Size = New System.Drawing.Size(64, 20)
        Me.cmbBranchID.SQLSearchID = Nothing
        Me.cmbBranchID.SQLTableName = Nothing
        Me.cmbBranchID.SQLValueMember = Nothing
        Me.cmbBranchID.TabIndex = 1
        'Label3
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(624, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(5, 132)
        Me.Label3.TabIndex = 1
        'JS_Panel1
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.txtObjectName)
        Me.JS_Panel1.Controls.Add(Me.txtDevReceiver)
        Me.JS_Panel1.Controls.Add(Me.JS_Label19)
        Me.JS_Panel1.Controls.Add(Me.txtDevShipper)
        Me.JS_Panel1.Controls.Add(Me.JS_Label18)
        Me.JS_Panel1.Controls.Add(Me.cldDocumentDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label9)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.cldExpectDate)
        Me.JS_Panel1.Controls.Add(Me.txtMemoEG)
        Me.JS_Panel1.Controls.Add(Me.cmbObjectID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.txtMemoVN)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.btnID)
        Me.JS_Panel1.Controls.Add(Me.txtDocumentID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.JS_Panel1.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(619, 132)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        'txtObjectName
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
        Me.txtObjectName.Location = New System.Drawing.Point(238, 32)
        Me.txtObjectName.LockedEdit = False
        Me.txtObjectName.MaxLength = 250
        Me.txtObjectName.Name = "txtObjectName"
        Me.txtObjectName.PreventEnterBeep = True
        Me.txtObjectName.Size = New System.Drawing.Size(368, 20)
        Me.txtObjectName.TabIndex = 9
        'txtDevReceiver
        Me.txtDevReceiver.BackColor = System.Drawing.SystemColors.Window
        Me.txtDevReceiver.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevReceiver.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDevReceiver.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevReceiver.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevReceiver.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevReceiver.Border.Class = "TextBoxBorder"
        Me.txtDevReceiver.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDevReceiver.FocusHighlightEnabled = True
        Me.txtDevReceiver.IsASCII = False
        Me.txtDevReceiver.Location = New System.Drawing.Point(411, 54)
        Me.txtDevReceiver.LockedEdit = True
        Me.txtDevReceiver.MaxLength = 100
        Me.txtDevReceiver.Name = "txtDevReceiver"
        Me.txtDevReceiver.PreventEnterBeep = True
        Me.txtDevReceiver.Size = New System.Drawing.Size(195, 20)
        Me.txtDevReceiver.TabIndex = 13
        'JS_Label19
        Me.JS_Label19.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.ForeColor = System.Drawing.Color.White
        Me.JS_Label19.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label19.GradientRightToLeft = False
        Me.JS_Label19.Location = New System.Drawing.Point(312, 54)
        Me.JS_Label19.Name = "JS_Label19"
        Me.JS_Label19.Size = New System.Drawing.Size(96, 20)
        Me.JS_Label19.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.TabIndex = 12
        Me.JS_Label19.Text = "Người nhận hàng:"
        Me.JS_Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label19.UseGradient = False
        'txtDevShipper
        Me.txtDevShipper.BackColor = System.Drawing.SystemColors.Window
        Me.txtDevShipper.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevShipper.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDevShipper.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevShipper.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevShipper.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevShipper.Border.Class = "TextBoxBorder"
        Me.txtDevShipper.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDevShipper.FocusHighlightEnabled = True
        Me.txtDevShipper.IsASCII = False
        Me.txtDevShipper.Location = New System.Drawing.Point(115, 54)
        Me.txtDevShipper.LockedEdit = True
        Me.txtDevShipper.MaxLength = 100
        Me.txtDevShipper.Name = "txtDevShipper"
        Me.txtDevShipper.PreventEnterBeep = True
        Me.txtDevShipper.Size = New System.Drawing.Size(195, 20)
        Me.txtDevShipper.TabIndex = 11
        'JS_Label18
        Me.JS_Label18.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.ForeColor = System.Drawing.Color.White
        Me.JS_Label18.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label18.GradientRightToLeft = False
        Me.JS_Label18.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label18.Name = "JS_Label18"
        Me.JS_Label18.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label18.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.TabIndex = 10
        Me.JS_Label18.Text = "Người giao hàng:"
        Me.JS_Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label18.UseGradient = False
        'cldDocumentDate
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
        Me.cldDocumentDate.Location = New System.Drawing.Point(326, 10)
        Me.cldDocumentDate.LockedEdit = True
        Me.cldDocumentDate.Mask = "00/00/0000"
        Me.cldDocumentDate.Name = "cldDocumentDate"
        Me.cldDocumentDate.Size = New System.Drawing.Size(96, 20)
        Me.cldDocumentDate.TabIndex = 4
        Me.cldDocumentDate.Text = "18072013"
        Me.cldDocumentDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        'JS_Label9
        Me.JS_Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(255, 10)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 3
        Me.JS_Label9.Text = "Ngày lập:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
        'JS_Label2
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(441, 10)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(83, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 5
        Me.JS_Label2.Text = "Ngày thực hiện:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        'cldExpectDate
        Me.cldExpectDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldExpectDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldExpectDate.FocusHighlightEnabled = True
        Me.cldExpectDate.Format = "Short"
        Me.cldExpectDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldExpectDate.Location = New System.Drawing.Point(526, 10)
        Me.cldExpectDate.LockedEdit = True
        Me.cldExpectDate.Mask = "00/00/0000"
        Me.cldExpectDate.Name = "cldExpectDate"
        Me.cldExpectDate.Size = New System.Drawing.Size(80, 20)
        Me.cldExpectDate.TabIndex = 6
        Me.cldExpectDate.Text = "18072013"
        Me.cldExpectDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        'txtMemoEG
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
        Me.txtMemoEG.Location = New System.Drawing.Point(115, 98)
        Me.txtMemoEG.LockedEdit = True
        Me.txtMemoEG.MaxLength = 250
        Me.txtMemoEG.Name = "txtMemoEG"
        Me.txtMemoEG.PreventEnterBeep = True
        Me.txtMemoEG.Size = New System.Drawing.Size(491, 20)
        Me.txtMemoEG.TabIndex = 16
        'cmbObjectID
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
        Me.cmbObjectID.SQLTableName = Nothing
        Me.cmbObjectID.SQLValueMember = Nothing
        Me.cmbObjectID.TabIndex = 8
        'JS_Label4
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.EndColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 7
        Me.JS_Label4.Text = "Đối tượng:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        'txtMemoVN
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
        Me.txtMemoVN.Location = New System.Drawing.Point(115, 76)
        Me.txtMemoVN.LockedEdit = True
        Me.txtMemoVN.MaxLength = 250
        Me.txtMemoVN.Name = "txtMemoVN"
        Me.txtMemoVN.PreventEnterBeep = True
        Me.txtMemoVN.Size = New System.Drawing.Size(491, 20)
        Me.txtMemoVN.TabIndex = 15
        'JS_Label3
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 14
        Me.JS_Label3.Text = "Diễn giải:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        'btnID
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
        'txtDocumentID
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
        'JS_Label1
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
        'SuperTabItem4
        Me.SuperTabItem4.AttachedControl = Me.SuperTabControlPanel4
        Me.SuperTabItem4.GlobalItem = False
        Me.SuperTabItem4.Name = "SuperTabItem4"
        Me.SuperTabItem4.Text = "3.Thông tin chung"
        'SuperTabControlPanel6
        Me.SuperTabControlPanel6.Controls.Add(Me.JS_Panel4)
        Me.SuperTabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel6.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel6.Name = "SuperTabControlPanel6"
        Me.SuperTabControlPanel6.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel6.Size = New System.Drawing.Size(1002, 142)
        Me.SuperTabControlPanel6.TabIndex = 0
        Me.SuperTabControlPanel6.TabItem = Me.SuperTabItem6
        'JS_Panel4
        Me.JS_Panel4.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel4.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel4.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel4.Name = "JS_Panel4"
        Me.JS_Panel4.Size = New System.Drawing.Size(992, 132)
        Me.JS_Panel4.TabIndex = 0
        Me.JS_Panel4.Value = 0
        'SuperTabItem6
        Me.SuperTabItem6.AttachedControl = Me.SuperTabControlPanel6
        Me.SuperTabItem6.GlobalItem = False
        Me.SuperTabItem6.Name = "SuperTabItem6"
        Me.SuperTabItem6.Text = "4.Thông tin khác"
        Me.SuperTabItem6.Visible = False
        'Machine
        Me.Machine.Name = "Machine"
        'btnTruck
        Me.btnTruck.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnTruck.ImagePaddingVertical = 0
        Me.btnTruck.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.btnTruck.Name = "btnTruck"
        Me.btnTruck.Symbol = "" & Global.Microsoft.VisualBasic.ChrW(61649)
        Me.btnTruck.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnTruck.SymbolSize = 14.0!
        Me.btnTruck.Text = "Xe giao nhận"
        'SuperTabItem2
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "2.Chi tiết"
        'SuperTabControlPanel1
        Me.SuperTabControlPanel1.Controls.Add(Me.dgvList)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(1002, 670)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        'dgvList
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Linen
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvList.AutoColumnsName = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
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
        'SuperTabItem1
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "1.Danh sách"
        'lblMRowID
        Me.lblMRowID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblMRowID.Name = "lblMRowID"
        Me.lblMRowID.Stretch = True
        Me.lblMRowID.Width = 10
        'lblStampID
        Me.lblStampID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblStampID.Name = "lblStampID"
        Me.lblStampID.Stretch = True
        Me.lblStampID.Width = 10
        'lblPMID
        Me.lblPMID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblPMID.Name = "lblPMID"
        Me.lblPMID.Stretch = True
        Me.lblPMID.Width = 10
        'JS_ActionBar1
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
        'IV_frmIERequired
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.sptList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "IV_frmIERequired"
        Me.Text = "Yêu cầu nhập/xuất kho"
        CType(Me.sptList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptList.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.sptDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptDetail.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sptMaster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptMaster.ResumeLayout(False)
        Me.SuperTabControlPanel4.ResumeLayout(False)
        Me.JS_Panel2.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.SuperTabControlPanel6.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
