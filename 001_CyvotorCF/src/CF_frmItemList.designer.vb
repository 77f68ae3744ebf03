Partial Class CF_frmItemList
    Inherits Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.JS_Panel1 = New Libs.JS_Panel
        Me.txtItemName2 = New Libs.JS_TextBox
        Me.JS_Label39 = New Libs.JS_Label
        Me.btnInvert = New Libs.JS_Button
        Me.txtiFGood = New Libs.JS_TextBox
        Me.cmbPkgUMID = New Libs.JS_ComboEx
        Me.JS_Label35 = New Libs.JS_Label
        Me.nudFactor2 = New Libs.JS_NumericUpDown
        Me.JS_Label34 = New Libs.JS_Label
        Me.chkIsHRM = New Libs.JS_CheckBox
        Me.chkIsERP = New Libs.JS_CheckBox
        Me.JS_Label26 = New Libs.JS_Label
        Me.cmbStageID = New Libs.JS_ComboEx
        Me.JS_Label25 = New Libs.JS_Label
        Me.cmbJobID = New Libs.JS_ComboEx
        Me.JS_Label24 = New Libs.JS_Label
        Me.btnID = New Libs.JS_Button
        Me.nudiFGood = New Libs.JS_NumericUpDown
        Me.JS_Label21 = New Libs.JS_Label
        Me.chkIsFixedFactor = New Libs.JS_CheckBox
        Me.btnFactor = New Libs.JS_Button
        Me.txtFactor = New Libs.JS_TextBox
        Me.nudFactor1 = New Libs.JS_NumericUpDown
        Me.txtItemID = New Libs.JS_TextBox
        Me.cmbOutVATID = New Libs.JS_ComboEx
        Me.JS_Label8 = New Libs.JS_Label
        Me.cmbInVATID = New Libs.JS_ComboEx
        Me.JS_Label9 = New Libs.JS_Label
        Me.cmbInvAcctID = New Libs.JS_ComboEx
        Me.JS_Label6 = New Libs.JS_Label
        Me.cmbStoreID = New Libs.JS_ComboEx
        Me.JS_Label7 = New Libs.JS_Label
        Me.cmbVolUMID = New Libs.JS_ComboEx
        Me.JS_Label5 = New Libs.JS_Label
        Me.cmbInvUMID = New Libs.JS_ComboEx
        Me.JS_Label4 = New Libs.JS_Label
        Me.chkIsFGood = New Libs.JS_CheckBox
        Me.chkIsSell = New Libs.JS_CheckBox
        Me.cmbItemGrpID = New Libs.JS_ComboEx
        Me.chkIsBuy = New Libs.JS_CheckBox
        Me.txtItemName = New Libs.JS_TextBox
        Me.JS_Label2 = New Libs.JS_Label
        Me.txtID = New Libs.JS_TextBox
        Me.JS_Label1 = New Libs.JS_Label
        Me.JS_Label3 = New Libs.JS_Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dgvList = New Libs.JS_GridX
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel2 = New Libs.JS_Panel
        Me.txtWeight = New Libs.JS_TextBox
        Me.JS_Label38 = New Libs.JS_Label
        Me.txtCapacity = New Libs.JS_TextBox
        Me.JS_Label37 = New Libs.JS_Label
        Me.txtDimension = New Libs.JS_TextBox
        Me.JS_Label36 = New Libs.JS_Label
        Me.cmbACode5ID = New Libs.JS_ComboEx
        Me.JS_Label23 = New Libs.JS_Label
        Me.cmbACode4ID = New Libs.JS_ComboEx
        Me.JS_Label27 = New Libs.JS_Label
        Me.cmbACode3ID = New Libs.JS_ComboEx
        Me.JS_Label28 = New Libs.JS_Label
        Me.cmbACode2ID = New Libs.JS_ComboEx
        Me.JS_Label29 = New Libs.JS_Label
        Me.cmbACode1ID = New Libs.JS_ComboEx
        Me.JS_Label30 = New Libs.JS_Label
        Me.txtBarcode = New Libs.JS_TextBox
        Me.JS_Label22 = New Libs.JS_Label
        Me.chkIsLocked = New Libs.JS_CheckBox
        Me.cmbMadeInID = New Libs.JS_ComboEx
        Me.JS_Label14 = New Libs.JS_Label
        Me.cmbManuID = New Libs.JS_ComboEx
        Me.JS_Label12 = New Libs.JS_Label
        Me.cmbSeriesID = New Libs.JS_ComboEx
        Me.JS_Label13 = New Libs.JS_Label
        Me.cmbBrandID = New Libs.JS_ComboEx
        Me.JS_Label10 = New Libs.JS_Label
        Me.cmbCateID = New Libs.JS_ComboEx
        Me.JS_Label11 = New Libs.JS_Label
        Me.nudzRatio1 = New Libs.JS_NumericUpDown
        Me.JS_Label18 = New Libs.JS_Label
        Me.nudiFLevel = New Libs.JS_NumericUpDown
        Me.JS_Label19 = New Libs.JS_Label
        Me.nudExcPer = New Libs.JS_NumericUpDown
        Me.JS_Label17 = New Libs.JS_Label
        Me.nudImpPer = New Libs.JS_NumericUpDown
        Me.JS_Label16 = New Libs.JS_Label
        Me.chkIsSize = New Libs.JS_CheckBox
        Me.chkIsLot = New Libs.JS_CheckBox
        Me.chkIsColor = New Libs.JS_CheckBox
        Me.chkIsSeri = New Libs.JS_CheckBox
        Me.cmbInvMetd = New Libs.JS_ComboEx
        Me.JS_Label15 = New Libs.JS_Label
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvPro = New Libs.JS_Grid
        Me.Label4 = New System.Windows.Forms.Label
        Me.JS_Panel3 = New Libs.JS_Panel
        Me.JS_Label32 = New Libs.JS_Label
        Me.txtDashText = New Libs.JS_TextBox
        Me.btnCreate = New Libs.JS_Button
        Me.nudiLength = New Libs.JS_NumericUpDown
        Me.JS_Label33 = New Libs.JS_Label
        Me.chkIsAutoByGrpID = New Libs.JS_CheckBox
        Me.chkIsUseGrpName = New Libs.JS_CheckBox
        Me.chkIsUseGrpID = New Libs.JS_CheckBox
        Me.cmbItemGrpID2 = New Libs.JS_ComboEx
        Me.JS_Label31 = New Libs.JS_Label
        Me.tabPro = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.txtDescriptions = New Libs.JS_TextBox
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem
        Me.btnPic = New DevComponents.DotNetBar.ButtonItem
        Me.btnHaca = New DevComponents.DotNetBar.ButtonItem
        Me.btnPro = New DevComponents.DotNetBar.ButtonItem
        Me.btnCus = New DevComponents.DotNetBar.ButtonItem
        Me.btnProImp1 = New DevComponents.DotNetBar.ButtonItem
        Me.btnProImp2 = New DevComponents.DotNetBar.ButtonItem
        Me.btnCusImp = New DevComponents.DotNetBar.ButtonItem
        Me.btnTools = New DevComponents.DotNetBar.ButtonItem
        Me.btnIVB = New DevComponents.DotNetBar.ButtonItem
        Me.btnAT = New DevComponents.DotNetBar.ButtonItem
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.JS_ActionBar1 = New Libs.JS_ActionBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ExpandablePanel1 = New DevComponents.DotNetBar.ExpandablePanel
        Me.tvTree = New DevComponents.AdvTree.AdvTree
        Me.nodHome = New DevComponents.AdvTree.Node
        Me.styleParent = New DevComponents.DotNetBar.ElementStyle
        Me.NodeConnector1 = New DevComponents.AdvTree.NodeConnector
        Me.styleDetail = New DevComponents.DotNetBar.ElementStyle
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.mnuTree = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuRefresh = New System.Windows.Forms.ToolStripMenuItem
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudFactor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiFGood, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFactor1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        Me.JS_Panel2.SuspendLayout()
        CType(Me.nudzRatio1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiFLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudExcPer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudImpPer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel4.SuspendLayout()
        CType(Me.dgvPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_Panel3.SuspendLayout()
        CType(Me.nudiLength, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ExpandablePanel1.SuspendLayout()
        CType(Me.tvTree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuTree.SuspendLayout()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.txtItemName2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label39)
        Me.JS_Panel1.Controls.Add(Me.btnInvert)
        Me.JS_Panel1.Controls.Add(Me.txtiFGood)
        Me.JS_Panel1.Controls.Add(Me.cmbPkgUMID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label35)
        Me.JS_Panel1.Controls.Add(Me.nudFactor2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label34)
        Me.JS_Panel1.Controls.Add(Me.chkIsHRM)
        Me.JS_Panel1.Controls.Add(Me.chkIsERP)
        Me.JS_Panel1.Controls.Add(Me.JS_Label26)
        Me.JS_Panel1.Controls.Add(Me.cmbStageID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label25)
        Me.JS_Panel1.Controls.Add(Me.cmbJobID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label24)
        Me.JS_Panel1.Controls.Add(Me.btnID)
        Me.JS_Panel1.Controls.Add(Me.nudiFGood)
        Me.JS_Panel1.Controls.Add(Me.JS_Label21)
        Me.JS_Panel1.Controls.Add(Me.chkIsFixedFactor)
        Me.JS_Panel1.Controls.Add(Me.btnFactor)
        Me.JS_Panel1.Controls.Add(Me.txtFactor)
        Me.JS_Panel1.Controls.Add(Me.nudFactor1)
        Me.JS_Panel1.Controls.Add(Me.txtItemID)
        Me.JS_Panel1.Controls.Add(Me.cmbOutVATID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label8)
        Me.JS_Panel1.Controls.Add(Me.cmbInVATID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label9)
        Me.JS_Panel1.Controls.Add(Me.cmbInvAcctID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.cmbStoreID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.cmbVolUMID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.cmbInvUMID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.chkIsFGood)
        Me.JS_Panel1.Controls.Add(Me.chkIsSell)
        Me.JS_Panel1.Controls.Add(Me.cmbItemGrpID)
        Me.JS_Panel1.Controls.Add(Me.chkIsBuy)
        Me.JS_Panel1.Controls.Add(Me.txtItemName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(1039, 199)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'txtItemName2
        '
        Me.txtItemName2.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtItemName2.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemName2.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtItemName2.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemName2.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemName2.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemName2.Border.Class = "TextBoxBorder"
        Me.txtItemName2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtItemName2.FocusHighlightEnabled = True
        Me.txtItemName2.IsASCII = False
        Me.txtItemName2.Location = New System.Drawing.Point(98, 56)
        Me.txtItemName2.LockedEdit = True
        Me.txtItemName2.MaxLength = 250
        Me.txtItemName2.Name = "txtItemName2"
        Me.txtItemName2.PreventEnterBeep = True
        Me.txtItemName2.Size = New System.Drawing.Size(562, 20)
        Me.txtItemName2.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtItemName2, "Tên phụ, dùng để in lên 1 số mẫu biểu chứng từ đặc biệt")
        '
        'JS_Label39
        '
        Me.JS_Label39.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label39.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label39.ForeColor = System.Drawing.Color.White
        Me.JS_Label39.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label39.GradientRightToLeft = False
        Me.JS_Label39.Location = New System.Drawing.Point(12, 56)
        Me.JS_Label39.Name = "JS_Label39"
        Me.JS_Label39.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label39.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label39.TabIndex = 8
        Me.JS_Label39.Text = "Tên hàng (EG)"
        Me.JS_Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label39.UseGradient = False
        '
        'btnInvert
        '
        Me.btnInvert.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnInvert.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnInvert.Location = New System.Drawing.Point(373, 169)
        Me.btnInvert.LockedEdit = False
        Me.btnInvert.Name = "btnInvert"
        Me.btnInvert.Size = New System.Drawing.Size(14, 14)
        Me.btnInvert.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnInvert.Symbol = ChrW(&HF074)
        Me.btnInvert.SymbolSize = 11.0!
        Me.btnInvert.TabIndex = 26
        Me.btnInvert.TabStop = False
        Me.btnInvert.Tag2 = Nothing
        Me.ToolTip1.SetToolTip(Me.btnInvert, "Tiện ích đảo Đvt 1 --> Đvt 2; Đvt 2 --> Đvt 1")
        '
        'txtiFGood
        '
        Me.txtiFGood.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtiFGood.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiFGood.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtiFGood.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiFGood.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiFGood.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiFGood.Border.Class = "TextBoxBorder"
        Me.txtiFGood.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtiFGood.Enabled = False
        Me.txtiFGood.FocusHighlightEnabled = True
        Me.txtiFGood.IsASCII = False
        Me.txtiFGood.Location = New System.Drawing.Point(529, 166)
        Me.txtiFGood.LockedEdit = False
        Me.txtiFGood.Name = "txtiFGood"
        Me.txtiFGood.PreventEnterBeep = True
        Me.txtiFGood.Size = New System.Drawing.Size(131, 20)
        Me.txtiFGood.TabIndex = 37
        '
        'cmbPkgUMID
        '
        Me.cmbPkgUMID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbPkgUMID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPkgUMID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbPkgUMID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPkgUMID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPkgUMID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPkgUMID.Border.Class = "TextBoxBorder"
        Me.cmbPkgUMID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbPkgUMID.Cached = Nothing
        Me.cmbPkgUMID.CacheID = Nothing
        Me.cmbPkgUMID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbPkgUMID.ColumnHeadersVisible = True
        Me.cmbPkgUMID.ColumnShow = CType(2, Byte)
        Me.cmbPkgUMID.FillterVisible = False
        Me.cmbPkgUMID.FocusHighlightEnabled = True
        Me.cmbPkgUMID.iAllow = CType(0, Byte)
        Me.cmbPkgUMID.iOption = CType(0, Byte)
        Me.cmbPkgUMID.IsASCII = True
        Me.cmbPkgUMID.IsEmbed = False
        Me.cmbPkgUMID.IsUseSP = False
        Me.cmbPkgUMID.Location = New System.Drawing.Point(98, 122)
        Me.cmbPkgUMID.LockedEdit = True
        Me.cmbPkgUMID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPkgUMID.Name = "cmbPkgUMID"
        Me.cmbPkgUMID.PreventEnterBeep = True
        Me.cmbPkgUMID.RowHeadersVisible = True
        Me.cmbPkgUMID.SelectedIndex = -1
        Me.cmbPkgUMID.SelectedValue = ""
        Me.cmbPkgUMID.Size = New System.Drawing.Size(100, 20)
        Me.cmbPkgUMID.SQLSearchID = Nothing
        Me.cmbPkgUMID.SQLTableName = Nothing
        Me.cmbPkgUMID.SQLValueMember = Nothing
        Me.cmbPkgUMID.TabIndex = 15
        '
        'JS_Label35
        '
        Me.JS_Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label35.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label35.ForeColor = System.Drawing.Color.White
        Me.JS_Label35.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label35.GradientRightToLeft = False
        Me.JS_Label35.Location = New System.Drawing.Point(12, 122)
        Me.JS_Label35.Name = "JS_Label35"
        Me.JS_Label35.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label35.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label35.TabIndex = 14
        Me.JS_Label35.Text = "ĐVT tồn kho 3:"
        Me.JS_Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label35.UseGradient = False
        '
        'nudFactor2
        '
        Me.nudFactor2.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudFactor2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudFactor2.FocusColor = System.Drawing.Color.Yellow
        Me.nudFactor2.Location = New System.Drawing.Point(275, 144)
        Me.nudFactor2.LockedEdit = True
        Me.nudFactor2.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudFactor2.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudFactor2.Name = "nudFactor2"
        Me.nudFactor2.Size = New System.Drawing.Size(131, 20)
        Me.nudFactor2.TabIndex = 25
        Me.nudFactor2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFactor2.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudFactor2, "Hệ số quy đổi từ D9VT2 sang ĐVT 1")
        '
        'JS_Label34
        '
        Me.JS_Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label34.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label34.ForeColor = System.Drawing.Color.White
        Me.JS_Label34.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label34.GradientRightToLeft = False
        Me.JS_Label34.Location = New System.Drawing.Point(209, 144)
        Me.JS_Label34.Name = "JS_Label34"
        Me.JS_Label34.Size = New System.Drawing.Size(63, 20)
        Me.JS_Label34.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label34.TabIndex = 24
        Me.JS_Label34.Text = "Hệ số 2->1:"
        Me.JS_Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label34.UseGradient = False
        '
        'chkIsHRM
        '
        Me.chkIsHRM.AutoSize = True
        Me.chkIsHRM.Location = New System.Drawing.Point(670, 102)
        Me.chkIsHRM.LockedEdit = True
        Me.chkIsHRM.Name = "chkIsHRM"
        Me.chkIsHRM.Size = New System.Drawing.Size(65, 18)
        Me.chkIsHRM.TabIndex = 42
        Me.chkIsHRM.TabStop = False
        Me.chkIsHRM.Text = "Mã HRM"
        Me.chkIsHRM.UseVisualStyleBackColor = True
        '
        'chkIsERP
        '
        Me.chkIsERP.AutoSize = True
        Me.chkIsERP.Location = New System.Drawing.Point(670, 79)
        Me.chkIsERP.LockedEdit = True
        Me.chkIsERP.Name = "chkIsERP"
        Me.chkIsERP.Size = New System.Drawing.Size(62, 18)
        Me.chkIsERP.TabIndex = 41
        Me.chkIsERP.TabStop = False
        Me.chkIsERP.Text = "Mã ERP"
        Me.chkIsERP.UseVisualStyleBackColor = True
        '
        'JS_Label26
        '
        Me.JS_Label26.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.ForeColor = System.Drawing.Color.White
        Me.JS_Label26.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label26.GradientRightToLeft = False
        Me.JS_Label26.Location = New System.Drawing.Point(418, 166)
        Me.JS_Label26.Name = "JS_Label26"
        Me.JS_Label26.Size = New System.Drawing.Size(68, 20)
        Me.JS_Label26.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.TabIndex = 35
        Me.JS_Label26.Text = "Loại s.phẩm:"
        Me.JS_Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label26.UseGradient = False
        '
        'cmbStageID
        '
        Me.cmbStageID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbStageID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStageID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbStageID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStageID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStageID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStageID.Border.Class = "TextBoxBorder"
        Me.cmbStageID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbStageID.Cached = Nothing
        Me.cmbStageID.CacheID = Nothing
        Me.cmbStageID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbStageID.ColumnHeadersVisible = True
        Me.cmbStageID.ColumnShow = CType(2, Byte)
        Me.cmbStageID.FillterVisible = False
        Me.cmbStageID.FocusHighlightEnabled = True
        Me.cmbStageID.iAllow = CType(0, Byte)
        Me.cmbStageID.iOption = CType(0, Byte)
        Me.cmbStageID.IsASCII = True
        Me.cmbStageID.IsEmbed = False
        Me.cmbStageID.IsUseSP = False
        Me.cmbStageID.Location = New System.Drawing.Point(529, 144)
        Me.cmbStageID.LockedEdit = True
        Me.cmbStageID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbStageID.Name = "cmbStageID"
        Me.cmbStageID.PreventEnterBeep = True
        Me.cmbStageID.RowHeadersVisible = True
        Me.cmbStageID.SelectedIndex = -1
        Me.cmbStageID.SelectedValue = ""
        Me.cmbStageID.Size = New System.Drawing.Size(131, 20)
        Me.cmbStageID.SQLSearchID = Nothing
        Me.cmbStageID.SQLTableName = Nothing
        Me.cmbStageID.SQLValueMember = Nothing
        Me.cmbStageID.TabIndex = 34
        '
        'JS_Label25
        '
        Me.JS_Label25.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.ForeColor = System.Drawing.Color.White
        Me.JS_Label25.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label25.GradientRightToLeft = False
        Me.JS_Label25.Location = New System.Drawing.Point(418, 144)
        Me.JS_Label25.Name = "JS_Label25"
        Me.JS_Label25.Size = New System.Drawing.Size(108, 20)
        Me.JS_Label25.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.TabIndex = 33
        Me.JS_Label25.Text = "Công đoạn sản xuất:"
        Me.JS_Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label25.UseGradient = False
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
        Me.cmbJobID.Location = New System.Drawing.Point(529, 122)
        Me.cmbJobID.LockedEdit = True
        Me.cmbJobID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbJobID.Name = "cmbJobID"
        Me.cmbJobID.PreventEnterBeep = True
        Me.cmbJobID.RowHeadersVisible = True
        Me.cmbJobID.SelectedIndex = -1
        Me.cmbJobID.SelectedValue = ""
        Me.cmbJobID.Size = New System.Drawing.Size(131, 20)
        Me.cmbJobID.SQLSearchID = Nothing
        Me.cmbJobID.SQLTableName = Nothing
        Me.cmbJobID.SQLValueMember = Nothing
        Me.cmbJobID.TabIndex = 32
        '
        'JS_Label24
        '
        Me.JS_Label24.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.ForeColor = System.Drawing.Color.White
        Me.JS_Label24.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label24.GradientRightToLeft = False
        Me.JS_Label24.Location = New System.Drawing.Point(418, 122)
        Me.JS_Label24.Name = "JS_Label24"
        Me.JS_Label24.Size = New System.Drawing.Size(108, 20)
        Me.JS_Label24.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.TabIndex = 31
        Me.JS_Label24.Text = "Trung tâm chi phí:"
        Me.JS_Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label24.UseGradient = False
        '
        'btnID
        '
        Me.btnID.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnID.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.btnID.Location = New System.Drawing.Point(462, 16)
        Me.btnID.LockedEdit = False
        Me.btnID.Name = "btnID"
        Me.btnID.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F2)
        Me.btnID.Size = New System.Drawing.Size(12, 12)
        Me.btnID.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnID.Symbol = ChrW(&HF0E7)
        Me.btnID.SymbolSize = 6.0!
        Me.btnID.TabIndex = 4
        Me.btnID.TabStop = False
        Me.btnID.Tag2 = Nothing
        '
        'nudiFGood
        '
        Me.nudiFGood.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiFGood.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiFGood.FocusColor = System.Drawing.Color.Yellow
        Me.nudiFGood.Location = New System.Drawing.Point(488, 166)
        Me.nudiFGood.LockedEdit = True
        Me.nudiFGood.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudiFGood.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nudiFGood.Name = "nudiFGood"
        Me.nudiFGood.Size = New System.Drawing.Size(38, 20)
        Me.nudiFGood.TabIndex = 36
        Me.nudiFGood.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiFGood.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudiFGood, "0 - Hàng hóa, vật tư" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Thành phẩm" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Bán thành phẩm" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Phế liệu thu hồi")
        '
        'JS_Label21
        '
        Me.JS_Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label21.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.ForeColor = System.Drawing.Color.White
        Me.JS_Label21.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label21.GradientRightToLeft = False
        Me.JS_Label21.Location = New System.Drawing.Point(209, 122)
        Me.JS_Label21.Name = "JS_Label21"
        Me.JS_Label21.Size = New System.Drawing.Size(63, 20)
        Me.JS_Label21.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.TabIndex = 22
        Me.JS_Label21.Text = "Hệ số 1->2:"
        Me.JS_Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.JS_Label21, "Tick nếu hệ số là Chuẩn, không tick nếu hệ số không chuẩn")
        Me.JS_Label21.UseGradient = False
        '
        'chkIsFixedFactor
        '
        Me.chkIsFixedFactor.BackColor = System.Drawing.Color.Transparent
        Me.chkIsFixedFactor.ForeColor = System.Drawing.Color.Black
        Me.chkIsFixedFactor.Location = New System.Drawing.Point(12, 144)
        Me.chkIsFixedFactor.LockedEdit = True
        Me.chkIsFixedFactor.Name = "chkIsFixedFactor"
        Me.chkIsFixedFactor.Size = New System.Drawing.Size(187, 20)
        Me.chkIsFixedFactor.TabIndex = 16
        Me.chkIsFixedFactor.TabStop = False
        Me.chkIsFixedFactor.Text = "Cố định hệ số quy đổi 1<=>2"
        Me.chkIsFixedFactor.UseVisualStyleBackColor = False
        '
        'btnFactor
        '
        Me.btnFactor.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnFactor.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnFactor.Location = New System.Drawing.Point(389, 169)
        Me.btnFactor.LockedEdit = False
        Me.btnFactor.Name = "btnFactor"
        Me.btnFactor.Size = New System.Drawing.Size(14, 14)
        Me.btnFactor.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnFactor.Symbol = ChrW(&HF090)
        Me.btnFactor.SymbolSize = 11.0!
        Me.btnFactor.TabIndex = 23
        Me.btnFactor.TabStop = False
        Me.btnFactor.Tag2 = Nothing
        Me.ToolTip1.SetToolTip(Me.btnFactor, "Hiện bảng hệ số quy đổi Đvt của mã hàng này")
        '
        'txtFactor
        '
        Me.txtFactor.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtFactor.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFactor.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtFactor.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFactor.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFactor.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFactor.Border.Class = "TextBoxBorder"
        Me.txtFactor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFactor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFactor.Enabled = False
        Me.txtFactor.FocusHighlightEnabled = True
        Me.txtFactor.ForeColor = System.Drawing.Color.Red
        Me.txtFactor.IsASCII = True
        Me.txtFactor.Location = New System.Drawing.Point(12, 166)
        Me.txtFactor.LockedEdit = False
        Me.txtFactor.MaxLength = 25
        Me.txtFactor.Name = "txtFactor"
        Me.txtFactor.PreventEnterBeep = True
        Me.txtFactor.Size = New System.Drawing.Size(394, 20)
        Me.txtFactor.TabIndex = 17
        Me.txtFactor.TabStop = False
        '
        'nudFactor1
        '
        Me.nudFactor1.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudFactor1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudFactor1.FocusColor = System.Drawing.Color.Yellow
        Me.nudFactor1.Location = New System.Drawing.Point(275, 122)
        Me.nudFactor1.LockedEdit = True
        Me.nudFactor1.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudFactor1.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudFactor1.Name = "nudFactor1"
        Me.nudFactor1.Size = New System.Drawing.Size(131, 20)
        Me.nudFactor1.TabIndex = 23
        Me.nudFactor1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFactor1.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudFactor1, "Hệ số quy đổi từ D9VT2 sang ĐVT 1")
        '
        'txtItemID
        '
        Me.txtItemID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtItemID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtItemID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemID.Border.Class = "TextBoxBorder"
        Me.txtItemID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtItemID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtItemID.Enabled = False
        Me.txtItemID.FocusHighlightEnabled = True
        Me.txtItemID.IsASCII = True
        Me.txtItemID.Location = New System.Drawing.Point(480, 12)
        Me.txtItemID.LockedEdit = False
        Me.txtItemID.MaxLength = 25
        Me.txtItemID.Name = "txtItemID"
        Me.txtItemID.PreventEnterBeep = True
        Me.txtItemID.Size = New System.Drawing.Size(180, 20)
        Me.txtItemID.TabIndex = 5
        '
        'cmbOutVATID
        '
        Me.cmbOutVATID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbOutVATID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOutVATID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbOutVATID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOutVATID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOutVATID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOutVATID.Border.Class = "TextBoxBorder"
        Me.cmbOutVATID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbOutVATID.Cached = Nothing
        Me.cmbOutVATID.CacheID = Nothing
        Me.cmbOutVATID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbOutVATID.ColumnHeadersVisible = True
        Me.cmbOutVATID.ColumnShow = CType(2, Byte)
        Me.cmbOutVATID.FillterVisible = False
        Me.cmbOutVATID.FocusHighlightEnabled = True
        Me.cmbOutVATID.iAllow = CType(0, Byte)
        Me.cmbOutVATID.iOption = CType(0, Byte)
        Me.cmbOutVATID.IsASCII = True
        Me.cmbOutVATID.IsEmbed = False
        Me.cmbOutVATID.IsUseSP = False
        Me.cmbOutVATID.Location = New System.Drawing.Point(529, 100)
        Me.cmbOutVATID.LockedEdit = True
        Me.cmbOutVATID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbOutVATID.Name = "cmbOutVATID"
        Me.cmbOutVATID.PreventEnterBeep = True
        Me.cmbOutVATID.RowHeadersVisible = True
        Me.cmbOutVATID.SelectedIndex = -1
        Me.cmbOutVATID.SelectedValue = ""
        Me.cmbOutVATID.Size = New System.Drawing.Size(131, 20)
        Me.cmbOutVATID.SQLSearchID = Nothing
        Me.cmbOutVATID.SQLTableName = Nothing
        Me.cmbOutVATID.SQLValueMember = Nothing
        Me.cmbOutVATID.TabIndex = 30
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(418, 100)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(108, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 29
        Me.JS_Label8.Text = "Thuế GTGT đầu ra:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'cmbInVATID
        '
        Me.cmbInVATID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbInVATID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInVATID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbInVATID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInVATID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInVATID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInVATID.Border.Class = "TextBoxBorder"
        Me.cmbInVATID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbInVATID.Cached = Nothing
        Me.cmbInVATID.CacheID = Nothing
        Me.cmbInVATID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbInVATID.ColumnHeadersVisible = True
        Me.cmbInVATID.ColumnShow = CType(2, Byte)
        Me.cmbInVATID.FillterVisible = False
        Me.cmbInVATID.FocusHighlightEnabled = True
        Me.cmbInVATID.iAllow = CType(0, Byte)
        Me.cmbInVATID.iOption = CType(0, Byte)
        Me.cmbInVATID.IsASCII = True
        Me.cmbInVATID.IsEmbed = False
        Me.cmbInVATID.IsUseSP = False
        Me.cmbInVATID.Location = New System.Drawing.Point(529, 78)
        Me.cmbInVATID.LockedEdit = True
        Me.cmbInVATID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbInVATID.Name = "cmbInVATID"
        Me.cmbInVATID.PreventEnterBeep = True
        Me.cmbInVATID.RowHeadersVisible = True
        Me.cmbInVATID.SelectedIndex = -1
        Me.cmbInVATID.SelectedValue = ""
        Me.cmbInVATID.Size = New System.Drawing.Size(131, 20)
        Me.cmbInVATID.SQLSearchID = Nothing
        Me.cmbInVATID.SQLTableName = Nothing
        Me.cmbInVATID.SQLValueMember = Nothing
        Me.cmbInVATID.TabIndex = 28
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
