Partial Class AP_frmSetup
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AP_frmSetup))
        Me.Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.chkIsViewUM = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsPkgQty = New Cyvotor.Libs.JS_CheckBox()
        Me.txtFontName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label18 = New Cyvotor.Libs.JS_Label()
        Me.chkIsCached = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsSeri = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsLot = New Cyvotor.Libs.JS_CheckBox()
        Me.cmbOpenListID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label17 = New Cyvotor.Libs.JS_Label()
        Me.chkIsInvVAT = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsLocation = New Cyvotor.Libs.JS_CheckBox()
        Me.txtDepStyle = New Cyvotor.Libs.JS_TextBox()
        Me.cmbDepStyle = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label16 = New Cyvotor.Libs.JS_Label()
        Me.chkIsVolQty = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsItemSize = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsColor = New Cyvotor.Libs.JS_CheckBox()
        Me.txtCZID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label13 = New Cyvotor.Libs.JS_Label()
        Me.chkIsPrintDate = New Cyvotor.Libs.JS_CheckBox()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.JS_GroupBox3 = New Cyvotor.Libs.JS_GroupBox()
        Me.txtDecGroup = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label15 = New Cyvotor.Libs.JS_Label()
        Me.txtDecDecimal = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label14 = New Cyvotor.Libs.JS_Label()
        Me.nudDecPer = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label()
        Me.nudDecRate = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label()
        Me.nudDecPrice = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label()
        Me.nudDecQty = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label()
        Me.nudDecOrgl = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label()
        Me.nudDecBase = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.JS_GroupBox2 = New Cyvotor.Libs.JS_GroupBox()
        Me.cmbPeriodID2 = New Cyvotor.Libs.JS_ComboEx()
        Me.cmbPeriodID1 = New Cyvotor.Libs.JS_ComboEx()
        Me.cmbPeriodID = New Cyvotor.Libs.JS_ComboEx()
        Me.cmbPeriodID0 = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.JS_GroupBox1 = New Cyvotor.Libs.JS_GroupBox()
        Me.cmbiBranch = New Cyvotor.Libs.JS_ComboEx()
        Me.cmbBaseID = New Cyvotor.Libs.JS_ComboEx()
        Me.chkIsDualBook = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsFixedRate = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsDualLang = New Cyvotor.Libs.JS_CheckBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.JS_Label19 = New Cyvotor.Libs.JS_Label()
        Me.nudiApp = New Cyvotor.Libs.JS_NumericUpDown()
        Me.Panel1.SuspendLayout()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.JS_GroupBox3.SuspendLayout()
        CType(Me.nudDecPer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDecRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDecPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDecQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDecOrgl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDecBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_GroupBox2.SuspendLayout()
        Me.JS_GroupBox1.SuspendLayout()
        CType(Me.nudiApp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Controls.Add(Me.SuperTabControl1)
        Me.Panel1.Location = New System.Drawing.Point(69, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(8)
        Me.Panel1.Size = New System.Drawing.Size(480, 340)
        Me.Panel1.TabIndex = 0
        Me.Panel1.Value = CType(0, Short)
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddImage = CType(resources.GetObject("JS_ActionBar1.AddImage"), System.Drawing.Image)
        Me.JS_ActionBar1.AddText = "&Thêm"
        Me.JS_ActionBar1.AddVisible = False
        Me.JS_ActionBar1.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBar1.BarVisible = False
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
        Me.JS_ActionBar1.DelVisible = False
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
        Me.JS_ActionBar1.Location = New System.Drawing.Point(8, 306)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(464, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 1
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'SuperTabControl1
        '
        Me.SuperTabControl1.ControlBox.CloseBox.Name = ""
        Me.SuperTabControl1.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl1.ControlBox.Name = ""
        Me.SuperTabControl1.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl1.ControlBox.MenuBox, Me.SuperTabControl1.ControlBox.CloseBox})
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SuperTabControl1.Location = New System.Drawing.Point(8, 8)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.ReorderTabsEnabled = True
        Me.SuperTabControl1.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl1.SelectedTabIndex = 0
        Me.SuperTabControl1.Size = New System.Drawing.Size(464, 290)
        Me.SuperTabControl1.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl1.TabIndex = 0
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2})
        Me.SuperTabControl1.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.JS_Panel1)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(464, 267)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.nudiApp)
        Me.JS_Panel1.Controls.Add(Me.JS_Label19)
        Me.JS_Panel1.Controls.Add(Me.chkIsViewUM)
        Me.JS_Panel1.Controls.Add(Me.chkIsPkgQty)
        Me.JS_Panel1.Controls.Add(Me.txtFontName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label18)
        Me.JS_Panel1.Controls.Add(Me.chkIsCached)
        Me.JS_Panel1.Controls.Add(Me.chkIsSeri)
        Me.JS_Panel1.Controls.Add(Me.chkIsLot)
        Me.JS_Panel1.Controls.Add(Me.cmbOpenListID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label17)
        Me.JS_Panel1.Controls.Add(Me.chkIsInvVAT)
        Me.JS_Panel1.Controls.Add(Me.chkIsLocation)
        Me.JS_Panel1.Controls.Add(Me.txtDepStyle)
        Me.JS_Panel1.Controls.Add(Me.cmbDepStyle)
        Me.JS_Panel1.Controls.Add(Me.JS_Label16)
        Me.JS_Panel1.Controls.Add(Me.chkIsVolQty)
        Me.JS_Panel1.Controls.Add(Me.chkIsItemSize)
        Me.JS_Panel1.Controls.Add(Me.chkIsColor)
        Me.JS_Panel1.Controls.Add(Me.txtCZID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label13)
        Me.JS_Panel1.Controls.Add(Me.chkIsPrintDate)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(464, 267)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = CType(0, Short)
        '
        'chkIsViewUM
        '
        Me.chkIsViewUM.AutoSize = True
        Me.chkIsViewUM.Location = New System.Drawing.Point(12, 194)
        Me.chkIsViewUM.LockedEdit = True
        Me.chkIsViewUM.Name = "chkIsViewUM"
        Me.chkIsViewUM.Size = New System.Drawing.Size(128, 18)
        Me.chkIsViewUM.TabIndex = 17
        Me.chkIsViewUM.TabStop = False
        Me.chkIsViewUM.Text = "Ẩn cột Mã đơn vị tính"
        Me.chkIsViewUM.UseVisualStyleBackColor = True
        '
        'chkIsPkgQty
        '
        Me.chkIsPkgQty.AutoSize = True
        Me.chkIsPkgQty.Location = New System.Drawing.Point(12, 171)
        Me.chkIsPkgQty.LockedEdit = True
        Me.chkIsPkgQty.Name = "chkIsPkgQty"
        Me.chkIsPkgQty.Size = New System.Drawing.Size(187, 18)
        Me.chkIsPkgQty.TabIndex = 16
        Me.chkIsPkgQty.TabStop = False
        Me.chkIsPkgQty.Text = "Có hàng hóa quản lý 3 đơn vị tính"
        Me.chkIsPkgQty.UseVisualStyleBackColor = True
        '
        'txtFontName
        '
        Me.txtFontName.AutoCompleteCustomSource.AddRange(New String() {"Arial", "Tahoma"})
        Me.txtFontName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtFontName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtFontName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtFontName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFontName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtFontName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFontName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFontName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFontName.Border.Class = "TextBoxBorder"
        Me.txtFontName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFontName.FocusHighlightEnabled = True
        Me.txtFontName.IsASCII = True
        Me.txtFontName.Location = New System.Drawing.Point(374, 102)
        Me.txtFontName.LockedEdit = True
        Me.txtFontName.MaxLength = 32767
        Me.txtFontName.Name = "txtFontName"
        Me.txtFontName.PreventEnterBeep = True
        Me.txtFontName.Size = New System.Drawing.Size(71, 20)
        Me.txtFontName.TabIndex = 15
        '
        'JS_Label18
        '
        Me.JS_Label18.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.ForeColor = System.Drawing.Color.White
        Me.JS_Label18.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label18.GradientRightToLeft = False
        Me.JS_Label18.Location = New System.Drawing.Point(235, 102)
        Me.JS_Label18.Name = "JS_Label18"
        Me.JS_Label18.Size = New System.Drawing.Size(136, 20)
        Me.JS_Label18.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.TabIndex = 14
        Me.JS_Label18.Text = "Font sử dụng in báo cáo:"
        Me.JS_Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label18.UseGradient = False
        '
        'chkIsCached
        '
        Me.chkIsCached.AutoSize = True
        Me.chkIsCached.Location = New System.Drawing.Point(234, 149)
        Me.chkIsCached.LockedEdit = True
        Me.chkIsCached.Name = "chkIsCached"
        Me.chkIsCached.Size = New System.Drawing.Size(200, 18)
        Me.chkIsCached.TabIndex = 13
        Me.chkIsCached.TabStop = False
        Me.chkIsCached.Text = "Lưu cache danh mục lớn (nhiều mã)"
        Me.chkIsCached.UseVisualStyleBackColor = True
        '
        'chkIsSeri
        '
        Me.chkIsSeri.AutoSize = True
        Me.chkIsSeri.Location = New System.Drawing.Point(12, 125)
        Me.chkIsSeri.LockedEdit = True
        Me.chkIsSeri.Name = "chkIsSeri"
        Me.chkIsSeri.Size = New System.Drawing.Size(171, 18)
        Me.chkIsSeri.TabIndex = 5
        Me.chkIsSeri.TabStop = False
        Me.chkIsSeri.Text = "Có hàng hóa quản lý theo Seri"
        Me.chkIsSeri.UseVisualStyleBackColor = True
        '
        'chkIsLot
        '
        Me.chkIsLot.AutoSize = True
        Me.chkIsLot.Location = New System.Drawing.Point(12, 102)
        Me.chkIsLot.LockedEdit = True
        Me.chkIsLot.Name = "chkIsLot"
        Me.chkIsLot.Size = New System.Drawing.Size(164, 18)
        Me.chkIsLot.TabIndex = 4
        Me.chkIsLot.TabStop = False
        Me.chkIsLot.Text = "Có hàng hóa quản lý theo Lô"
        Me.chkIsLot.UseVisualStyleBackColor = True
        '
        'cmbOpenListID
        '
        Me.cmbOpenListID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbOpenListID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOpenListID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbOpenListID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOpenListID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOpenListID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOpenListID.Border.Class = "TextBoxBorder"
        Me.cmbOpenListID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbOpenListID.Cached = Nothing
        Me.cmbOpenListID.CacheID = Nothing
        Me.cmbOpenListID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbOpenListID.ColumnHeadersVisible = True
        Me.cmbOpenListID.ColumnShow = CType(2, Byte)
        Me.cmbOpenListID.FillterVisible = False
        Me.cmbOpenListID.FocusHighlightEnabled = True
        Me.cmbOpenListID.iAllow = CType(0, Byte)
        Me.cmbOpenListID.iOption = CType(0, Byte)
        Me.cmbOpenListID.IsASCII = True
        Me.cmbOpenListID.IsEmbed = False
        Me.cmbOpenListID.IsUseSP = False
        Me.cmbOpenListID.Location = New System.Drawing.Point(401, 124)
        Me.cmbOpenListID.LockedEdit = True
        Me.cmbOpenListID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbOpenListID.Name = "cmbOpenListID"
        Me.cmbOpenListID.PreventEnterBeep = True
        Me.cmbOpenListID.RowHeadersVisible = True
        Me.cmbOpenListID.SelectedIndex = -1
        Me.cmbOpenListID.SelectedValue = ""
        Me.cmbOpenListID.Size = New System.Drawing.Size(44, 20)
        Me.cmbOpenListID.SQLSearchID = Nothing
        Me.cmbOpenListID.SQLTableName = ""
        Me.cmbOpenListID.SQLValueMember = Nothing
        Me.cmbOpenListID.TabIndex = 11
        '
        'JS_Label17
        '
        Me.JS_Label17.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.ForeColor = System.Drawing.Color.White
        Me.JS_Label17.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label17.GradientRightToLeft = False
        Me.JS_Label17.Location = New System.Drawing.Point(235, 124)
        Me.JS_Label17.Name = "JS_Label17"
        Me.JS_Label17.Size = New System.Drawing.Size(164, 20)
        Me.JS_Label17.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.TabIndex = 10
        Me.JS_Label17.Text = "Load danh sách khi mở Form:"
        Me.JS_Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label17.UseGradient = False
        '
        'chkIsInvVAT
        '
        Me.chkIsInvVAT.AutoSize = True
        Me.chkIsInvVAT.Location = New System.Drawing.Point(234, 33)
        Me.chkIsInvVAT.LockedEdit = True
        Me.chkIsInvVAT.Name = "chkIsInvVAT"
        Me.chkIsInvVAT.Size = New System.Drawing.Size(180, 18)
        Me.chkIsInvVAT.TabIndex = 7
        Me.chkIsInvVAT.TabStop = False
        Me.chkIsInvVAT.Text = "Bắt buộc kê khai Hóa đơn GTGT"
        Me.chkIsInvVAT.UseVisualStyleBackColor = True
        '
        'chkIsLocation
        '
        Me.chkIsLocation.AutoSize = True
        Me.chkIsLocation.Location = New System.Drawing.Point(12, 79)
        Me.chkIsLocation.LockedEdit = True
        Me.chkIsLocation.Name = "chkIsLocation"
        Me.chkIsLocation.Size = New System.Drawing.Size(148, 18)
        Me.chkIsLocation.TabIndex = 3
        Me.chkIsLocation.TabStop = False
        Me.chkIsLocation.Text = "Có Kho quản lý theo Vị trí"
        Me.chkIsLocation.UseVisualStyleBackColor = True
        '
        'txtDepStyle
        '
        Me.txtDepStyle.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtDepStyle.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDepStyle.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDepStyle.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDepStyle.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDepStyle.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDepStyle.Border.Class = "TextBoxBorder"
        Me.txtDepStyle.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDepStyle.Enabled = False
        Me.txtDepStyle.FocusHighlightEnabled = True
        Me.txtDepStyle.IsASCII = True
        Me.txtDepStyle.Location = New System.Drawing.Point(225, 237)
        Me.txtDepStyle.LockedEdit = False
        Me.txtDepStyle.Name = "txtDepStyle"
        Me.txtDepStyle.PreventEnterBeep = True
        Me.txtDepStyle.Size = New System.Drawing.Size(227, 20)
        Me.txtDepStyle.TabIndex = 12
        '
        'cmbDepStyle
        '
        Me.cmbDepStyle.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbDepStyle.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDepStyle.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbDepStyle.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDepStyle.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDepStyle.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDepStyle.Border.Class = "TextBoxBorder"
        Me.cmbDepStyle.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbDepStyle.Cached = Nothing
        Me.cmbDepStyle.CacheID = Nothing
        Me.cmbDepStyle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbDepStyle.ColumnHeadersVisible = True
        Me.cmbDepStyle.ColumnShow = CType(2, Byte)
        Me.cmbDepStyle.FillterVisible = False
        Me.cmbDepStyle.FocusHighlightEnabled = True
        Me.cmbDepStyle.iAllow = CType(0, Byte)
        Me.cmbDepStyle.iOption = CType(0, Byte)
        Me.cmbDepStyle.IsASCII = True
        Me.cmbDepStyle.IsEmbed = False
        Me.cmbDepStyle.IsUseSP = False
        Me.cmbDepStyle.Location = New System.Drawing.Point(151, 237)
        Me.cmbDepStyle.LockedEdit = True
        Me.cmbDepStyle.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbDepStyle.Name = "cmbDepStyle"
        Me.cmbDepStyle.PreventEnterBeep = True
        Me.cmbDepStyle.RowHeadersVisible = True
        Me.cmbDepStyle.SelectedIndex = -1
        Me.cmbDepStyle.SelectedValue = ""
        Me.cmbDepStyle.Size = New System.Drawing.Size(71, 20)
        Me.cmbDepStyle.SQLSearchID = Nothing
        Me.cmbDepStyle.SQLTableName = ""
        Me.cmbDepStyle.SQLValueMember = Nothing
        Me.cmbDepStyle.TabIndex = 11
        '
        'JS_Label16
        '
        Me.JS_Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label16.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.ForeColor = System.Drawing.Color.White
        Me.JS_Label16.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label16.GradientRightToLeft = False
        Me.JS_Label16.Location = New System.Drawing.Point(12, 237)
        Me.JS_Label16.Name = "JS_Label16"
        Me.JS_Label16.Size = New System.Drawing.Size(136, 20)
        Me.JS_Label16.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.TabIndex = 10
        Me.JS_Label16.Text = "Cách tính khấu hao TSCĐ:"
        Me.JS_Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label16.UseGradient = False
        '
        'chkIsVolQty
        '
        Me.chkIsVolQty.AutoSize = True
        Me.chkIsVolQty.Location = New System.Drawing.Point(12, 148)
        Me.chkIsVolQty.LockedEdit = True
        Me.chkIsVolQty.Name = "chkIsVolQty"
        Me.chkIsVolQty.Size = New System.Drawing.Size(187, 18)
        Me.chkIsVolQty.TabIndex = 6
        Me.chkIsVolQty.TabStop = False
        Me.chkIsVolQty.Text = "Có hàng hóa quản lý 2 đơn vị tính"
        Me.chkIsVolQty.UseVisualStyleBackColor = True
        '
        'chkIsItemSize
        '
        Me.chkIsItemSize.AutoSize = True
        Me.chkIsItemSize.Location = New System.Drawing.Point(12, 56)
        Me.chkIsItemSize.LockedEdit = True
        Me.chkIsItemSize.Name = "chkIsItemSize"
        Me.chkIsItemSize.Size = New System.Drawing.Size(173, 18)
        Me.chkIsItemSize.TabIndex = 2
        Me.chkIsItemSize.TabStop = False
        Me.chkIsItemSize.Text = "Có hàng hóa quản lý theo Size"
        Me.chkIsItemSize.UseVisualStyleBackColor = True
        '
        'chkIsColor
        '
        Me.chkIsColor.AutoSize = True
        Me.chkIsColor.Location = New System.Drawing.Point(12, 33)
        Me.chkIsColor.LockedEdit = True
        Me.chkIsColor.Name = "chkIsColor"
        Me.chkIsColor.Size = New System.Drawing.Size(172, 18)
        Me.chkIsColor.TabIndex = 1
        Me.chkIsColor.TabStop = False
        Me.chkIsColor.Text = "Có hàng hóa quản lý theo Màu"
        Me.chkIsColor.UseVisualStyleBackColor = True
        '
        'txtCZID
        '
        Me.txtCZID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtCZID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCZID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtCZID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCZID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCZID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCZID.Border.Class = "TextBoxBorder"
        Me.txtCZID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCZID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCZID.FocusHighlightEnabled = True
        Me.txtCZID.IsASCII = True
        Me.txtCZID.Location = New System.Drawing.Point(374, 80)
        Me.txtCZID.LockedEdit = True
        Me.txtCZID.MaxLength = 3
        Me.txtCZID.Name = "txtCZID"
        Me.txtCZID.PreventEnterBeep = True
        Me.txtCZID.Size = New System.Drawing.Size(71, 20)
        Me.txtCZID.TabIndex = 9
        '
        'JS_Label13
        '
        Me.JS_Label13.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.ForeColor = System.Drawing.Color.White
        Me.JS_Label13.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label13.GradientRightToLeft = False
        Me.JS_Label13.Location = New System.Drawing.Point(235, 80)
        Me.JS_Label13.Name = "JS_Label13"
        Me.JS_Label13.Size = New System.Drawing.Size(136, 20)
        Me.JS_Label13.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.TabIndex = 8
        Me.JS_Label13.Text = "Mã báo cáo thiết kế riêng:"
        Me.JS_Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label13.UseGradient = False
        '
        'chkIsPrintDate
        '
        Me.chkIsPrintDate.AutoSize = True
        Me.chkIsPrintDate.Location = New System.Drawing.Point(12, 10)
        Me.chkIsPrintDate.LockedEdit = True
        Me.chkIsPrintDate.Name = "chkIsPrintDate"
        Me.chkIsPrintDate.Size = New System.Drawing.Size(183, 18)
        Me.chkIsPrintDate.TabIndex = 0
        Me.chkIsPrintDate.TabStop = False
        Me.chkIsPrintDate.Text = "Hiển thị ngày, giờ in trên báo cáo"
        Me.chkIsPrintDate.UseVisualStyleBackColor = True
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "Thông tin khác"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.Panel2)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(464, 267)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.JS_GroupBox3)
        Me.Panel2.Controls.Add(Me.JS_GroupBox2)
        Me.Panel2.Controls.Add(Me.JS_GroupBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(464, 267)
        Me.Panel2.TabIndex = 0
        '
        'JS_GroupBox3
        '
        Me.JS_GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox3.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox3.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox3.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.None
        Me.JS_GroupBox3.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox3.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox3.BorderThickness = 1.0!
        Me.JS_GroupBox3.BorderTitle = False
        Me.JS_GroupBox3.Controls.Add(Me.txtDecGroup)
        Me.JS_GroupBox3.Controls.Add(Me.JS_Label15)
        Me.JS_GroupBox3.Controls.Add(Me.txtDecDecimal)
        Me.JS_GroupBox3.Controls.Add(Me.JS_Label14)
        Me.JS_GroupBox3.Controls.Add(Me.nudDecPer)
        Me.JS_GroupBox3.Controls.Add(Me.JS_Label12)
        Me.JS_GroupBox3.Controls.Add(Me.nudDecRate)
        Me.JS_GroupBox3.Controls.Add(Me.JS_Label11)
        Me.JS_GroupBox3.Controls.Add(Me.nudDecPrice)
        Me.JS_GroupBox3.Controls.Add(Me.JS_Label10)
        Me.JS_GroupBox3.Controls.Add(Me.nudDecQty)
        Me.JS_GroupBox3.Controls.Add(Me.JS_Label9)
        Me.JS_GroupBox3.Controls.Add(Me.nudDecOrgl)
        Me.JS_GroupBox3.Controls.Add(Me.JS_Label8)
        Me.JS_GroupBox3.Controls.Add(Me.nudDecBase)
        Me.JS_GroupBox3.Controls.Add(Me.JS_Label7)
        Me.JS_GroupBox3.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox3.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox3.Location = New System.Drawing.Point(0, 149)
        Me.JS_GroupBox3.Name = "JS_GroupBox3"
        Me.JS_GroupBox3.PaintGroupBox = True
        Me.JS_GroupBox3.RoundCorners = 3
        Me.JS_GroupBox3.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox3.ShadowControl = False
        Me.JS_GroupBox3.ShadowThickness = 3
        Me.JS_GroupBox3.Size = New System.Drawing.Size(464, 117)
        Me.JS_GroupBox3.TabIndex = 2
        Me.JS_GroupBox3.TabStop = False
        Me.JS_GroupBox3.Text = "Quy định số lẻ"
        Me.JS_GroupBox3.Value = CType(0, Byte)
        '
        'txtDecGroup
        '
        Me.txtDecGroup.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtDecGroup.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDecGroup.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDecGroup.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDecGroup.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDecGroup.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDecGroup.Border.Class = "TextBoxBorder"
        Me.txtDecGroup.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDecGroup.FocusHighlightEnabled = True
        Me.txtDecGroup.IsASCII = True
        Me.txtDecGroup.Location = New System.Drawing.Point(361, 86)
        Me.txtDecGroup.LockedEdit = True
        Me.txtDecGroup.MaxLength = 1
        Me.txtDecGroup.Name = "txtDecGroup"
        Me.txtDecGroup.PreventEnterBeep = True
        Me.txtDecGroup.Size = New System.Drawing.Size(71, 20)
        Me.txtDecGroup.TabIndex = 15
        '
        'JS_Label15
        '
        Me.JS_Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label15.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.ForeColor = System.Drawing.Color.White
        Me.JS_Label15.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label15.GradientRightToLeft = False
        Me.JS_Label15.Location = New System.Drawing.Point(239, 86)
        Me.JS_Label15.Name = "JS_Label15"
        Me.JS_Label15.Size = New System.Drawing.Size(120, 20)
        Me.JS_Label15.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.TabIndex = 14
        Me.JS_Label15.Text = "Dấu ngăn hàng nghìn:"
        Me.JS_Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label15.UseGradient = False
        '
        'txtDecDecimal
        '
        Me.txtDecDecimal.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtDecDecimal.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDecDecimal.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDecDecimal.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDecDecimal.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDecDecimal.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDecDecimal.Border.Class = "TextBoxBorder"
        Me.txtDecDecimal.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDecDecimal.FocusHighlightEnabled = True
        Me.txtDecDecimal.IsASCII = True
        Me.txtDecDecimal.Location = New System.Drawing.Point(134, 86)
        Me.txtDecDecimal.LockedEdit = True
        Me.txtDecDecimal.MaxLength = 1
        Me.txtDecDecimal.Name = "txtDecDecimal"
        Me.txtDecDecimal.PreventEnterBeep = True
        Me.txtDecDecimal.Size = New System.Drawing.Size(71, 20)
        Me.txtDecDecimal.TabIndex = 13
        '
        'JS_Label14
        '
        Me.JS_Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label14.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.ForeColor = System.Drawing.Color.White
        Me.JS_Label14.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label14.GradientRightToLeft = False
        Me.JS_Label14.Location = New System.Drawing.Point(12, 86)
        Me.JS_Label14.Name = "JS_Label14"
        Me.JS_Label14.Size = New System.Drawing.Size(120, 20)
        Me.JS_Label14.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.TabIndex = 12
        Me.JS_Label14.Text = "Dấu ngăn thập phân:"
        Me.JS_Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label14.UseGradient = False
        '
        'nudDecPer
        '
        Me.nudDecPer.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudDecPer.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudDecPer.FocusColor = System.Drawing.Color.Yellow
        Me.nudDecPer.Location = New System.Drawing.Point(361, 64)
        Me.nudDecPer.LockedEdit = True
        Me.nudDecPer.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudDecPer.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudDecPer.Name = "nudDecPer"
        Me.nudDecPer.Size = New System.Drawing.Size(71, 20)
        Me.nudDecPer.TabIndex = 11
        Me.nudDecPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDecPer.ThousandsSeparator = True
        '
        'JS_Label12
        '
        Me.JS_Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label12.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.ForeColor = System.Drawing.Color.White
        Me.JS_Label12.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label12.GradientRightToLeft = False
        Me.JS_Label12.Location = New System.Drawing.Point(239, 64)
        Me.JS_Label12.Name = "JS_Label12"
        Me.JS_Label12.Size = New System.Drawing.Size(120, 20)
        Me.JS_Label12.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.TabIndex = 10
        Me.JS_Label12.Text = "Số số lẻ phần trăm:"
        Me.JS_Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label12.UseGradient = False
        '
        'nudDecRate
        '
        Me.nudDecRate.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudDecRate.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudDecRate.FocusColor = System.Drawing.Color.Yellow
        Me.nudDecRate.Location = New System.Drawing.Point(361, 42)
        Me.nudDecRate.LockedEdit = True
        Me.nudDecRate.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudDecRate.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudDecRate.Name = "nudDecRate"
        Me.nudDecRate.Size = New System.Drawing.Size(71, 20)
        Me.nudDecRate.TabIndex = 9
        Me.nudDecRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDecRate.ThousandsSeparator = True
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(239, 42)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(120, 20)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 8
        Me.JS_Label11.Text = "Số số lẻ tỉ giá:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
        '
        'nudDecPrice
        '
        Me.nudDecPrice.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudDecPrice.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudDecPrice.FocusColor = System.Drawing.Color.Yellow
        Me.nudDecPrice.Location = New System.Drawing.Point(361, 20)
        Me.nudDecPrice.LockedEdit = True
        Me.nudDecPrice.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudDecPrice.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudDecPrice.Name = "nudDecPrice"
        Me.nudDecPrice.Size = New System.Drawing.Size(71, 20)
        Me.nudDecPrice.TabIndex = 7
        Me.nudDecPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDecPrice.ThousandsSeparator = True
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(239, 20)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(120, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 6
        Me.JS_Label10.Text = "Số số lẻ đơn giá:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        '
        'nudDecQty
        '
        Me.nudDecQty.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudDecQty.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudDecQty.FocusColor = System.Drawing.Color.Yellow
        Me.nudDecQty.Location = New System.Drawing.Point(134, 64)
        Me.nudDecQty.LockedEdit = True
        Me.nudDecQty.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudDecQty.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudDecQty.Name = "nudDecQty"
        Me.nudDecQty.Size = New System.Drawing.Size(71, 20)
        Me.nudDecQty.TabIndex = 5
        Me.nudDecQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDecQty.ThousandsSeparator = True
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(12, 64)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(120, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 4
        Me.JS_Label9.Text = "Số số lẻ số lượng:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
        '
        'nudDecOrgl
        '
        Me.nudDecOrgl.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudDecOrgl.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudDecOrgl.FocusColor = System.Drawing.Color.Yellow
        Me.nudDecOrgl.Location = New System.Drawing.Point(134, 42)
        Me.nudDecOrgl.LockedEdit = True
        Me.nudDecOrgl.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudDecOrgl.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudDecOrgl.Name = "nudDecOrgl"
        Me.nudDecOrgl.Size = New System.Drawing.Size(71, 20)
        Me.nudDecOrgl.TabIndex = 3
        Me.nudDecOrgl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDecOrgl.ThousandsSeparator = True
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(12, 42)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(120, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 2
        Me.JS_Label8.Text = "Số số lẻ tiền nguyên tệ:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'nudDecBase
        '
        Me.nudDecBase.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudDecBase.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudDecBase.FocusColor = System.Drawing.Color.Yellow
        Me.nudDecBase.Location = New System.Drawing.Point(134, 20)
        Me.nudDecBase.LockedEdit = True
        Me.nudDecBase.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudDecBase.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudDecBase.Name = "nudDecBase"
        Me.nudDecBase.Size = New System.Drawing.Size(71, 20)
        Me.nudDecBase.TabIndex = 1
        Me.nudDecBase.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDecBase.ThousandsSeparator = True
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(12, 20)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(120, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 0
        Me.JS_Label7.Text = "Số số lẻ tiền hạch toán:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'JS_GroupBox2
        '
        Me.JS_GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox2.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox2.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox2.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.None
        Me.JS_GroupBox2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox2.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox2.BorderThickness = 1.0!
        Me.JS_GroupBox2.BorderTitle = False
        Me.JS_GroupBox2.Controls.Add(Me.cmbPeriodID2)
        Me.JS_GroupBox2.Controls.Add(Me.cmbPeriodID1)
        Me.JS_GroupBox2.Controls.Add(Me.cmbPeriodID)
        Me.JS_GroupBox2.Controls.Add(Me.cmbPeriodID0)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label6)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label5)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label4)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label3)
        Me.JS_GroupBox2.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox2.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox2.Location = New System.Drawing.Point(227, 5)
        Me.JS_GroupBox2.Name = "JS_GroupBox2"
        Me.JS_GroupBox2.PaintGroupBox = True
        Me.JS_GroupBox2.RoundCorners = 3
        Me.JS_GroupBox2.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox2.ShadowControl = False
        Me.JS_GroupBox2.ShadowThickness = 3
        Me.JS_GroupBox2.Size = New System.Drawing.Size(237, 142)
        Me.JS_GroupBox2.TabIndex = 1
        Me.JS_GroupBox2.TabStop = False
        Me.JS_GroupBox2.Text = "Kỳ kế toán"
        Me.JS_GroupBox2.Value = CType(0, Byte)
        '
        'cmbPeriodID2
        '
        Me.cmbPeriodID2.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbPeriodID2.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID2.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbPeriodID2.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID2.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID2.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID2.Border.Class = "TextBoxBorder"
        Me.cmbPeriodID2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbPeriodID2.Cached = Nothing
        Me.cmbPeriodID2.CacheID = Nothing
        Me.cmbPeriodID2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbPeriodID2.ColumnHeadersVisible = True
        Me.cmbPeriodID2.ColumnShow = CType(2, Byte)
        Me.cmbPeriodID2.FillterVisible = False
        Me.cmbPeriodID2.FocusHighlightEnabled = True
        Me.cmbPeriodID2.iAllow = CType(0, Byte)
        Me.cmbPeriodID2.iOption = CType(0, Byte)
        Me.cmbPeriodID2.IsASCII = True
        Me.cmbPeriodID2.IsEmbed = False
        Me.cmbPeriodID2.IsUseSP = False
        Me.cmbPeriodID2.Location = New System.Drawing.Point(134, 112)
        Me.cmbPeriodID2.LockedEdit = True
        Me.cmbPeriodID2.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPeriodID2.Name = "cmbPeriodID2"
        Me.cmbPeriodID2.PreventEnterBeep = True
        Me.cmbPeriodID2.RowHeadersVisible = True
        Me.cmbPeriodID2.SelectedIndex = -1
        Me.cmbPeriodID2.SelectedValue = ""
        Me.cmbPeriodID2.Size = New System.Drawing.Size(90, 20)
        Me.cmbPeriodID2.SQLSearchID = Nothing
        Me.cmbPeriodID2.SQLTableName = ""
        Me.cmbPeriodID2.SQLValueMember = Nothing
        Me.cmbPeriodID2.TabIndex = 7
        '
        'cmbPeriodID1
        '
        Me.cmbPeriodID1.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbPeriodID1.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID1.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbPeriodID1.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID1.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID1.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID1.Border.Class = "TextBoxBorder"
        Me.cmbPeriodID1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbPeriodID1.Cached = Nothing
        Me.cmbPeriodID1.CacheID = Nothing
        Me.cmbPeriodID1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbPeriodID1.ColumnHeadersVisible = True
        Me.cmbPeriodID1.ColumnShow = CType(2, Byte)
        Me.cmbPeriodID1.FillterVisible = False
        Me.cmbPeriodID1.FocusHighlightEnabled = True
        Me.cmbPeriodID1.iAllow = CType(0, Byte)
        Me.cmbPeriodID1.iOption = CType(0, Byte)
        Me.cmbPeriodID1.IsASCII = True
        Me.cmbPeriodID1.IsEmbed = False
        Me.cmbPeriodID1.IsUseSP = False
        Me.cmbPeriodID1.Location = New System.Drawing.Point(134, 90)
        Me.cmbPeriodID1.LockedEdit = True
        Me.cmbPeriodID1.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPeriodID1.Name = "cmbPeriodID1"
        Me.cmbPeriodID1.PreventEnterBeep = True
        Me.cmbPeriodID1.RowHeadersVisible = True
        Me.cmbPeriodID1.SelectedIndex = -1
        Me.cmbPeriodID1.SelectedValue = ""
        Me.cmbPeriodID1.Size = New System.Drawing.Size(90, 20)
        Me.cmbPeriodID1.SQLSearchID = Nothing
        Me.cmbPeriodID1.SQLTableName = ""
        Me.cmbPeriodID1.SQLValueMember = Nothing
        Me.cmbPeriodID1.TabIndex = 5
        '
        'cmbPeriodID
        '
        Me.cmbPeriodID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbPeriodID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbPeriodID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID.Border.Class = "TextBoxBorder"
        Me.cmbPeriodID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbPeriodID.Cached = Nothing
        Me.cmbPeriodID.CacheID = Nothing
        Me.cmbPeriodID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbPeriodID.ColumnHeadersVisible = True
        Me.cmbPeriodID.ColumnShow = CType(2, Byte)
        Me.cmbPeriodID.FillterVisible = False
        Me.cmbPeriodID.FocusHighlightEnabled = True
        Me.cmbPeriodID.iAllow = CType(0, Byte)
        Me.cmbPeriodID.iOption = CType(0, Byte)
        Me.cmbPeriodID.IsASCII = True
        Me.cmbPeriodID.IsEmbed = False
        Me.cmbPeriodID.IsUseSP = False
        Me.cmbPeriodID.Location = New System.Drawing.Point(134, 56)
        Me.cmbPeriodID.LockedEdit = True
        Me.cmbPeriodID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPeriodID.Name = "cmbPeriodID"
        Me.cmbPeriodID.PreventEnterBeep = True
        Me.cmbPeriodID.RowHeadersVisible = True
        Me.cmbPeriodID.SelectedIndex = -1
        Me.cmbPeriodID.SelectedValue = ""
        Me.cmbPeriodID.Size = New System.Drawing.Size(90, 20)
        Me.cmbPeriodID.SQLSearchID = Nothing
        Me.cmbPeriodID.SQLTableName = ""
        Me.cmbPeriodID.SQLValueMember = Nothing
        Me.cmbPeriodID.TabIndex = 3
        '
        'cmbPeriodID0
        '
        Me.cmbPeriodID0.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbPeriodID0.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID0.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbPeriodID0.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID0.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID0.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID0.Border.Class = "TextBoxBorder"
        Me.cmbPeriodID0.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbPeriodID0.Cached = Nothing
        Me.cmbPeriodID0.CacheID = Nothing
        Me.cmbPeriodID0.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbPeriodID0.ColumnHeadersVisible = True
        Me.cmbPeriodID0.ColumnShow = CType(2, Byte)
        Me.cmbPeriodID0.FillterVisible = False
        Me.cmbPeriodID0.FocusHighlightEnabled = True
        Me.cmbPeriodID0.iAllow = CType(0, Byte)
        Me.cmbPeriodID0.iOption = CType(0, Byte)
        Me.cmbPeriodID0.IsASCII = True
        Me.cmbPeriodID0.IsEmbed = False
        Me.cmbPeriodID0.IsUseSP = False
        Me.cmbPeriodID0.Location = New System.Drawing.Point(134, 20)
        Me.cmbPeriodID0.LockedEdit = True
        Me.cmbPeriodID0.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPeriodID0.Name = "cmbPeriodID0"
        Me.cmbPeriodID0.PreventEnterBeep = True
        Me.cmbPeriodID0.RowHeadersVisible = True
        Me.cmbPeriodID0.SelectedIndex = -1
        Me.cmbPeriodID0.SelectedValue = ""
        Me.cmbPeriodID0.Size = New System.Drawing.Size(90, 20)
        Me.cmbPeriodID0.SQLSearchID = Nothing
        Me.cmbPeriodID0.SQLTableName = ""
        Me.cmbPeriodID0.SQLValueMember = Nothing
        Me.cmbPeriodID0.TabIndex = 1
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(12, 112)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(120, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 6
        Me.JS_Label6.Text = "Kỳ kế toán đóng sổ:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(12, 90)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(120, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 4
        Me.JS_Label5.Text = "Kỳ kế toán mở sổ:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(12, 56)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(120, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 2
        Me.JS_Label4.Text = "Kỳ kế toán hiện hành:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 20)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(120, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 0
        Me.JS_Label3.Text = "Kỳ nhập số dư:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'JS_GroupBox1
        '
        Me.JS_GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox1.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox1.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox1.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.None
        Me.JS_GroupBox1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox1.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox1.BorderThickness = 1.0!
        Me.JS_GroupBox1.BorderTitle = False
        Me.JS_GroupBox1.Controls.Add(Me.cmbiBranch)
        Me.JS_GroupBox1.Controls.Add(Me.cmbBaseID)
        Me.JS_GroupBox1.Controls.Add(Me.chkIsDualBook)
        Me.JS_GroupBox1.Controls.Add(Me.chkIsFixedRate)
        Me.JS_GroupBox1.Controls.Add(Me.chkIsDualLang)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label2)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label1)
        Me.JS_GroupBox1.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox1.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox1.Location = New System.Drawing.Point(0, 5)
        Me.JS_GroupBox1.Name = "JS_GroupBox1"
        Me.JS_GroupBox1.PaintGroupBox = True
        Me.JS_GroupBox1.RoundCorners = 3
        Me.JS_GroupBox1.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox1.ShadowControl = False
        Me.JS_GroupBox1.ShadowThickness = 3
        Me.JS_GroupBox1.Size = New System.Drawing.Size(218, 142)
        Me.JS_GroupBox1.TabIndex = 0
        Me.JS_GroupBox1.TabStop = False
        Me.JS_GroupBox1.Text = "Quy định chung"
        Me.JS_GroupBox1.Value = CType(0, Byte)
        '
        'cmbiBranch
        '
        Me.cmbiBranch.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbiBranch.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiBranch.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbiBranch.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiBranch.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiBranch.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiBranch.Border.Class = "TextBoxBorder"
        Me.cmbiBranch.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbiBranch.Cached = Nothing
        Me.cmbiBranch.CacheID = Nothing
        Me.cmbiBranch.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbiBranch.ColumnHeadersVisible = True
        Me.cmbiBranch.ColumnShow = CType(2, Byte)
        Me.cmbiBranch.FillterVisible = False
        Me.cmbiBranch.FocusHighlightEnabled = True
        Me.cmbiBranch.iAllow = CType(0, Byte)
        Me.cmbiBranch.iOption = CType(0, Byte)
        Me.cmbiBranch.IsASCII = True
        Me.cmbiBranch.IsEmbed = False
        Me.cmbiBranch.IsUseSP = False
        Me.cmbiBranch.Location = New System.Drawing.Point(134, 42)
        Me.cmbiBranch.LockedEdit = True
        Me.cmbiBranch.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbiBranch.Name = "cmbiBranch"
        Me.cmbiBranch.PreventEnterBeep = True
        Me.cmbiBranch.RowHeadersVisible = True
        Me.cmbiBranch.SelectedIndex = -1
        Me.cmbiBranch.SelectedValue = ""
        Me.cmbiBranch.Size = New System.Drawing.Size(71, 20)
        Me.cmbiBranch.SQLSearchID = Nothing
        Me.cmbiBranch.SQLTableName = ""
        Me.cmbiBranch.SQLValueMember = Nothing
        Me.cmbiBranch.TabIndex = 3
        '
        'cmbBaseID
        '
        Me.cmbBaseID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbBaseID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBaseID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbBaseID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBaseID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBaseID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBaseID.Border.Class = "TextBoxBorder"
        Me.cmbBaseID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbBaseID.Cached = Nothing
        Me.cmbBaseID.CacheID = Nothing
        Me.cmbBaseID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbBaseID.ColumnHeadersVisible = True
        Me.cmbBaseID.ColumnShow = CType(2, Byte)
        Me.cmbBaseID.FillterVisible = False
        Me.cmbBaseID.FocusHighlightEnabled = True
        Me.cmbBaseID.iAllow = CType(0, Byte)
        Me.cmbBaseID.iOption = CType(0, Byte)
        Me.cmbBaseID.IsASCII = True
        Me.cmbBaseID.IsEmbed = False
        Me.cmbBaseID.IsUseSP = False
        Me.cmbBaseID.Location = New System.Drawing.Point(134, 20)
        Me.cmbBaseID.LockedEdit = True
        Me.cmbBaseID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBaseID.Name = "cmbBaseID"
        Me.cmbBaseID.PreventEnterBeep = True
        Me.cmbBaseID.RowHeadersVisible = True
        Me.cmbBaseID.SelectedIndex = -1
        Me.cmbBaseID.SelectedValue = ""
        Me.cmbBaseID.Size = New System.Drawing.Size(71, 20)
        Me.cmbBaseID.SQLSearchID = Nothing
        Me.cmbBaseID.SQLTableName = ""
        Me.cmbBaseID.SQLValueMember = Nothing
        Me.cmbBaseID.TabIndex = 1
        '
        'chkIsDualBook
        '
        Me.chkIsDualBook.AutoSize = True
        Me.chkIsDualBook.Location = New System.Drawing.Point(12, 113)
        Me.chkIsDualBook.LockedEdit = True
        Me.chkIsDualBook.Name = "chkIsDualBook"
        Me.chkIsDualBook.Size = New System.Drawing.Size(99, 18)
        Me.chkIsDualBook.TabIndex = 6
        Me.chkIsDualBook.TabStop = False
        Me.chkIsDualBook.Text = "Hạch toán 2 sổ"
        Me.chkIsDualBook.UseVisualStyleBackColor = True
        '
        'chkIsFixedRate
        '
        Me.chkIsFixedRate.AutoSize = True
        Me.chkIsFixedRate.Location = New System.Drawing.Point(12, 90)
        Me.chkIsFixedRate.LockedEdit = True
        Me.chkIsFixedRate.Name = "chkIsFixedRate"
        Me.chkIsFixedRate.Size = New System.Drawing.Size(143, 18)
        Me.chkIsFixedRate.TabIndex = 5
        Me.chkIsFixedRate.TabStop = False
        Me.chkIsFixedRate.Text = "Sử dụng tỉ giá hạch toán"
        Me.chkIsFixedRate.UseVisualStyleBackColor = True
        '
        'chkIsDualLang
        '
        Me.chkIsDualLang.AutoSize = True
        Me.chkIsDualLang.Enabled = False
        Me.chkIsDualLang.Location = New System.Drawing.Point(12, 67)
        Me.chkIsDualLang.LockedEdit = True
        Me.chkIsDualLang.Name = "chkIsDualLang"
        Me.chkIsDualLang.Size = New System.Drawing.Size(116, 18)
        Me.chkIsDualLang.TabIndex = 4
        Me.chkIsDualLang.TabStop = False
        Me.chkIsDualLang.Text = "Sử dụng song ngữ"
        Me.chkIsDualLang.UseVisualStyleBackColor = True
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 42)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(120, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 2
        Me.JS_Label2.Text = "Hình thức hạch toán:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(12, 20)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(120, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Đồng tiền hạch toán:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "Thiết lập chung"
        '
        'JS_Label19
        '
        Me.JS_Label19.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.ForeColor = System.Drawing.Color.White
        Me.JS_Label19.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label19.GradientRightToLeft = False
        Me.JS_Label19.Location = New System.Drawing.Point(235, 58)
        Me.JS_Label19.Name = "JS_Label19"
        Me.JS_Label19.Size = New System.Drawing.Size(164, 20)
        Me.JS_Label19.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.TabIndex = 18
        Me.JS_Label19.Text = "Tình trạng xét duyệt in báo cáo:"
        Me.JS_Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label19.UseGradient = False
        '
        'nudiApp
        '
        Me.nudiApp.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiApp.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiApp.FocusColor = System.Drawing.Color.Yellow
        Me.nudiApp.Location = New System.Drawing.Point(401, 58)
        Me.nudiApp.LockedEdit = True
        Me.nudiApp.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudiApp.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiApp.Name = "nudiApp"
        Me.nudiApp.Size = New System.Drawing.Size(44, 20)
        Me.nudiApp.TabIndex = 19
        Me.nudiApp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiApp.ThousandsSeparator = True
        '
        'AP_frmSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(646, 461)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AP_frmSetup"
        Me.Text = "Thiết lập hệ thống"
        Me.Panel1.ResumeLayout(False)
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.JS_GroupBox3.ResumeLayout(False)
        CType(Me.nudDecPer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDecRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDecPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDecQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDecOrgl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDecBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_GroupBox2.ResumeLayout(False)
        Me.JS_GroupBox1.ResumeLayout(False)
        Me.JS_GroupBox1.PerformLayout()
        CType(Me.nudiApp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
