Partial Class HR_frmAllowanceList
    Inherits Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HR_frmAllowanceList))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.JS_Panel2 = New Libs.JS_Panel()
        Me.btnApp = New Libs.JS_Button()
        Me.btnAP = New DevComponents.DotNetBar.ButtonItem()
        Me.btnRL = New DevComponents.DotNetBar.ButtonItem()
        Me.chkIsApp = New Libs.JS_CheckBox()
        Me.chkIsNoPrint = New Libs.JS_CheckBox()
        Me.chkIsDate2 = New Libs.JS_CheckBox()
        Me.chkIsDate1 = New Libs.JS_CheckBox()
        Me.btnID = New Libs.JS_Button()
        Me.cmbPrintID = New Libs.JS_ComboEx()
        Me.JS_Label9 = New Libs.JS_Label()
        Me.txtAllowanceShift = New Libs.JS_TextBox()
        Me.cmbAllowanceShift = New Libs.JS_ComboEx()
        Me.JS_Label8 = New Libs.JS_Label()
        Me.txtAllowanceValueName = New Libs.JS_TextBox()
        Me.cmbAllowanceValueID = New Libs.JS_ComboEx()
        Me.JS_Label7 = New Libs.JS_Label()
        Me.Line1 = New DevComponents.DotNetBar.Controls.Line()
        Me.nudiDec = New Libs.JS_NumericUpDown()
        Me.JS_Label6 = New Libs.JS_Label()
        Me.cmbBranchID = New Libs.JS_ComboEx()
        Me.JS_Label5 = New Libs.JS_Label()
        Me.cmbApplyID = New Libs.JS_ComboEx()
        Me.cmbAllowanceTypeID = New Libs.JS_ComboEx()
        Me.btnShift = New Libs.JS_Button()
        Me.btniApply = New Libs.JS_Button()
        Me.txtApplyName = New Libs.JS_TextBox()
        Me.JS_Label4 = New Libs.JS_Label()
        Me.chkIsSalaryAVG = New Libs.JS_CheckBox()
        Me.chkIsPIT = New Libs.JS_CheckBox()
        Me.chkIsJL = New Libs.JS_CheckBox()
        Me.chkIsHI = New Libs.JS_CheckBox()
        Me.chkIsSI = New Libs.JS_CheckBox()
        Me.txtAllowanceTypeName = New Libs.JS_TextBox()
        Me.JS_Label3 = New Libs.JS_Label()
        Me.txtAllowanceName = New Libs.JS_TextBox()
        Me.JS_Label2 = New Libs.JS_Label()
        Me.chkIsLocked = New Libs.JS_CheckBox()
        Me.txtAllowanceID = New Libs.JS_TextBox()
        Me.JS_Label1 = New Libs.JS_Label()
        Me.JS_ActionBar1 = New Libs.JS_ActionBar()
        Me.dgvList = New Libs.JS_GridX()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.JS_Panel1 = New Libs.JS_Panel()
        Me.cmbACode5ID = New Libs.JS_ComboEx()
        Me.JS_Label10 = New Libs.JS_Label()
        Me.cmbACode4ID = New Libs.JS_ComboEx()
        Me.JS_Label11 = New Libs.JS_Label()
        Me.cmbACode3ID = New Libs.JS_ComboEx()
        Me.JS_Label12 = New Libs.JS_Label()
        Me.cmbACode2ID = New Libs.JS_ComboEx()
        Me.JS_Label13 = New Libs.JS_Label()
        Me.cmbACode1ID = New Libs.JS_ComboEx()
        Me.JS_Label14 = New Libs.JS_Label()
        Me.cmbCostID = New Libs.JS_ComboEx()
        Me.JS_Label15 = New Libs.JS_Label()
        Me.cmbJobID = New Libs.JS_ComboEx()
        Me.JS_Label16 = New Libs.JS_Label()
        Me.cmbCostAcctID = New Libs.JS_ComboEx()
        Me.JS_Label17 = New Libs.JS_Label()
        Me.cmbSalaryAcctID = New Libs.JS_ComboEx()
        Me.JS_Label18 = New Libs.JS_Label()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.nudiApp = New Libs.JS_NumericUpDown()
        Me.JS_Panel2.SuspendLayout()
        CType(Me.nudiDec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.nudiApp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.btnApp)
        Me.JS_Panel2.Controls.Add(Me.chkIsApp)
        Me.JS_Panel2.Controls.Add(Me.chkIsNoPrint)
        Me.JS_Panel2.Controls.Add(Me.chkIsDate2)
        Me.JS_Panel2.Controls.Add(Me.chkIsDate1)
        Me.JS_Panel2.Controls.Add(Me.btnID)
        Me.JS_Panel2.Controls.Add(Me.cmbPrintID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label9)
        Me.JS_Panel2.Controls.Add(Me.txtAllowanceShift)
        Me.JS_Panel2.Controls.Add(Me.cmbAllowanceShift)
        Me.JS_Panel2.Controls.Add(Me.JS_Label8)
        Me.JS_Panel2.Controls.Add(Me.txtAllowanceValueName)
        Me.JS_Panel2.Controls.Add(Me.cmbAllowanceValueID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label7)
        Me.JS_Panel2.Controls.Add(Me.Line1)
        Me.JS_Panel2.Controls.Add(Me.nudiDec)
        Me.JS_Panel2.Controls.Add(Me.JS_Label6)
        Me.JS_Panel2.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label5)
        Me.JS_Panel2.Controls.Add(Me.cmbApplyID)
        Me.JS_Panel2.Controls.Add(Me.cmbAllowanceTypeID)
        Me.JS_Panel2.Controls.Add(Me.btnShift)
        Me.JS_Panel2.Controls.Add(Me.btniApply)
        Me.JS_Panel2.Controls.Add(Me.txtApplyName)
        Me.JS_Panel2.Controls.Add(Me.JS_Label4)
        Me.JS_Panel2.Controls.Add(Me.chkIsSalaryAVG)
        Me.JS_Panel2.Controls.Add(Me.chkIsPIT)
        Me.JS_Panel2.Controls.Add(Me.chkIsJL)
        Me.JS_Panel2.Controls.Add(Me.chkIsHI)
        Me.JS_Panel2.Controls.Add(Me.chkIsSI)
        Me.JS_Panel2.Controls.Add(Me.txtAllowanceTypeName)
        Me.JS_Panel2.Controls.Add(Me.JS_Label3)
        Me.JS_Panel2.Controls.Add(Me.txtAllowanceName)
        Me.JS_Panel2.Controls.Add(Me.JS_Label2)
        Me.JS_Panel2.Controls.Add(Me.chkIsLocked)
        Me.JS_Panel2.Controls.Add(Me.txtAllowanceID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label1)
        Me.JS_Panel2.Controls.Add(Me.nudiApp)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel2.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(1002, 150)
        Me.JS_Panel2.TabIndex = 0
        Me.JS_Panel2.Value = 0
        '
        'btnApp
        '
        Me.btnApp.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnApp.AutoExpandOnClick = True
        Me.btnApp.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnApp.Location = New System.Drawing.Point(850, 120)
        Me.btnApp.LockedEdit = False
        Me.btnApp.Name = "btnApp"
        Me.btnApp.Size = New System.Drawing.Size(88, 20)
        Me.btnApp.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.btnApp.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnAP, Me.btnRL})
        Me.btnApp.Symbol = ChrW(&HF084)
        Me.btnApp.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnApp.SymbolSize = 12.0!
        Me.btnApp.TabIndex = 34
        Me.btnApp.Tag2 = Nothing
        Me.btnApp.Text = "Xét duyệt"
        '
        'btnAP
        '
        Me.btnAP.GlobalItem = False
        Me.btnAP.Name = "btnAP"
        Me.btnAP.Symbol = ChrW(&HF00C)
        Me.btnAP.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAP.SymbolSize = 12.0!
        Me.btnAP.Text = "Duyệt"
        '
        'btnRL
        '
        Me.btnRL.GlobalItem = False
        Me.btnRL.Name = "btnRL"
        Me.btnRL.Symbol = ChrW(&HF00D)
        Me.btnRL.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnRL.SymbolSize = 12.0!
        Me.btnRL.Text = "Mở duyệt"
        '
        'chkIsApp
        '
        Me.chkIsApp.AutoSize = True
        Me.chkIsApp.Enabled = False
        Me.chkIsApp.Location = New System.Drawing.Point(774, 121)
        Me.chkIsApp.LockedEdit = False
        Me.chkIsApp.Name = "chkIsApp"
        Me.chkIsApp.Size = New System.Drawing.Size(70, 18)
        Me.chkIsApp.TabIndex = 33
        Me.chkIsApp.TabStop = False
        Me.chkIsApp.Text = "Đã duyệt"
        Me.chkIsApp.UseVisualStyleBackColor = True
        '
        'chkIsNoPrint
        '
        Me.chkIsNoPrint.AutoSize = True
        Me.chkIsNoPrint.Enabled = False
        Me.chkIsNoPrint.Location = New System.Drawing.Point(774, 55)
        Me.chkIsNoPrint.LockedEdit = True
        Me.chkIsNoPrint.Name = "chkIsNoPrint"
        Me.chkIsNoPrint.Size = New System.Drawing.Size(143, 18)
        Me.chkIsNoPrint.TabIndex = 32
        Me.chkIsNoPrint.TabStop = False
        Me.chkIsNoPrint.Text = "Không in lên bảng lương"
        Me.chkIsNoPrint.UseVisualStyleBackColor = True
        '
        'chkIsDate2
        '
        Me.chkIsDate2.AutoSize = True
        Me.chkIsDate2.Enabled = False
        Me.chkIsDate2.Location = New System.Drawing.Point(774, 33)
        Me.chkIsDate2.LockedEdit = True
        Me.chkIsDate2.Name = "chkIsDate2"
        Me.chkIsDate2.Size = New System.Drawing.Size(195, 18)
        Me.chkIsDate2.TabIndex = 31
        Me.chkIsDate2.TabStop = False
        Me.chkIsDate2.Text = "PC bị chặn thời gian: Tính đến ngày"
        Me.chkIsDate2.UseVisualStyleBackColor = True
        '
        'chkIsDate1
        '
        Me.chkIsDate1.AutoSize = True
        Me.chkIsDate1.Location = New System.Drawing.Point(774, 11)
        Me.chkIsDate1.LockedEdit = True
        Me.chkIsDate1.Name = "chkIsDate1"
        Me.chkIsDate1.Size = New System.Drawing.Size(187, 18)
        Me.chkIsDate1.TabIndex = 30
        Me.chkIsDate1.TabStop = False
        Me.chkIsDate1.Text = "PC bị chặn thời gian: Tính từ ngày"
        Me.chkIsDate1.UseVisualStyleBackColor = True
        '
        'btnID
        '
        Me.btnID.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnID.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnID.Location = New System.Drawing.Point(170, 13)
        Me.btnID.LockedEdit = False
        Me.btnID.Name = "btnID"
        Me.btnID.Size = New System.Drawing.Size(14, 14)
        Me.btnID.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnID.Symbol = ChrW(&HF043)
        Me.btnID.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnID.SymbolSize = 10.0!
        Me.btnID.TabIndex = 29
        Me.btnID.TabStop = False
        Me.btnID.Tag2 = Nothing
        '
        'cmbPrintID
        '
        Me.cmbPrintID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbPrintID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPrintID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbPrintID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPrintID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPrintID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPrintID.Border.Class = "TextBoxBorder"
        Me.cmbPrintID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbPrintID.Cached = Nothing
        Me.cmbPrintID.CacheID = Nothing
        Me.cmbPrintID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbPrintID.ColumnHeadersVisible = True
        Me.cmbPrintID.ColumnShow = CType(2, Byte)
        Me.cmbPrintID.FillterVisible = False
        Me.cmbPrintID.FocusHighlightEnabled = True
        Me.cmbPrintID.iAllow = CType(0, Byte)
        Me.cmbPrintID.iOption = CType(0, Byte)
        Me.cmbPrintID.IsASCII = True
        Me.cmbPrintID.IsEmbed = False
        Me.cmbPrintID.IsUseSP = False
        Me.cmbPrintID.Location = New System.Drawing.Point(391, 10)
        Me.cmbPrintID.LockedEdit = True
        Me.cmbPrintID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPrintID.Name = "cmbPrintID"
        Me.cmbPrintID.PreventEnterBeep = True
        Me.cmbPrintID.RowHeadersVisible = True
        Me.cmbPrintID.SelectedIndex = -1
        Me.cmbPrintID.SelectedValue = ""
        Me.cmbPrintID.Size = New System.Drawing.Size(68, 20)
        Me.cmbPrintID.SQLSearchID = Nothing
        Me.cmbPrintID.SQLTableName = Nothing
        Me.cmbPrintID.SQLValueMember = Nothing
        Me.cmbPrintID.TabIndex = 5
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(339, 10)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(50, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 4
        Me.JS_Label9.Text = "Nhóm in:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
        '
        'txtAllowanceShift
        '
        Me.txtAllowanceShift.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtAllowanceShift.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceShift.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtAllowanceShift.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceShift.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceShift.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceShift.Border.Class = "TextBoxBorder"
        Me.txtAllowanceShift.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAllowanceShift.Enabled = False
        Me.txtAllowanceShift.FocusHighlightEnabled = True
        Me.txtAllowanceShift.IsASCII = False
        Me.txtAllowanceShift.Location = New System.Drawing.Point(256, 120)
        Me.txtAllowanceShift.LockedEdit = False
        Me.txtAllowanceShift.Name = "txtAllowanceShift"
        Me.txtAllowanceShift.PreventEnterBeep = True
        Me.txtAllowanceShift.Size = New System.Drawing.Size(314, 20)
        Me.txtAllowanceShift.TabIndex = 23
        '
        'cmbAllowanceShift
        '
        Me.cmbAllowanceShift.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbAllowanceShift.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbAllowanceShift.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbAllowanceShift.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbAllowanceShift.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbAllowanceShift.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbAllowanceShift.Border.Class = "TextBoxBorder"
        Me.cmbAllowanceShift.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbAllowanceShift.Cached = Nothing
        Me.cmbAllowanceShift.CacheID = Nothing
        Me.cmbAllowanceShift.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbAllowanceShift.ColumnHeadersVisible = True
        Me.cmbAllowanceShift.ColumnShow = CType(2, Byte)
        Me.cmbAllowanceShift.FillterVisible = False
        Me.cmbAllowanceShift.FocusHighlightEnabled = True
        Me.cmbAllowanceShift.iAllow = CType(0, Byte)
        Me.cmbAllowanceShift.iOption = CType(0, Byte)
        Me.cmbAllowanceShift.IsASCII = True
        Me.cmbAllowanceShift.IsEmbed = False
        Me.cmbAllowanceShift.IsUseSP = False
        Me.cmbAllowanceShift.Location = New System.Drawing.Point(189, 120)
        Me.cmbAllowanceShift.LockedEdit = True
        Me.cmbAllowanceShift.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbAllowanceShift.Name = "cmbAllowanceShift"
        Me.cmbAllowanceShift.PreventEnterBeep = True
        Me.cmbAllowanceShift.RowHeadersVisible = True
        Me.cmbAllowanceShift.SelectedIndex = -1
        Me.cmbAllowanceShift.SelectedValue = ""
        Me.cmbAllowanceShift.Size = New System.Drawing.Size(64, 20)
        Me.cmbAllowanceShift.SQLSearchID = Nothing
        Me.cmbAllowanceShift.SQLTableName = Nothing
        Me.cmbAllowanceShift.SQLValueMember = Nothing
        Me.cmbAllowanceShift.TabIndex = 22
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(10, 120)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(154, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 21
        Me.JS_Label8.Text = "Công tính mức phụ cấp:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'txtAllowanceValueName
        '
        Me.txtAllowanceValueName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtAllowanceValueName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceValueName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtAllowanceValueName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceValueName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceValueName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceValueName.Border.Class = "TextBoxBorder"
        Me.txtAllowanceValueName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAllowanceValueName.Enabled = False
        Me.txtAllowanceValueName.FocusHighlightEnabled = True
        Me.txtAllowanceValueName.IsASCII = False
        Me.txtAllowanceValueName.Location = New System.Drawing.Point(256, 98)
        Me.txtAllowanceValueName.LockedEdit = False
        Me.txtAllowanceValueName.Name = "txtAllowanceValueName"
        Me.txtAllowanceValueName.PreventEnterBeep = True
        Me.txtAllowanceValueName.Size = New System.Drawing.Size(314, 20)
        Me.txtAllowanceValueName.TabIndex = 20
        '
        'cmbAllowanceValueID
        '
        Me.cmbAllowanceValueID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbAllowanceValueID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbAllowanceValueID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbAllowanceValueID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbAllowanceValueID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbAllowanceValueID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbAllowanceValueID.Border.Class = "TextBoxBorder"
        Me.cmbAllowanceValueID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbAllowanceValueID.Cached = Nothing
        Me.cmbAllowanceValueID.CacheID = Nothing
        Me.cmbAllowanceValueID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbAllowanceValueID.ColumnHeadersVisible = True
        Me.cmbAllowanceValueID.ColumnShow = CType(2, Byte)
        Me.cmbAllowanceValueID.FillterVisible = False
        Me.cmbAllowanceValueID.FocusHighlightEnabled = True
        Me.cmbAllowanceValueID.iAllow = CType(0, Byte)
        Me.cmbAllowanceValueID.iOption = CType(0, Byte)
        Me.cmbAllowanceValueID.IsASCII = True
        Me.cmbAllowanceValueID.IsEmbed = False
        Me.cmbAllowanceValueID.IsUseSP = False
        Me.cmbAllowanceValueID.Location = New System.Drawing.Point(189, 98)
        Me.cmbAllowanceValueID.LockedEdit = True
        Me.cmbAllowanceValueID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbAllowanceValueID.Name = "cmbAllowanceValueID"
        Me.cmbAllowanceValueID.PreventEnterBeep = True
        Me.cmbAllowanceValueID.RowHeadersVisible = True
        Me.cmbAllowanceValueID.SelectedIndex = -1
        Me.cmbAllowanceValueID.SelectedValue = ""
        Me.cmbAllowanceValueID.Size = New System.Drawing.Size(64, 20)
        Me.cmbAllowanceValueID.SQLSearchID = Nothing
        Me.cmbAllowanceValueID.SQLTableName = Nothing
        Me.cmbAllowanceValueID.SQLValueMember = Nothing
        Me.cmbAllowanceValueID.TabIndex = 19
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(10, 98)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(154, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 18
        Me.JS_Label7.Text = "Giá trị tính phụ cấp là:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'Line1
        '
        Me.Line1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Line1.Location = New System.Drawing.Point(578, 10)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(8, 130)
        Me.Line1.TabIndex = 23
        Me.Line1.Thickness = 2
        Me.Line1.VerticalLine = True
        '
        'nudiDec
        '
        Me.nudiDec.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiDec.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiDec.FocusColor = System.Drawing.Color.Yellow
        Me.nudiDec.Location = New System.Drawing.Point(521, 10)
        Me.nudiDec.LockedEdit = True
        Me.nudiDec.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudiDec.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiDec.Name = "nudiDec"
        Me.nudiDec.Size = New System.Drawing.Size(49, 20)
        Me.nudiDec.TabIndex = 7
        Me.nudiDec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiDec.ThousandsSeparator = True
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(466, 10)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(53, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 6
        Me.JS_Label6.Text = "Làm tròn:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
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
        Me.cmbBranchID.Location = New System.Drawing.Point(256, 10)
        Me.cmbBranchID.LockedEdit = True
        Me.cmbBranchID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.PreventEnterBeep = True
        Me.cmbBranchID.RowHeadersVisible = True
        Me.cmbBranchID.SelectedIndex = -1
        Me.cmbBranchID.SelectedValue = ""
        Me.cmbBranchID.Size = New System.Drawing.Size(77, 20)
        Me.cmbBranchID.SQLSearchID = Nothing
        Me.cmbBranchID.SQLTableName = Nothing
        Me.cmbBranchID.SQLValueMember = Nothing
        Me.cmbBranchID.TabIndex = 3
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(193, 10)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(60, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 2
        Me.JS_Label5.Text = "Chi nhánh:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'cmbApplyID
        '
        Me.cmbApplyID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbApplyID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbApplyID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbApplyID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbApplyID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbApplyID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbApplyID.Border.Class = "TextBoxBorder"
        Me.cmbApplyID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbApplyID.Cached = Nothing
        Me.cmbApplyID.CacheID = Nothing
        Me.cmbApplyID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbApplyID.ColumnHeadersVisible = True
        Me.cmbApplyID.ColumnShow = CType(2, Byte)
        Me.cmbApplyID.FillterVisible = False
        Me.cmbApplyID.FocusHighlightEnabled = True
        Me.cmbApplyID.iAllow = CType(0, Byte)
        Me.cmbApplyID.iOption = CType(0, Byte)
        Me.cmbApplyID.IsASCII = True
        Me.cmbApplyID.IsEmbed = False
        Me.cmbApplyID.IsUseSP = False
        Me.cmbApplyID.Location = New System.Drawing.Point(189, 76)
        Me.cmbApplyID.LockedEdit = True
        Me.cmbApplyID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbApplyID.Name = "cmbApplyID"
        Me.cmbApplyID.PreventEnterBeep = True
        Me.cmbApplyID.RowHeadersVisible = True
        Me.cmbApplyID.SelectedIndex = -1
        Me.cmbApplyID.SelectedValue = ""
        Me.cmbApplyID.Size = New System.Drawing.Size(64, 20)
        Me.cmbApplyID.SQLSearchID = Nothing
        Me.cmbApplyID.SQLTableName = Nothing
        Me.cmbApplyID.SQLValueMember = Nothing
        Me.cmbApplyID.TabIndex = 16
        '
        'cmbAllowanceTypeID
        '
        Me.cmbAllowanceTypeID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbAllowanceTypeID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbAllowanceTypeID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbAllowanceTypeID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbAllowanceTypeID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbAllowanceTypeID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbAllowanceTypeID.Border.Class = "TextBoxBorder"
        Me.cmbAllowanceTypeID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbAllowanceTypeID.Cached = Nothing
        Me.cmbAllowanceTypeID.CacheID = Nothing
        Me.cmbAllowanceTypeID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbAllowanceTypeID.ColumnHeadersVisible = True
        Me.cmbAllowanceTypeID.ColumnShow = CType(2, Byte)
        Me.cmbAllowanceTypeID.FillterVisible = False
        Me.cmbAllowanceTypeID.FocusHighlightEnabled = True
        Me.cmbAllowanceTypeID.iAllow = CType(0, Byte)
        Me.cmbAllowanceTypeID.iOption = CType(0, Byte)
        Me.cmbAllowanceTypeID.IsASCII = True
        Me.cmbAllowanceTypeID.IsEmbed = False
        Me.cmbAllowanceTypeID.IsUseSP = False
        Me.cmbAllowanceTypeID.Location = New System.Drawing.Point(189, 54)
        Me.cmbAllowanceTypeID.LockedEdit = True
        Me.cmbAllowanceTypeID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbAllowanceTypeID.Name = "cmbAllowanceTypeID"
        Me.cmbAllowanceTypeID.PreventEnterBeep = True
        Me.cmbAllowanceTypeID.RowHeadersVisible = True
        Me.cmbAllowanceTypeID.SelectedIndex = -1
        Me.cmbAllowanceTypeID.SelectedValue = ""
        Me.cmbAllowanceTypeID.Size = New System.Drawing.Size(64, 20)
        Me.cmbAllowanceTypeID.SQLSearchID = Nothing
        Me.cmbAllowanceTypeID.SQLTableName = Nothing
        Me.cmbAllowanceTypeID.SQLValueMember = Nothing
        Me.cmbAllowanceTypeID.TabIndex = 12
        '
        'btnShift
        '
        Me.btnShift.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnShift.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnShift.Location = New System.Drawing.Point(167, 54)
        Me.btnShift.LockedEdit = False
        Me.btnShift.Name = "btnShift"
        Me.btnShift.Size = New System.Drawing.Size(20, 20)
        Me.btnShift.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnShift.Symbol = ChrW(&HF0E7)
        Me.btnShift.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnShift.SymbolSize = 12.0!
        Me.btnShift.TabIndex = 11
        Me.btnShift.Tag2 = Nothing
        '
        'btniApply
        '
        Me.btniApply.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btniApply.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btniApply.Location = New System.Drawing.Point(167, 76)
        Me.btniApply.LockedEdit = False
        Me.btniApply.Name = "btniApply"
        Me.btniApply.Size = New System.Drawing.Size(20, 20)
        Me.btniApply.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btniApply.Symbol = ChrW(&HF0B0)
        Me.btniApply.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btniApply.SymbolSize = 12.0!
        Me.btniApply.TabIndex = 15
        Me.btniApply.Tag2 = Nothing
        '
        'txtApplyName
        '
        Me.txtApplyName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtApplyName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtApplyName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtApplyName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtApplyName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtApplyName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtApplyName.Border.Class = "TextBoxBorder"
        Me.txtApplyName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtApplyName.Enabled = False
        Me.txtApplyName.FocusHighlightEnabled = True
        Me.txtApplyName.IsASCII = False
        Me.txtApplyName.Location = New System.Drawing.Point(256, 76)
        Me.txtApplyName.LockedEdit = False
        Me.txtApplyName.Name = "txtApplyName"
        Me.txtApplyName.PreventEnterBeep = True
        Me.txtApplyName.Size = New System.Drawing.Size(314, 20)
        Me.txtApplyName.TabIndex = 17
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(10, 76)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(154, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 14
        Me.JS_Label4.Text = "Nhân viên được áp dụng:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'chkIsSalaryAVG
        '
        Me.chkIsSalaryAVG.AutoSize = True
        Me.chkIsSalaryAVG.Enabled = False
        Me.chkIsSalaryAVG.Location = New System.Drawing.Point(595, 99)
        Me.chkIsSalaryAVG.LockedEdit = True
        Me.chkIsSalaryAVG.Name = "chkIsSalaryAVG"
        Me.chkIsSalaryAVG.Size = New System.Drawing.Size(180, 18)
        Me.chkIsSalaryAVG.TabIndex = 28
        Me.chkIsSalaryAVG.TabStop = False
        Me.chkIsSalaryAVG.Text = "Được tính vào Lương bình quân"
        Me.chkIsSalaryAVG.UseVisualStyleBackColor = True
        '
        'chkIsPIT
        '
        Me.chkIsPIT.AutoSize = True
        Me.chkIsPIT.Location = New System.Drawing.Point(595, 77)
        Me.chkIsPIT.LockedEdit = True
        Me.chkIsPIT.Name = "chkIsPIT"
        Me.chkIsPIT.Size = New System.Drawing.Size(194, 18)
        Me.chkIsPIT.TabIndex = 27
        Me.chkIsPIT.TabStop = False
        Me.chkIsPIT.Text = "Cộng vào thu nhập chịu thuế TNCN"
        Me.chkIsPIT.UseVisualStyleBackColor = True
        '
        'chkIsJL
        '
        Me.chkIsJL.AutoSize = True
        Me.chkIsJL.Enabled = False
        Me.chkIsJL.Location = New System.Drawing.Point(595, 55)
        Me.chkIsJL.LockedEdit = False
        Me.chkIsJL.Name = "chkIsJL"
        Me.chkIsJL.Size = New System.Drawing.Size(153, 18)
        Me.chkIsJL.TabIndex = 26
        Me.chkIsJL.TabStop = False
        Me.chkIsJL.Text = "Cộng vào lương tính BHTN"
        Me.chkIsJL.UseVisualStyleBackColor = True
        '
        'chkIsHI
        '
        Me.chkIsHI.AutoSize = True
        Me.chkIsHI.Enabled = False
        Me.chkIsHI.Location = New System.Drawing.Point(595, 33)
        Me.chkIsHI.LockedEdit = False
        Me.chkIsHI.Name = "chkIsHI"
        Me.chkIsHI.Size = New System.Drawing.Size(154, 18)
        Me.chkIsHI.TabIndex = 25
        Me.chkIsHI.TabStop = False
        Me.chkIsHI.Text = "Cộng vào lương tính BHYT"
        Me.chkIsHI.UseVisualStyleBackColor = True
        '
        'chkIsSI
        '
        Me.chkIsSI.AutoSize = True
        Me.chkIsSI.Location = New System.Drawing.Point(595, 11)
        Me.chkIsSI.LockedEdit = True
        Me.chkIsSI.Name = "chkIsSI"
        Me.chkIsSI.Size = New System.Drawing.Size(154, 18)
        Me.chkIsSI.TabIndex = 24
        Me.chkIsSI.TabStop = False
        Me.chkIsSI.Text = "Cộng vào lương tính BHXH"
        Me.chkIsSI.UseVisualStyleBackColor = True
        '
        'txtAllowanceTypeName
        '
        Me.txtAllowanceTypeName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtAllowanceTypeName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceTypeName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtAllowanceTypeName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceTypeName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceTypeName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceTypeName.Border.Class = "TextBoxBorder"
        Me.txtAllowanceTypeName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAllowanceTypeName.Enabled = False
        Me.txtAllowanceTypeName.FocusHighlightEnabled = True
        Me.txtAllowanceTypeName.IsASCII = False
        Me.txtAllowanceTypeName.Location = New System.Drawing.Point(256, 54)
        Me.txtAllowanceTypeName.LockedEdit = False
        Me.txtAllowanceTypeName.Name = "txtAllowanceTypeName"
        Me.txtAllowanceTypeName.PreventEnterBeep = True
        Me.txtAllowanceTypeName.Size = New System.Drawing.Size(314, 20)
        Me.txtAllowanceTypeName.TabIndex = 13
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(10, 54)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(154, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 10
        Me.JS_Label3.Text = "Phân loại phụ cấp:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'txtAllowanceName
        '
        Me.txtAllowanceName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtAllowanceName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtAllowanceName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceName.Border.Class = "TextBoxBorder"
        Me.txtAllowanceName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAllowanceName.FocusHighlightEnabled = True
        Me.txtAllowanceName.IsASCII = False
        Me.txtAllowanceName.Location = New System.Drawing.Point(87, 32)
        Me.txtAllowanceName.LockedEdit = True
        Me.txtAllowanceName.MaxLength = 100
        Me.txtAllowanceName.Name = "txtAllowanceName"
        Me.txtAllowanceName.PreventEnterBeep = True
        Me.txtAllowanceName.Size = New System.Drawing.Size(483, 20)
        Me.txtAllowanceName.TabIndex = 9
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(10, 32)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(75, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 8
        Me.JS_Label2.Text = "Tên phụ cấp:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'chkIsLocked
        '
        Me.chkIsLocked.AutoSize = True
        Me.chkIsLocked.Location = New System.Drawing.Point(595, 121)
        Me.chkIsLocked.LockedEdit = True
        Me.chkIsLocked.Name = "chkIsLocked"
        Me.chkIsLocked.Size = New System.Drawing.Size(51, 18)
        Me.chkIsLocked.TabIndex = 6
        Me.chkIsLocked.TabStop = False
        Me.chkIsLocked.Text = "Khóa"
        Me.chkIsLocked.UseVisualStyleBackColor = True
        '
        'txtAllowanceID
        '
        Me.txtAllowanceID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtAllowanceID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtAllowanceID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceID.Border.Class = "TextBoxBorder"
        Me.txtAllowanceID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAllowanceID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAllowanceID.FocusHighlightEnabled = True
        Me.txtAllowanceID.IsASCII = False
        Me.txtAllowanceID.Location = New System.Drawing.Point(87, 10)
        Me.txtAllowanceID.LockedEdit = True
        Me.txtAllowanceID.MaxLength = 10
        Me.txtAllowanceID.Name = "txtAllowanceID"
        Me.txtAllowanceID.PreventEnterBeep = True
        Me.txtAllowanceID.Size = New System.Drawing.Size(100, 20)
        Me.txtAllowanceID.TabIndex = 1
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(10, 10)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(75, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Mã phụ cấp:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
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
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Libs.JS_eItemAlignment.Left
        Me.JS_ActionBar1.Group2Alignment = Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 181)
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
        Me.JS_ActionBar1.TabIndex = 1
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'dgvList
        '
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
        Me.dgvList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvList.ControlAutoShow = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvList.EnabledTop = True
        Me.dgvList.EnterMode = Libs.JS_Grid.EnterModeValue.None
        Me.dgvList.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvList.IsFindAuto = True
        Me.dgvList.IsHideZero = False
        Me.dgvList.IsMenu = True
        Me.dgvList.IsSearchBarEnable = True
        Me.dgvList.IsShow = False
        Me.dgvList.IsUseAdvMenu = False
        Me.dgvList.IsUsedID = True
        Me.dgvList.IsUseSearchBar = True
        Me.dgvList.IsUseSummaryBar = True
        Me.dgvList.Location = New System.Drawing.Point(100, 27)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = False
        Me.dgvList.Size = New System.Drawing.Size(92, 64)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.SQLException = ""
        Me.dgvList.SQLNoRow = ""
        Me.dgvList.SQLOrder = ""
        Me.dgvList.SQLResult = ""
        Me.dgvList.SQLSelect = ""
        Me.dgvList.SQLWhere = ""
        Me.dgvList.TabIndex = 2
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
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SuperTabControl1.Location = New System.Drawing.Point(3, 3)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.ReorderTabsEnabled = True
        Me.SuperTabControl1.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl1.SelectedTabIndex = 1
        Me.SuperTabControl1.Size = New System.Drawing.Size(1002, 173)
        Me.SuperTabControl1.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl1.TabIndex = 0
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2})
        Me.SuperTabControl1.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.DotNet
        Me.SuperTabControl1.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.JS_Panel2)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(1002, 150)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "Thông tin phụ cấp"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.JS_Panel1)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(1002, 150)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.cmbACode5ID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label10)
        Me.JS_Panel1.Controls.Add(Me.cmbACode4ID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label11)
        Me.JS_Panel1.Controls.Add(Me.cmbACode3ID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label12)
        Me.JS_Panel1.Controls.Add(Me.cmbACode2ID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label13)
        Me.JS_Panel1.Controls.Add(Me.cmbACode1ID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label14)
        Me.JS_Panel1.Controls.Add(Me.cmbCostID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label15)
        Me.JS_Panel1.Controls.Add(Me.cmbJobID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label16)
        Me.JS_Panel1.Controls.Add(Me.cmbCostAcctID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label17)
        Me.JS_Panel1.Controls.Add(Me.cmbSalaryAcctID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label18)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(1002, 150)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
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
        Me.cmbACode5ID.Location = New System.Drawing.Point(353, 98)
        Me.cmbACode5ID.LockedEdit = True
        Me.cmbACode5ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode5ID.Name = "cmbACode5ID"
        Me.cmbACode5ID.PreventEnterBeep = True
        Me.cmbACode5ID.RowHeadersVisible = True
        Me.cmbACode5ID.SelectedIndex = -1
        Me.cmbACode5ID.SelectedValue = ""
        Me.cmbACode5ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode5ID.SQLSearchID = Nothing
        Me.cmbACode5ID.SQLTableName = Nothing
        Me.cmbACode5ID.SQLValueMember = Nothing
        Me.cmbACode5ID.TabIndex = 17
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(249, 98)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(102, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 16
        Me.JS_Label10.Text = "Mã phân tích 5:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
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
        Me.cmbACode4ID.Location = New System.Drawing.Point(353, 76)
        Me.cmbACode4ID.LockedEdit = True
        Me.cmbACode4ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode4ID.Name = "cmbACode4ID"
        Me.cmbACode4ID.PreventEnterBeep = True
        Me.cmbACode4ID.RowHeadersVisible = True
        Me.cmbACode4ID.SelectedIndex = -1
        Me.cmbACode4ID.SelectedValue = ""
        Me.cmbACode4ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode4ID.SQLSearchID = Nothing
        Me.cmbACode4ID.SQLTableName = Nothing
        Me.cmbACode4ID.SQLValueMember = Nothing
        Me.cmbACode4ID.TabIndex = 15
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(249, 76)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(102, 20)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 14
        Me.JS_Label11.Text = "Mã phân tích 4:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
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
        Me.cmbACode3ID.Location = New System.Drawing.Point(353, 54)
        Me.cmbACode3ID.LockedEdit = True
        Me.cmbACode3ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode3ID.Name = "cmbACode3ID"
        Me.cmbACode3ID.PreventEnterBeep = True
        Me.cmbACode3ID.RowHeadersVisible = True
        Me.cmbACode3ID.SelectedIndex = -1
        Me.cmbACode3ID.SelectedValue = ""
        Me.cmbACode3ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode3ID.SQLSearchID = Nothing
        Me.cmbACode3ID.SQLTableName = Nothing
        Me.cmbACode3ID.SQLValueMember = Nothing
        Me.cmbACode3ID.TabIndex = 13
        '
        'JS_Label12
        '
        Me.JS_Label12.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.ForeColor = System.Drawing.Color.White
        Me.JS_Label12.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label12.GradientRightToLeft = False
        Me.JS_Label12.Location = New System.Drawing.Point(249, 54)
        Me.JS_Label12.Name = "JS_Label12"
        Me.JS_Label12.Size = New System.Drawing.Size(102, 20)
        Me.JS_Label12.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.TabIndex = 12
        Me.JS_Label12.Text = "Mã phân tích 3:"
        Me.JS_Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label12.UseGradient = False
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
        Me.cmbACode2ID.Location = New System.Drawing.Point(353, 32)
        Me.cmbACode2ID.LockedEdit = True
        Me.cmbACode2ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode2ID.Name = "cmbACode2ID"
        Me.cmbACode2ID.PreventEnterBeep = True
        Me.cmbACode2ID.RowHeadersVisible = True
        Me.cmbACode2ID.SelectedIndex = -1
        Me.cmbACode2ID.SelectedValue = ""
        Me.cmbACode2ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode2ID.SQLSearchID = Nothing
        Me.cmbACode2ID.SQLTableName = Nothing
        Me.cmbACode2ID.SQLValueMember = Nothing
        Me.cmbACode2ID.TabIndex = 11
        '
        'JS_Label13
        '
        Me.JS_Label13.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.ForeColor = System.Drawing.Color.White
        Me.JS_Label13.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label13.GradientRightToLeft = False
        Me.JS_Label13.Location = New System.Drawing.Point(249, 32)
        Me.JS_Label13.Name = "JS_Label13"
        Me.JS_Label13.Size = New System.Drawing.Size(102, 20)
        Me.JS_Label13.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.TabIndex = 10
        Me.JS_Label13.Text = "Mã phân tích 2:"
        Me.JS_Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label13.UseGradient = False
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
        Me.cmbACode1ID.Location = New System.Drawing.Point(353, 10)
        Me.cmbACode1ID.LockedEdit = True
        Me.cmbACode1ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode1ID.Name = "cmbACode1ID"
        Me.cmbACode1ID.PreventEnterBeep = True
        Me.cmbACode1ID.RowHeadersVisible = True
        Me.cmbACode1ID.SelectedIndex = -1
        Me.cmbACode1ID.SelectedValue = ""
        Me.cmbACode1ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode1ID.SQLSearchID = Nothing
        Me.cmbACode1ID.SQLTableName = Nothing
        Me.cmbACode1ID.SQLValueMember = Nothing
        Me.cmbACode1ID.TabIndex = 9
        '
        'JS_Label14
        '
        Me.JS_Label14.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.ForeColor = System.Drawing.Color.White
        Me.JS_Label14.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label14.GradientRightToLeft = False
        Me.JS_Label14.Location = New System.Drawing.Point(249, 10)
        Me.JS_Label14.Name = "JS_Label14"
        Me.JS_Label14.Size = New System.Drawing.Size(102, 20)
        Me.JS_Label14.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.TabIndex = 8
        Me.JS_Label14.Text = "Mã phân tích 1:"
        Me.JS_Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label14.UseGradient = False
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
        Me.cmbCostID.Location = New System.Drawing.Point(123, 76)
        Me.cmbCostID.LockedEdit = True
        Me.cmbCostID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbCostID.Name = "cmbCostID"
        Me.cmbCostID.PreventEnterBeep = True
        Me.cmbCostID.RowHeadersVisible = True
        Me.cmbCostID.SelectedIndex = -1
        Me.cmbCostID.SelectedValue = ""
        Me.cmbCostID.Size = New System.Drawing.Size(100, 20)
        Me.cmbCostID.SQLSearchID = Nothing
        Me.cmbCostID.SQLTableName = Nothing
        Me.cmbCostID.SQLValueMember = Nothing
        Me.cmbCostID.TabIndex = 7
        '
        'JS_Label15
        '
        Me.JS_Label15.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.ForeColor = System.Drawing.Color.White
        Me.JS_Label15.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label15.GradientRightToLeft = False
        Me.JS_Label15.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label15.Name = "JS_Label15"
        Me.JS_Label15.Size = New System.Drawing.Size(109, 20)
        Me.JS_Label15.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.TabIndex = 6
        Me.JS_Label15.Text = "Mục phí:"
        Me.JS_Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label15.UseGradient = False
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
        Me.cmbJobID.Location = New System.Drawing.Point(123, 54)
        Me.cmbJobID.LockedEdit = True
        Me.cmbJobID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbJobID.Name = "cmbJobID"
        Me.cmbJobID.PreventEnterBeep = True
        Me.cmbJobID.RowHeadersVisible = True
        Me.cmbJobID.SelectedIndex = -1
        Me.cmbJobID.SelectedValue = ""
        Me.cmbJobID.Size = New System.Drawing.Size(100, 20)
        Me.cmbJobID.SQLSearchID = Nothing
        Me.cmbJobID.SQLTableName = Nothing
        Me.cmbJobID.SQLValueMember = Nothing
        Me.cmbJobID.TabIndex = 5
        '
        'JS_Label16
        '
        Me.JS_Label16.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.ForeColor = System.Drawing.Color.White
        Me.JS_Label16.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label16.GradientRightToLeft = False
        Me.JS_Label16.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label16.Name = "JS_Label16"
        Me.JS_Label16.Size = New System.Drawing.Size(109, 20)
        Me.JS_Label16.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.TabIndex = 4
        Me.JS_Label16.Text = "Trung tâm chi phí:"
        Me.JS_Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label16.UseGradient = False
        '
        'cmbCostAcctID
        '
        Me.cmbCostAcctID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbCostAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCostAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbCostAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCostAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCostAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCostAcctID.Border.Class = "TextBoxBorder"
        Me.cmbCostAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbCostAcctID.Cached = Nothing
        Me.cmbCostAcctID.CacheID = Nothing
        Me.cmbCostAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbCostAcctID.ColumnHeadersVisible = True
        Me.cmbCostAcctID.ColumnShow = CType(2, Byte)
        Me.cmbCostAcctID.FillterVisible = False
        Me.cmbCostAcctID.FocusHighlightEnabled = True
        Me.cmbCostAcctID.iAllow = CType(0, Byte)
        Me.cmbCostAcctID.iOption = CType(0, Byte)
        Me.cmbCostAcctID.IsASCII = True
        Me.cmbCostAcctID.IsEmbed = False
        Me.cmbCostAcctID.IsUseSP = False
        Me.cmbCostAcctID.Location = New System.Drawing.Point(123, 32)
        Me.cmbCostAcctID.LockedEdit = True
        Me.cmbCostAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbCostAcctID.Name = "cmbCostAcctID"
        Me.cmbCostAcctID.PreventEnterBeep = True
        Me.cmbCostAcctID.RowHeadersVisible = True
        Me.cmbCostAcctID.SelectedIndex = -1
        Me.cmbCostAcctID.SelectedValue = ""
        Me.cmbCostAcctID.Size = New System.Drawing.Size(100, 20)
        Me.cmbCostAcctID.SQLSearchID = Nothing
        Me.cmbCostAcctID.SQLTableName = Nothing
        Me.cmbCostAcctID.SQLValueMember = Nothing
        Me.cmbCostAcctID.TabIndex = 3
        '
        'JS_Label17
        '
        Me.JS_Label17.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.ForeColor = System.Drawing.Color.White
        Me.JS_Label17.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label17.GradientRightToLeft = False
        Me.JS_Label17.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label17.Name = "JS_Label17"
        Me.JS_Label17.Size = New System.Drawing.Size(109, 20)
        Me.JS_Label17.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.TabIndex = 2
        Me.JS_Label17.Text = "Tài khoản đối ứng:"
        Me.JS_Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label17.UseGradient = False
        '
        'cmbSalaryAcctID
        '
        Me.cmbSalaryAcctID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbSalaryAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbSalaryAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryAcctID.Border.Class = "TextBoxBorder"
        Me.cmbSalaryAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbSalaryAcctID.Cached = Nothing
        Me.cmbSalaryAcctID.CacheID = Nothing
        Me.cmbSalaryAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbSalaryAcctID.ColumnHeadersVisible = True
        Me.cmbSalaryAcctID.ColumnShow = CType(2, Byte)
        Me.cmbSalaryAcctID.FillterVisible = False
        Me.cmbSalaryAcctID.FocusHighlightEnabled = True
        Me.cmbSalaryAcctID.iAllow = CType(0, Byte)
        Me.cmbSalaryAcctID.iOption = CType(0, Byte)
        Me.cmbSalaryAcctID.IsASCII = True
        Me.cmbSalaryAcctID.IsEmbed = False
        Me.cmbSalaryAcctID.IsUseSP = False
        Me.cmbSalaryAcctID.Location = New System.Drawing.Point(123, 10)
        Me.cmbSalaryAcctID.LockedEdit = True
        Me.cmbSalaryAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbSalaryAcctID.Name = "cmbSalaryAcctID"
        Me.cmbSalaryAcctID.PreventEnterBeep = True
        Me.cmbSalaryAcctID.RowHeadersVisible = True
        Me.cmbSalaryAcctID.SelectedIndex = -1
        Me.cmbSalaryAcctID.SelectedValue = ""
        Me.cmbSalaryAcctID.Size = New System.Drawing.Size(100, 20)
        Me.cmbSalaryAcctID.SQLSearchID = Nothing
        Me.cmbSalaryAcctID.SQLTableName = Nothing
        Me.cmbSalaryAcctID.SQLValueMember = Nothing
        Me.cmbSalaryAcctID.TabIndex = 1
        '
        'JS_Label18
        '
        Me.JS_Label18.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.ForeColor = System.Drawing.Color.White
        Me.JS_Label18.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label18.GradientRightToLeft = False
        Me.JS_Label18.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label18.Name = "JS_Label18"
        Me.JS_Label18.Size = New System.Drawing.Size(109, 20)
        Me.JS_Label18.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.TabIndex = 0
        Me.JS_Label18.Text = "Tài khoản tiền lương:"
        Me.JS_Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label18.UseGradient = False
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "Định khoản"
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(3, 176)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1002, 5)
        Me.Label1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(3, 207)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1002, 5)
        Me.Label2.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvList)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 212)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1002, 498)
        Me.Panel1.TabIndex = 6
        '
        'nudiApp
        '
        Me.nudiApp.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiApp.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiApp.Enabled = False
        Me.nudiApp.FocusColor = System.Drawing.Color.Yellow
        Me.nudiApp.Location = New System.Drawing.Point(868, 120)
        Me.nudiApp.LockedEdit = False
        Me.nudiApp.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudiApp.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiApp.Name = "nudiApp"
        Me.nudiApp.Size = New System.Drawing.Size(52, 20)
        Me.nudiApp.TabIndex = 35
        Me.nudiApp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiApp.ThousandsSeparator = True
        '
        'HR_frmAllowanceList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 713)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SuperTabControl1)
        Me.KeyPreview = True
        Me.Name = "HR_frmAllowanceList"
        Me.Text = "Phụ cấp"
        Me.JS_Panel2.ResumeLayout(False)
        Me.JS_Panel2.PerformLayout()
        CType(Me.nudiDec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.nudiApp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
