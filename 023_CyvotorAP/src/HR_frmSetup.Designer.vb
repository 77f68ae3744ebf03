Partial Class HR_frmSetup
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HR_frmSetup))
        Me.JS_GroupBox3 = New Cyvotor.Libs.JS_GroupBox
        Me.chkIsSkill2Bonus = New Cyvotor.Libs.JS_CheckBox
        Me.nudiYearSN = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label23 = New Cyvotor.Libs.JS_Label
        Me.btnPeriodLocked = New Cyvotor.Libs.JS_Button
        Me.chkIsNullTimeIn = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsNullTimeOut = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsSumBonusRate = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsBonusCalcTG = New Cyvotor.Libs.JS_CheckBox
        Me.txtiPITFree = New Cyvotor.Libs.JS_TextBox
        Me.cmbiPITFree = New Cyvotor.Libs.JS_ComboEx
        Me.chkiBranch = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsUseScale = New Cyvotor.Libs.JS_CheckBox
        Me.JS_Label27 = New Cyvotor.Libs.JS_Label
        Me.JS_GroupBox2 = New Cyvotor.Libs.JS_GroupBox
        Me.nudMaxSalaryJL = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label25 = New Cyvotor.Libs.JS_Label
        Me.nudMaxSalaryHI = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label24 = New Cyvotor.Libs.JS_Label
        Me.nudMinInsurDay = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label15 = New Cyvotor.Libs.JS_Label
        Me.nudMaxSalarySI = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label14 = New Cyvotor.Libs.JS_Label
        Me.nudInsurJoblessC = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label
        Me.nudMinSalarySI = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudInsurJoblessE = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label35 = New Cyvotor.Libs.JS_Label
        Me.JS_Label13 = New Cyvotor.Libs.JS_Label
        Me.nudInsurHealthC = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label
        Me.nudInsurHealthE = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label
        Me.nudInsurSocialC = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label
        Me.nudInsurSocialE = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label
        Me.nudMaxSalaryUF = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label21 = New Cyvotor.Libs.JS_Label
        Me.nudAmtUFC = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label17 = New Cyvotor.Libs.JS_Label
        Me.nudAmtUFE = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label18 = New Cyvotor.Libs.JS_Label
        Me.nudRatioUFC = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label19 = New Cyvotor.Libs.JS_Label
        Me.nudRatioUFE = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label20 = New Cyvotor.Libs.JS_Label
        Me.JS_Label16 = New Cyvotor.Libs.JS_Label
        Me.JS_GroupBox1 = New Cyvotor.Libs.JS_GroupBox
        Me.nudiVLYearCalc = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label22 = New Cyvotor.Libs.JS_Label
        Me.txtiDayOff = New Cyvotor.Libs.JS_TextBox
        Me.cmbiDayOff = New Cyvotor.Libs.JS_ComboEx
        Me.nudVLYearSave = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label34 = New Cyvotor.Libs.JS_Label
        Me.nudVLYearBal = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label33 = New Cyvotor.Libs.JS_Label
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label
        Me.nudDecDay = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label
        Me.nudDecHour = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label
        Me.nudWorkHour = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.JS_GroupBox5 = New Cyvotor.Libs.JS_GroupBox
        Me.txtiUnion = New Cyvotor.Libs.JS_TextBox
        Me.cmbiUF = New Cyvotor.Libs.JS_ComboEx
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel
        Me.JS_GroupBox6 = New Cyvotor.Libs.JS_GroupBox
        Me.cmbPITAcctID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label30 = New Cyvotor.Libs.JS_Label
        Me.cmbUFAcctID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label
        Me.cmbJLAcctID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label29 = New Cyvotor.Libs.JS_Label
        Me.cmbHIAcctID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label
        Me.cmbSIAcctID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.JS_GroupBox3.SuspendLayout()
        CType(Me.nudiYearSN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_GroupBox2.SuspendLayout()
        CType(Me.nudMaxSalaryJL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMaxSalaryHI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMinInsurDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMaxSalarySI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInsurJoblessC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMinSalarySI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInsurJoblessE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInsurHealthC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInsurHealthE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInsurSocialC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInsurSocialE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMaxSalaryUF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAmtUFC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAmtUFE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRatioUFC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRatioUFE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_GroupBox1.SuspendLayout()
        CType(Me.nudiVLYearCalc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudVLYearSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudVLYearBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDecDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDecHour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWorkHour, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.JS_GroupBox5.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        Me.JS_Panel2.SuspendLayout()
        Me.JS_GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        'JS_GroupBox3
        Me.JS_GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox3.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox3.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox3.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.None
        Me.JS_GroupBox3.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox3.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox3.BorderThickness = 1.0!
        Me.JS_GroupBox3.BorderTitle = False
        Me.JS_GroupBox3.Controls.Add(Me.chkIsSkill2Bonus)
        Me.JS_GroupBox3.Controls.Add(Me.nudiYearSN)
        Me.JS_GroupBox3.Controls.Add(Me.JS_Label23)
        Me.JS_GroupBox3.Controls.Add(Me.btnPeriodLocked)
        Me.JS_GroupBox3.Controls.Add(Me.chkIsNullTimeIn)
        Me.JS_GroupBox3.Controls.Add(Me.chkIsNullTimeOut)
        Me.JS_GroupBox3.Controls.Add(Me.chkIsSumBonusRate)
        Me.JS_GroupBox3.Controls.Add(Me.chkIsBonusCalcTG)
        Me.JS_GroupBox3.Controls.Add(Me.txtiPITFree)
        Me.JS_GroupBox3.Controls.Add(Me.cmbiPITFree)
        Me.JS_GroupBox3.Controls.Add(Me.chkiBranch)
        Me.JS_GroupBox3.Controls.Add(Me.chkIsUseScale)
        Me.JS_GroupBox3.Controls.Add(Me.JS_Label27)
        Me.JS_GroupBox3.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox3.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox3.Location = New System.Drawing.Point(9, 3)
        Me.JS_GroupBox3.Name = "JS_GroupBox3"
        Me.JS_GroupBox3.PaintGroupBox = True
        Me.JS_GroupBox3.RoundCorners = 3
        Me.JS_GroupBox3.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox3.ShadowControl = False
        Me.JS_GroupBox3.ShadowThickness = 3
        Me.JS_GroupBox3.Size = New System.Drawing.Size(302, 342)
        Me.JS_GroupBox3.TabIndex = 0
        Me.JS_GroupBox3.TabStop = False
        Me.JS_GroupBox3.Text = "Thông tin khác"
        Me.JS_GroupBox3.Value = CType(0, Byte)
        'chkIsSkill2Bonus
        Me.chkIsSkill2Bonus.AutoSize = True
        Me.chkIsSkill2Bonus.Enabled = False
        Me.chkIsSkill2Bonus.Location = New System.Drawing.Point(10, 138)
        Me.chkIsSkill2Bonus.LockedEdit = True
        Me.chkIsSkill2Bonus.Name = "chkIsSkill2Bonus"
        Me.chkIsSkill2Bonus.Size = New System.Drawing.Size(222, 18)
        Me.chkIsSkill2Bonus.TabIndex = 7
        Me.chkIsSkill2Bonus.TabStop = False
        Me.chkIsSkill2Bonus.Text = "Sử dụng Hệ số kỹ năng làm hệ số Bonus"
        Me.chkIsSkill2Bonus.UseVisualStyleBackColor = True
        'nudiYearSN
        Me.nudiYearSN.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiYearSN.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiYearSN.FocusColor = System.Drawing.Color.Yellow
        Me.nudiYearSN.Location = New System.Drawing.Point(232, 216)
        Me.nudiYearSN.LockedEdit = True
        Me.nudiYearSN.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudiYearSN.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiYearSN.Name = "nudiYearSN"
        Me.nudiYearSN.Size = New System.Drawing.Size(58, 20)
        Me.nudiYearSN.TabIndex = 11
        Me.nudiYearSN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiYearSN.ThousandsSeparator = True
        'JS_Label23
        Me.JS_Label23.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.ForeColor = System.Drawing.Color.White
        Me.JS_Label23.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label23.GradientRightToLeft = False
        Me.JS_Label23.Location = New System.Drawing.Point(10, 216)
        Me.JS_Label23.Name = "JS_Label23"
        Me.JS_Label23.Size = New System.Drawing.Size(220, 20)
        Me.JS_Label23.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.TabIndex = 10
        Me.JS_Label23.Text = "Năm thâm niên tính đơn giá lương thâm niên:"
        Me.JS_Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label23.UseGradient = False
        'btnPeriodLocked
        Me.btnPeriodLocked.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPeriodLocked.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnPeriodLocked.Image = My.Resources.Resources.Key16
        Me.btnPeriodLocked.Location = New System.Drawing.Point(12, 308)
        Me.btnPeriodLocked.LockedEdit = False
        Me.btnPeriodLocked.Name = "btnPeriodLocked"
        Me.btnPeriodLocked.Size = New System.Drawing.Size(279, 23)
        Me.btnPeriodLocked.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnPeriodLocked.TabIndex = 12
        Me.btnPeriodLocked.Tag2 = Nothing
        Me.btnPeriodLocked.Text = "Khóa kỳ tính lương"
        'chkIsNullTimeIn
        Me.chkIsNullTimeIn.AutoSize = True
        Me.chkIsNullTimeIn.Location = New System.Drawing.Point(10, 192)
        Me.chkIsNullTimeIn.LockedEdit = True
        Me.chkIsNullTimeIn.Name = "chkIsNullTimeIn"
        Me.chkIsNullTimeIn.Size = New System.Drawing.Size(241, 18)
        Me.chkIsNullTimeIn.TabIndex = 9
        Me.chkIsNullTimeIn.TabStop = False
        Me.chkIsNullTimeIn.Text = "Khi không có giờ vào, tự động lấy giờ vào ca"
        Me.chkIsNullTimeIn.UseVisualStyleBackColor = True
        'chkIsNullTimeOut
        Me.chkIsNullTimeOut.AutoSize = True
        Me.chkIsNullTimeOut.Location = New System.Drawing.Point(10, 169)
        Me.chkIsNullTimeOut.LockedEdit = True
        Me.chkIsNullTimeOut.Name = "chkIsNullTimeOut"
        Me.chkIsNullTimeOut.Size = New System.Drawing.Size(230, 18)
        Me.chkIsNullTimeOut.TabIndex = 8
        Me.chkIsNullTimeOut.TabStop = False
        Me.chkIsNullTimeOut.Text = "Khi không có giờ ra, tự động lấy giờ tan ca"
        Me.chkIsNullTimeOut.UseVisualStyleBackColor = True
        'chkIsSumBonusRate
        Me.chkIsSumBonusRate.AutoSize = True
        Me.chkIsSumBonusRate.Enabled = False
        Me.chkIsSumBonusRate.Location = New System.Drawing.Point(10, 115)
        Me.chkIsSumBonusRate.LockedEdit = True
        Me.chkIsSumBonusRate.Name = "chkIsSumBonusRate"
        Me.chkIsSumBonusRate.Size = New System.Drawing.Size(227, 18)
        Me.chkIsSumBonusRate.TabIndex = 6
        Me.chkIsSumBonusRate.TabStop = False
        Me.chkIsSumBonusRate.Text = "Không tách riêng % phần lương TC/CN/LE"
        Me.chkIsSumBonusRate.UseVisualStyleBackColor = True
        'chkIsBonusCalcTG
        Me.chkIsBonusCalcTG.AutoSize = True
        Me.chkIsBonusCalcTG.Enabled = False
        Me.chkIsBonusCalcTG.Location = New System.Drawing.Point(10, 92)
        Me.chkIsBonusCalcTG.LockedEdit = True
        Me.chkIsBonusCalcTG.Name = "chkIsBonusCalcTG"
        Me.chkIsBonusCalcTG.Size = New System.Drawing.Size(250, 18)
        Me.chkIsBonusCalcTG.TabIndex = 5
        Me.chkIsBonusCalcTG.TabStop = False
        Me.chkIsBonusCalcTG.Text = "Tính lương thời gian cho công TC/NG/CĐ/CN/..."
        Me.chkIsBonusCalcTG.UseVisualStyleBackColor = True
        'txtiPITFree
        Me.txtiPITFree.BackColor = System.Drawing.SystemColors.Window
        Me.txtiPITFree.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiPITFree.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtiPITFree.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiPITFree.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiPITFree.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiPITFree.Border.Class = "TextBoxBorder"
        Me.txtiPITFree.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtiPITFree.Enabled = False
        Me.txtiPITFree.FocusHighlightEnabled = True
        Me.txtiPITFree.IsASCII = False
        Me.txtiPITFree.Location = New System.Drawing.Point(191, 20)
        Me.txtiPITFree.LockedEdit = False
        Me.txtiPITFree.Name = "txtiPITFree"
        Me.txtiPITFree.PreventEnterBeep = True
        Me.txtiPITFree.Size = New System.Drawing.Size(98, 20)
        Me.txtiPITFree.TabIndex = 2
        'cmbiPITFree
        Me.cmbiPITFree.BackColor = System.Drawing.SystemColors.Window
        Me.cmbiPITFree.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiPITFree.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbiPITFree.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiPITFree.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiPITFree.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiPITFree.Border.Class = "TextBoxBorder"
        Me.cmbiPITFree.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbiPITFree.Cached = Nothing
        Me.cmbiPITFree.CacheID = Nothing
        Me.cmbiPITFree.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbiPITFree.ColumnHeadersVisible = True
        Me.cmbiPITFree.ColumnShow = CType(2, Byte)
        Me.cmbiPITFree.FillterVisible = False
        Me.cmbiPITFree.FocusHighlightEnabled = True
        Me.cmbiPITFree.iAllow = CType(0, Byte)
        Me.cmbiPITFree.iOption = CType(0, Byte)
        Me.cmbiPITFree.IsASCII = True
        Me.cmbiPITFree.IsEmbed = False
        Me.cmbiPITFree.IsUseSP = False
        Me.cmbiPITFree.Location = New System.Drawing.Point(148, 20)
        Me.cmbiPITFree.LockedEdit = True
        Me.cmbiPITFree.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbiPITFree.Name = "cmbiPITFree"
        Me.cmbiPITFree.PreventEnterBeep = True
        Me.cmbiPITFree.RowHeadersVisible = True
        Me.cmbiPITFree.SelectedIndex = -1
        Me.cmbiPITFree.SelectedValue = ""
        Me.cmbiPITFree.Size = New System.Drawing.Size(40, 20)
        Me.cmbiPITFree.SQLSearchID = Nothing
        Me.cmbiPITFree.SQLTableName = ""
        Me.cmbiPITFree.SQLValueMember = Nothing
        Me.cmbiPITFree.TabIndex = 1
        'chkiBranch
        Me.chkiBranch.AutoSize = True
        Me.chkiBranch.Enabled = False
        Me.chkiBranch.Location = New System.Drawing.Point(10, 69)
        Me.chkiBranch.LockedEdit = True
        Me.chkiBranch.Name = "chkiBranch"
        Me.chkiBranch.Size = New System.Drawing.Size(171, 18)
        Me.chkiBranch.TabIndex = 4
        Me.chkiBranch.TabStop = False
        Me.chkiBranch.Text = "Dữ liệu chi nhánh là phụ thuộc"
        Me.chkiBranch.UseVisualStyleBackColor = True
        'chkIsUseScale
        Me.chkIsUseScale.AutoSize = True
        Me.chkIsUseScale.Enabled = False
        Me.chkIsUseScale.Location = New System.Drawing.Point(10, 46)
        Me.chkIsUseScale.LockedEdit = True
        Me.chkIsUseScale.Name = "chkIsUseScale"
        Me.chkIsUseScale.Size = New System.Drawing.Size(155, 18)
        Me.chkIsUseScale.TabIndex = 3
        Me.chkIsUseScale.TabStop = False
        Me.chkIsUseScale.Text = "Sử dụng thang bảng lương"
        Me.chkIsUseScale.UseVisualStyleBackColor = True
        'JS_Label27
        Me.JS_Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label27.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.ForeColor = System.Drawing.Color.White
        Me.JS_Label27.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label27.GradientRightToLeft = False
        Me.JS_Label27.Location = New System.Drawing.Point(10, 20)
        Me.JS_Label27.Name = "JS_Label27"
        Me.JS_Label27.Size = New System.Drawing.Size(135, 20)
        Me.JS_Label27.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.TabIndex = 0
        Me.JS_Label27.Text = "Quy định miễn thuế TNCN:"
        Me.JS_Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label27.UseGradient = False
        'JS_GroupBox2
        Me.JS_GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox2.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox2.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox2.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.None
        Me.JS_GroupBox2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox2.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox2.BorderThickness = 1.0!
        Me.JS_GroupBox2.BorderTitle = False
        Me.JS_GroupBox2.Controls.Add(Me.nudMaxSalaryJL)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label25)
        Me.JS_GroupBox2.Controls.Add(Me.nudMaxSalaryHI)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label24)
        Me.JS_GroupBox2.Controls.Add(Me.nudMinInsurDay)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label15)
        Me.JS_GroupBox2.Controls.Add(Me.nudMaxSalarySI)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label14)
        Me.JS_GroupBox2.Controls.Add(Me.nudInsurJoblessC)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label12)
        Me.JS_GroupBox2.Controls.Add(Me.nudMinSalarySI)
        Me.JS_GroupBox2.Controls.Add(Me.nudInsurJoblessE)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label35)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label13)
        Me.JS_GroupBox2.Controls.Add(Me.nudInsurHealthC)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label10)
        Me.JS_GroupBox2.Controls.Add(Me.nudInsurHealthE)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label11)
        Me.JS_GroupBox2.Controls.Add(Me.nudInsurSocialC)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label8)
        Me.JS_GroupBox2.Controls.Add(Me.nudInsurSocialE)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label9)
        Me.JS_GroupBox2.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox2.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox2.Location = New System.Drawing.Point(8, 3)
        Me.JS_GroupBox2.Name = "JS_GroupBox2"
        Me.JS_GroupBox2.PaintGroupBox = True
        Me.JS_GroupBox2.RoundCorners = 3
        Me.JS_GroupBox2.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox2.ShadowControl = False
        Me.JS_GroupBox2.ShadowThickness = 3
        Me.JS_GroupBox2.Size = New System.Drawing.Size(301, 364)
        Me.JS_GroupBox2.TabIndex = 0
        Me.JS_GroupBox2.TabStop = False
        Me.JS_GroupBox2.Text = "Thông số Module bảo hiểm:"
        Me.JS_GroupBox2.Value = CType(0, Byte)
        'nudMaxSalaryJL
        Me.nudMaxSalaryJL.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudMaxSalaryJL.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudMaxSalaryJL.FocusColor = System.Drawing.Color.Yellow
        Me.nudMaxSalaryJL.Location = New System.Drawing.Point(169, 213)
        Me.nudMaxSalaryJL.LockedEdit = True
        Me.nudMaxSalaryJL.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudMaxSalaryJL.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudMaxSalaryJL.Name = "nudMaxSalaryJL"
        Me.nudMaxSalaryJL.Size = New System.Drawing.Size(121, 20)
        Me.nudMaxSalaryJL.TabIndex = 16
        Me.nudMaxSalaryJL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMaxSalaryJL.ThousandsSeparator = True
        'JS_Label25
        Me.JS_Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label25.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.ForeColor = System.Drawing.Color.White
        Me.JS_Label25.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label25.GradientRightToLeft = False
        Me.JS_Label25.Location = New System.Drawing.Point(10, 213)
        Me.JS_Label25.Name = "JS_Label25"
        Me.JS_Label25.Size = New System.Drawing.Size(157, 20)
        Me.JS_Label25.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.TabIndex = 15
        Me.JS_Label25.Text = "Mức lương tối đa đóng BHTN:"
        Me.JS_Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label25.UseGradient = False
        'nudMaxSalaryHI
        Me.nudMaxSalaryHI.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudMaxSalaryHI.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudMaxSalaryHI.FocusColor = System.Drawing.Color.Yellow
        Me.nudMaxSalaryHI.Location = New System.Drawing.Point(169, 138)
        Me.nudMaxSalaryHI.LockedEdit = True
        Me.nudMaxSalaryHI.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudMaxSalaryHI.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudMaxSalaryHI.Name = "nudMaxSalaryHI"
        Me.nudMaxSalaryHI.Size = New System.Drawing.Size(121, 20)
        Me.nudMaxSalaryHI.TabIndex = 10
        Me.nudMaxSalaryHI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMaxSalaryHI.ThousandsSeparator = True
        'JS_Label24
        Me.JS_Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label24.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.ForeColor = System.Drawing.Color.White
        Me.JS_Label24.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label24.GradientRightToLeft = False
        Me.JS_Label24.Location = New System.Drawing.Point(10, 138)
        Me.JS_Label24.Name = "JS_Label24"
        Me.JS_Label24.Size = New System.Drawing.Size(157, 20)
        Me.JS_Label24.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.TabIndex = 9
        Me.JS_Label24.Text = "Mức lương tối đa đóng BHYT:"
        Me.JS_Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label24.UseGradient = False
        'nudMinInsurDay
        Me.nudMinInsurDay.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudMinInsurDay.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudMinInsurDay.FocusColor = System.Drawing.Color.Yellow
        Me.nudMinInsurDay.Location = New System.Drawing.Point(169, 20)
        Me.nudMinInsurDay.LockedEdit = True
        Me.nudMinInsurDay.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudMinInsurDay.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudMinInsurDay.Name = "nudMinInsurDay"
        Me.nudMinInsurDay.Size = New System.Drawing.Size(121, 20)
        Me.nudMinInsurDay.TabIndex = 1
        Me.nudMinInsurDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMinInsurDay.ThousandsSeparator = True
        'JS_Label15
        Me.JS_Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label15.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.ForeColor = System.Drawing.Color.White
        Me.JS_Label15.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label15.GradientRightToLeft = False
        Me.JS_Label15.Location = New System.Drawing.Point(10, 20)
        Me.JS_Label15.Name = "JS_Label15"
        Me.JS_Label15.Size = New System.Drawing.Size(157, 20)
        Me.JS_Label15.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.TabIndex = 0
        Me.JS_Label15.Text = "Số công tối thiểu đóng BHXH:"
        Me.JS_Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label15.UseGradient = False
        'nudMaxSalarySI
        Me.nudMaxSalarySI.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudMaxSalarySI.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudMaxSalarySI.FocusColor = System.Drawing.Color.Yellow
        Me.nudMaxSalarySI.Location = New System.Drawing.Point(169, 64)
        Me.nudMaxSalarySI.LockedEdit = True
        Me.nudMaxSalarySI.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudMaxSalarySI.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudMaxSalarySI.Name = "nudMaxSalarySI"
        Me.nudMaxSalarySI.Size = New System.Drawing.Size(121, 20)
        Me.nudMaxSalarySI.TabIndex = 5
        Me.nudMaxSalarySI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMaxSalarySI.ThousandsSeparator = True
        'JS_Label14
        Me.JS_Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label14.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.ForeColor = System.Drawing.Color.White
        Me.JS_Label14.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label14.GradientRightToLeft = False
        Me.JS_Label14.Location = New System.Drawing.Point(10, 64)
        Me.JS_Label14.Name = "JS_Label14"
        Me.JS_Label14.Size = New System.Drawing.Size(157, 20)
        Me.JS_Label14.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.TabIndex = 4
        Me.JS_Label14.Text = "Mức lương tối đa đóng BHXH:"
        Me.JS_Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label14.UseGradient = False
        'nudInsurJoblessC
        Me.nudInsurJoblessC.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudInsurJoblessC.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudInsurJoblessC.FocusColor = System.Drawing.Color.Yellow
        Me.nudInsurJoblessC.Location = New System.Drawing.Point(169, 257)
        Me.nudInsurJoblessC.LockedEdit = True
        Me.nudInsurJoblessC.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudInsurJoblessC.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudInsurJoblessC.Name = "nudInsurJoblessC"
        Me.nudInsurJoblessC.Size = New System.Drawing.Size(121, 20)
        Me.nudInsurJoblessC.TabIndex = 20
        Me.nudInsurJoblessC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudInsurJoblessC.ThousandsSeparator = True
        'JS_Label12
        Me.JS_Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label12.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.ForeColor = System.Drawing.Color.White
        Me.JS_Label12.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label12.GradientRightToLeft = False
        Me.JS_Label12.Location = New System.Drawing.Point(10, 257)
        Me.JS_Label12.Name = "JS_Label12"
        Me.JS_Label12.Size = New System.Drawing.Size(157, 20)
        Me.JS_Label12.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.TabIndex = 19
        Me.JS_Label12.Text = "% BHTN công ty đóng:"
        Me.JS_Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label12.UseGradient = False
        'nudMinSalarySI
        Me.nudMinSalarySI.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudMinSalarySI.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudMinSalarySI.FocusColor = System.Drawing.Color.Yellow
        Me.nudMinSalarySI.Location = New System.Drawing.Point(169, 42)
        Me.nudMinSalarySI.LockedEdit = True
        Me.nudMinSalarySI.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudMinSalarySI.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudMinSalarySI.Name = "nudMinSalarySI"
        Me.nudMinSalarySI.Size = New System.Drawing.Size(121, 20)
        Me.nudMinSalarySI.TabIndex = 4
        Me.nudMinSalarySI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMinSalarySI.ThousandsSeparator = True
        'nudInsurJoblessE
        Me.nudInsurJoblessE.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudInsurJoblessE.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudInsurJoblessE.FocusColor = System.Drawing.Color.Yellow
        Me.nudInsurJoblessE.Location = New System.Drawing.Point(169, 235)
        Me.nudInsurJoblessE.LockedEdit = True
        Me.nudInsurJoblessE.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudInsurJoblessE.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudInsurJoblessE.Name = "nudInsurJoblessE"
        Me.nudInsurJoblessE.Size = New System.Drawing.Size(121, 20)
        Me.nudInsurJoblessE.TabIndex = 18
        Me.nudInsurJoblessE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudInsurJoblessE.ThousandsSeparator = True
        'JS_Label35
        Me.JS_Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label35.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label35.ForeColor = System.Drawing.Color.White
        Me.JS_Label35.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label35.GradientRightToLeft = False
        Me.JS_Label35.Location = New System.Drawing.Point(10, 42)
        Me.JS_Label35.Name = "JS_Label35"
        Me.JS_Label35.Size = New System.Drawing.Size(157, 20)
        Me.JS_Label35.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label35.TabIndex = 2
        Me.JS_Label35.Text = "Mức lương tính trợ cấp BHXH:"
        Me.JS_Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label35.UseGradient = False
        'JS_Label13
        Me.JS_Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label13.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.ForeColor = System.Drawing.Color.White
        Me.JS_Label13.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label13.GradientRightToLeft = False
        Me.JS_Label13.Location = New System.Drawing.Point(10, 235)
        Me.JS_Label13.Name = "JS_Label13"
        Me.JS_Label13.Size = New System.Drawing.Size(157, 20)
        Me.JS_Label13.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.TabIndex = 17
        Me.JS_Label13.Text = "% BHTN nhân viên đóng:"
        Me.JS_Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label13.UseGradient = False
        'nudInsurHealthC
        Me.nudInsurHealthC.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudInsurHealthC.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudInsurHealthC.FocusColor = System.Drawing.Color.Yellow
        Me.nudInsurHealthC.Location = New System.Drawing.Point(169, 182)
        Me.nudInsurHealthC.LockedEdit = True
        Me.nudInsurHealthC.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudInsurHealthC.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudInsurHealthC.Name = "nudInsurHealthC"
        Me.nudInsurHealthC.Size = New System.Drawing.Size(121, 20)
        Me.nudInsurHealthC.TabIndex = 14
        Me.nudInsurHealthC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudInsurHealthC.ThousandsSeparator = True
        'JS_Label10
        Me.JS_Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(10, 182)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(157, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 13
        Me.JS_Label10.Text = "% BHYT công ty đóng:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        'nudInsurHealthE
        Me.nudInsurHealthE.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudInsurHealthE.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudInsurHealthE.FocusColor = System.Drawing.Color.Yellow
        Me.nudInsurHealthE.Location = New System.Drawing.Point(169, 160)
        Me.nudInsurHealthE.LockedEdit = True
        Me.nudInsurHealthE.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudInsurHealthE.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudInsurHealthE.Name = "nudInsurHealthE"
        Me.nudInsurHealthE.Size = New System.Drawing.Size(121, 20)
        Me.nudInsurHealthE.TabIndex = 12
        Me.nudInsurHealthE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudInsurHealthE.ThousandsSeparator = True
        'JS_Label11
        Me.JS_Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(10, 160)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(157, 20)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 11
        Me.JS_Label11.Text = "% BHYT nhân viên đóng:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
        'nudInsurSocialC
        Me.nudInsurSocialC.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudInsurSocialC.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudInsurSocialC.FocusColor = System.Drawing.Color.Yellow
        Me.nudInsurSocialC.Location = New System.Drawing.Point(169, 108)
        Me.nudInsurSocialC.LockedEdit = True
        Me.nudInsurSocialC.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudInsurSocialC.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudInsurSocialC.Name = "nudInsurSocialC"
        Me.nudInsurSocialC.Size = New System.Drawing.Size(121, 20)
        Me.nudInsurSocialC.TabIndex = 8
        Me.nudInsurSocialC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudInsurSocialC.ThousandsSeparator = True
        'JS_Label8
        Me.JS_Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(10, 108)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(157, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 7
        Me.JS_Label8.Text = "% BHXH công ty đóng:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        'nudInsurSocialE
        Me.nudInsurSocialE.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudInsurSocialE.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudInsurSocialE.FocusColor = System.Drawing.Color.Yellow
        Me.nudInsurSocialE.Location = New System.Drawing.Point(169, 86)
        Me.nudInsurSocialE.LockedEdit = True
        Me.nudInsurSocialE.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudInsurSocialE.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudInsurSocialE.Name = "nudInsurSocialE"
        Me.nudInsurSocialE.Size = New System.Drawing.Size(121, 20)
        Me.nudInsurSocialE.TabIndex = 6
        Me.nudInsurSocialE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudInsurSocialE.ThousandsSeparator = True
        'JS_Label9
        Me.JS_Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(10, 86)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(157, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 6
        Me.JS_Label9.Text = "% BHXH nhân viên đóng:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
        'nudMaxSalaryUF
        Me.nudMaxSalaryUF.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudMaxSalaryUF.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudMaxSalaryUF.FocusColor = System.Drawing.Color.Yellow
        Me.nudMaxSalaryUF.Location = New System.Drawing.Point(169, 42)
        Me.nudMaxSalaryUF.LockedEdit = True
        Me.nudMaxSalaryUF.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudMaxSalaryUF.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudMaxSalaryUF.Name = "nudMaxSalaryUF"
        Me.nudMaxSalaryUF.Size = New System.Drawing.Size(121, 20)
        Me.nudMaxSalaryUF.TabIndex = 4
        Me.nudMaxSalaryUF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMaxSalaryUF.ThousandsSeparator = True
        'JS_Label21
        Me.JS_Label21.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.ForeColor = System.Drawing.Color.White
        Me.JS_Label21.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label21.GradientRightToLeft = False
        Me.JS_Label21.Location = New System.Drawing.Point(10, 42)
        Me.JS_Label21.Name = "JS_Label21"
        Me.JS_Label21.Size = New System.Drawing.Size(157, 20)
        Me.JS_Label21.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.TabIndex = 3
        Me.JS_Label21.Text = "Mức lương tối đa đóng KPCĐ:"
        Me.JS_Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label21.UseGradient = False
        'nudAmtUFC
        Me.nudAmtUFC.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudAmtUFC.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudAmtUFC.FocusColor = System.Drawing.Color.Yellow
        Me.nudAmtUFC.Location = New System.Drawing.Point(169, 135)
        Me.nudAmtUFC.LockedEdit = True
        Me.nudAmtUFC.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudAmtUFC.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudAmtUFC.Name = "nudAmtUFC"
        Me.nudAmtUFC.Size = New System.Drawing.Size(121, 20)
        Me.nudAmtUFC.TabIndex = 12
        Me.nudAmtUFC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudAmtUFC.ThousandsSeparator = True
        'JS_Label17
        Me.JS_Label17.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.ForeColor = System.Drawing.Color.White
        Me.JS_Label17.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label17.GradientRightToLeft = False
        Me.JS_Label17.Location = New System.Drawing.Point(10, 135)
        Me.JS_Label17.Name = "JS_Label17"
        Me.JS_Label17.Size = New System.Drawing.Size(157, 20)
        Me.JS_Label17.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.TabIndex = 11
        Me.JS_Label17.Text = "Số tiền KPCĐ công ty đóng:"
        Me.JS_Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label17.UseGradient = False
        'nudAmtUFE
        Me.nudAmtUFE.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudAmtUFE.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudAmtUFE.FocusColor = System.Drawing.Color.Yellow
        Me.nudAmtUFE.Location = New System.Drawing.Point(169, 113)
        Me.nudAmtUFE.LockedEdit = True
        Me.nudAmtUFE.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudAmtUFE.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudAmtUFE.Name = "nudAmtUFE"
        Me.nudAmtUFE.Size = New System.Drawing.Size(121, 20)
        Me.nudAmtUFE.TabIndex = 10
        Me.nudAmtUFE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudAmtUFE.ThousandsSeparator = True
        'JS_Label18
        Me.JS_Label18.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.ForeColor = System.Drawing.Color.White
        Me.JS_Label18.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label18.GradientRightToLeft = False
        Me.JS_Label18.Location = New System.Drawing.Point(10, 113)
        Me.JS_Label18.Name = "JS_Label18"
        Me.JS_Label18.Size = New System.Drawing.Size(157, 20)
        Me.JS_Label18.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.TabIndex = 9
        Me.JS_Label18.Text = "Số tiền KPCĐ nhân viên đóng:"
        Me.JS_Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label18.UseGradient = False
        'nudRatioUFC
        Me.nudRatioUFC.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudRatioUFC.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudRatioUFC.FocusColor = System.Drawing.Color.Yellow
        Me.nudRatioUFC.Location = New System.Drawing.Point(169, 91)
        Me.nudRatioUFC.LockedEdit = True
        Me.nudRatioUFC.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudRatioUFC.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudRatioUFC.Name = "nudRatioUFC"
        Me.nudRatioUFC.Size = New System.Drawing.Size(121, 20)
        Me.nudRatioUFC.TabIndex = 8
        Me.nudRatioUFC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRatioUFC.ThousandsSeparator = True
        'JS_Label19
        Me.JS_Label19.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.ForeColor = System.Drawing.Color.White
        Me.JS_Label19.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label19.GradientRightToLeft = False
        Me.JS_Label19.Location = New System.Drawing.Point(10, 91)
        Me.JS_Label19.Name = "JS_Label19"
        Me.JS_Label19.Size = New System.Drawing.Size(157, 20)
        Me.JS_Label19.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.TabIndex = 7
        Me.JS_Label19.Text = "% KPCĐ công ty đóng:"
        Me.JS_Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label19.UseGradient = False
        'nudRatioUFE
        Me.nudRatioUFE.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudRatioUFE.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudRatioUFE.FocusColor = System.Drawing.Color.Yellow
        Me.nudRatioUFE.Location = New System.Drawing.Point(169, 69)
        Me.nudRatioUFE.LockedEdit = True
        Me.nudRatioUFE.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudRatioUFE.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudRatioUFE.Name = "nudRatioUFE"
        Me.nudRatioUFE.Size = New System.Drawing.Size(121, 20)
        Me.nudRatioUFE.TabIndex = 6
        Me.nudRatioUFE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRatioUFE.ThousandsSeparator = True
        'JS_Label20
        Me.JS_Label20.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.ForeColor = System.Drawing.Color.White
        Me.JS_Label20.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label20.GradientRightToLeft = False
        Me.JS_Label20.Location = New System.Drawing.Point(10, 69)
        Me.JS_Label20.Name = "JS_Label20"
        Me.JS_Label20.Size = New System.Drawing.Size(157, 20)
        Me.JS_Label20.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.TabIndex = 5
        Me.JS_Label20.Text = "% KPCĐ nhân viên đóng:"
        Me.JS_Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label20.UseGradient = False
        'JS_Label16
        Me.JS_Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label16.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.ForeColor = System.Drawing.Color.White
        Me.JS_Label16.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label16.GradientRightToLeft = False
        Me.JS_Label16.Location = New System.Drawing.Point(10, 20)
        Me.JS_Label16.Name = "JS_Label16"
        Me.JS_Label16.Size = New System.Drawing.Size(104, 20)
        Me.JS_Label16.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.TabIndex = 0
        Me.JS_Label16.Text = "Kinh phí công đoàn:"
        Me.JS_Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label16.UseGradient = False
        'JS_GroupBox1
        Me.JS_GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox1.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox1.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox1.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.None
        Me.JS_GroupBox1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox1.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox1.BorderThickness = 1.0!
        Me.JS_GroupBox1.BorderTitle = False
        Me.JS_GroupBox1.Controls.Add(Me.nudiVLYearCalc)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label22)
        Me.JS_GroupBox1.Controls.Add(Me.txtiDayOff)
        Me.JS_GroupBox1.Controls.Add(Me.cmbiDayOff)
        Me.JS_GroupBox1.Controls.Add(Me.nudVLYearSave)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label34)
        Me.JS_GroupBox1.Controls.Add(Me.nudVLYearBal)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label33)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label4)
        Me.JS_GroupBox1.Controls.Add(Me.nudDecDay)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label3)
        Me.JS_GroupBox1.Controls.Add(Me.nudDecHour)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label2)
        Me.JS_GroupBox1.Controls.Add(Me.nudWorkHour)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label1)
        Me.JS_GroupBox1.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox1.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox1.Location = New System.Drawing.Point(317, 3)
        Me.JS_GroupBox1.Name = "JS_GroupBox1"
        Me.JS_GroupBox1.PaintGroupBox = True
        Me.JS_GroupBox1.RoundCorners = 3
        Me.JS_GroupBox1.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox1.ShadowControl = False
        Me.JS_GroupBox1.ShadowThickness = 3
        Me.JS_GroupBox1.Size = New System.Drawing.Size(302, 195)
        Me.JS_GroupBox1.TabIndex = 1
        Me.JS_GroupBox1.TabStop = False
        Me.JS_GroupBox1.Text = "Thông số Module Lương"
        Me.JS_GroupBox1.Value = CType(0, Byte)
        'nudiVLYearCalc
        Me.nudiVLYearCalc.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiVLYearCalc.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiVLYearCalc.FocusColor = System.Drawing.Color.Yellow
        Me.nudiVLYearCalc.Location = New System.Drawing.Point(193, 162)
        Me.nudiVLYearCalc.LockedEdit = True
        Me.nudiVLYearCalc.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudiVLYearCalc.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiVLYearCalc.Name = "nudiVLYearCalc"
        Me.nudiVLYearCalc.Size = New System.Drawing.Size(98, 20)
        Me.nudiVLYearCalc.TabIndex = 14
        Me.nudiVLYearCalc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiVLYearCalc.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudiVLYearCalc, resources.GetString("nudiVLYearCalc.ToolTip"))
        'JS_Label22
        Me.JS_Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label22.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.ForeColor = System.Drawing.Color.White
        Me.JS_Label22.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label22.GradientRightToLeft = False
        Me.JS_Label22.Location = New System.Drawing.Point(11, 162)
        Me.JS_Label22.Name = "JS_Label22"
        Me.JS_Label22.Size = New System.Drawing.Size(180, 20)
        Me.JS_Label22.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.TabIndex = 13
        Me.JS_Label22.Text = "Quy định tính phép năm:"
        Me.JS_Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label22.UseGradient = False
        'txtiDayOff
        Me.txtiDayOff.BackColor = System.Drawing.SystemColors.Window
        Me.txtiDayOff.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiDayOff.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtiDayOff.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiDayOff.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiDayOff.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiDayOff.Border.Class = "TextBoxBorder"
        Me.txtiDayOff.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtiDayOff.Enabled = False
        Me.txtiDayOff.FocusHighlightEnabled = True
        Me.txtiDayOff.IsASCII = False
        Me.txtiDayOff.Location = New System.Drawing.Point(193, 91)
        Me.txtiDayOff.LockedEdit = False
        Me.txtiDayOff.Name = "txtiDayOff"
        Me.txtiDayOff.PreventEnterBeep = True
        Me.txtiDayOff.Size = New System.Drawing.Size(98, 20)
        Me.txtiDayOff.TabIndex = 8
        'cmbiDayOff
        Me.cmbiDayOff.BackColor = System.Drawing.SystemColors.Window
        Me.cmbiDayOff.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiDayOff.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbiDayOff.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiDayOff.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiDayOff.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiDayOff.Border.Class = "TextBoxBorder"
        Me.cmbiDayOff.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbiDayOff.Cached = Nothing
        Me.cmbiDayOff.CacheID = Nothing
        Me.cmbiDayOff.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbiDayOff.ColumnHeadersVisible = True
        Me.cmbiDayOff.ColumnShow = CType(2, Byte)
        Me.cmbiDayOff.FillterVisible = False
        Me.cmbiDayOff.FocusHighlightEnabled = True
        Me.cmbiDayOff.iAllow = CType(0, Byte)
        Me.cmbiDayOff.iOption = CType(0, Byte)
        Me.cmbiDayOff.IsASCII = True
        Me.cmbiDayOff.IsEmbed = False
        Me.cmbiDayOff.IsUseSP = False
        Me.cmbiDayOff.Location = New System.Drawing.Point(141, 91)
        Me.cmbiDayOff.LockedEdit = True
        Me.cmbiDayOff.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbiDayOff.Name = "cmbiDayOff"
        Me.cmbiDayOff.PreventEnterBeep = True
        Me.cmbiDayOff.RowHeadersVisible = True
        Me.cmbiDayOff.SelectedIndex = -1
        Me.cmbiDayOff.SelectedValue = ""
        Me.cmbiDayOff.Size = New System.Drawing.Size(50, 20)
        Me.cmbiDayOff.SQLSearchID = Nothing
        Me.cmbiDayOff.SQLTableName = ""
        Me.cmbiDayOff.SQLValueMember = Nothing
        Me.cmbiDayOff.TabIndex = 7
        'nudVLYearSave
        Me.nudVLYearSave.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudVLYearSave.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudVLYearSave.FocusColor = System.Drawing.Color.Yellow
        Me.nudVLYearSave.Location = New System.Drawing.Point(193, 140)
        Me.nudVLYearSave.LockedEdit = True
        Me.nudVLYearSave.Maximum = New Decimal(New Integer() {13, 0, 0, 0})
        Me.nudVLYearSave.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudVLYearSave.Name = "nudVLYearSave"
        Me.nudVLYearSave.Size = New System.Drawing.Size(98, 20)
        Me.nudVLYearSave.TabIndex = 12
        Me.nudVLYearSave.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudVLYearSave.ThousandsSeparator = True
        'JS_Label34
        Me.JS_Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label34.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label34.ForeColor = System.Drawing.Color.White
        Me.JS_Label34.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label34.GradientRightToLeft = False
        Me.JS_Label34.Location = New System.Drawing.Point(11, 140)
        Me.JS_Label34.Name = "JS_Label34"
        Me.JS_Label34.Size = New System.Drawing.Size(180, 20)
        Me.JS_Label34.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label34.TabIndex = 11
        Me.JS_Label34.Text = "Số tháng được chuyển phép:"
        Me.JS_Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label34.UseGradient = False
        'nudVLYearBal
        Me.nudVLYearBal.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudVLYearBal.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudVLYearBal.FocusColor = System.Drawing.Color.Yellow
        Me.nudVLYearBal.Location = New System.Drawing.Point(193, 118)
        Me.nudVLYearBal.LockedEdit = True
        Me.nudVLYearBal.Maximum = New Decimal(New Integer() {2050, 0, 0, 0})
        Me.nudVLYearBal.Minimum = New Decimal(New Integer() {2010, 0, 0, 0})
        Me.nudVLYearBal.Name = "nudVLYearBal"
        Me.nudVLYearBal.Size = New System.Drawing.Size(98, 20)
        Me.nudVLYearBal.TabIndex = 10
        Me.nudVLYearBal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudVLYearBal.ThousandsSeparator = True
        Me.nudVLYearBal.Value = New Decimal(New Integer() {2012, 0, 0, 0})
        'JS_Label33
        Me.JS_Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label33.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label33.ForeColor = System.Drawing.Color.White
        Me.JS_Label33.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label33.GradientRightToLeft = False
        Me.JS_Label33.Location = New System.Drawing.Point(11, 118)
        Me.JS_Label33.Name = "JS_Label33"
        Me.JS_Label33.Size = New System.Drawing.Size(180, 20)
        Me.JS_Label33.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label33.TabIndex = 9
        Me.JS_Label33.Text = "Năm chốt số dư ngày phép:"
        Me.JS_Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label33.UseGradient = False
        'JS_Label4
        Me.JS_Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(10, 91)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(128, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 6
        Me.JS_Label4.Text = "Ngày nghỉ cuối tuần:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        'nudDecDay
        Me.nudDecDay.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudDecDay.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudDecDay.FocusColor = System.Drawing.Color.Yellow
        Me.nudDecDay.Location = New System.Drawing.Point(169, 64)
        Me.nudDecDay.LockedEdit = True
        Me.nudDecDay.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nudDecDay.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudDecDay.Name = "nudDecDay"
        Me.nudDecDay.Size = New System.Drawing.Size(121, 20)
        Me.nudDecDay.TabIndex = 5
        Me.nudDecDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDecDay.ThousandsSeparator = True
        'JS_Label3
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(10, 64)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(157, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 4
        Me.JS_Label3.Text = "Số số lẻ của ngày công:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        'nudDecHour
        Me.nudDecHour.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudDecHour.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudDecHour.FocusColor = System.Drawing.Color.Yellow
        Me.nudDecHour.Location = New System.Drawing.Point(169, 42)
        Me.nudDecHour.LockedEdit = True
        Me.nudDecHour.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nudDecHour.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudDecHour.Name = "nudDecHour"
        Me.nudDecHour.Size = New System.Drawing.Size(121, 20)
        Me.nudDecHour.TabIndex = 3
        Me.nudDecHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDecHour.ThousandsSeparator = True
        Me.nudDecHour.Value = New Decimal(New Integer() {1, 0, 0, 0})
        'JS_Label2
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(10, 42)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(157, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 2
        Me.JS_Label2.Text = "Số số lẻ của giờ công:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        'nudWorkHour
        Me.nudWorkHour.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudWorkHour.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudWorkHour.FocusColor = System.Drawing.Color.Yellow
        Me.nudWorkHour.Location = New System.Drawing.Point(169, 20)
        Me.nudWorkHour.LockedEdit = True
        Me.nudWorkHour.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nudWorkHour.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nudWorkHour.Name = "nudWorkHour"
        Me.nudWorkHour.Size = New System.Drawing.Size(121, 20)
        Me.nudWorkHour.TabIndex = 1
        Me.nudWorkHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudWorkHour.ThousandsSeparator = True
        Me.nudWorkHour.Value = New Decimal(New Integer() {4, 0, 0, 0})
        'JS_Label1
        Me.JS_Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(10, 20)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(157, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Số giờ 1 ngày công:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        'Panel2
        Me.Panel2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel2.Controls.Add(Me.SuperTabControl1)
        Me.Panel2.Controls.Add(Me.JS_ActionBar1)
        Me.Panel2.Location = New System.Drawing.Point(24, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(627, 426)
        Me.Panel2.TabIndex = 0
        'SuperTabControl1
        Me.SuperTabControl1.ControlBox.CloseBox.Name = ""
        Me.SuperTabControl1.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl1.ControlBox.Name = ""
        Me.SuperTabControl1.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl1.ControlBox.MenuBox, Me.SuperTabControl1.ControlBox.CloseBox})
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SuperTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.ReorderTabsEnabled = True
        Me.SuperTabControl1.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl1.SelectedTabIndex = 1
        Me.SuperTabControl1.Size = New System.Drawing.Size(627, 401)
        Me.SuperTabControl1.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl1.TabIndex = 0
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2})
        Me.SuperTabControl1.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        'SuperTabControlPanel1
        Me.SuperTabControlPanel1.Controls.Add(Me.JS_Panel1)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(627, 378)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        'JS_Panel1
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.JS_GroupBox5)
        Me.JS_Panel1.Controls.Add(Me.JS_GroupBox2)
        Me.JS_Panel1.Controls.Add(Me.JS_GroupBox1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(627, 378)
        Me.JS_Panel1.TabIndex = 3
        Me.JS_Panel1.Value = 0
        'JS_GroupBox5
        Me.JS_GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox5.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox5.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox5.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.None
        Me.JS_GroupBox5.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox5.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox5.BorderThickness = 1.0!
        Me.JS_GroupBox5.BorderTitle = False
        Me.JS_GroupBox5.Controls.Add(Me.txtiUnion)
        Me.JS_GroupBox5.Controls.Add(Me.cmbiUF)
        Me.JS_GroupBox5.Controls.Add(Me.nudMaxSalaryUF)
        Me.JS_GroupBox5.Controls.Add(Me.JS_Label16)
        Me.JS_GroupBox5.Controls.Add(Me.JS_Label21)
        Me.JS_GroupBox5.Controls.Add(Me.nudAmtUFC)
        Me.JS_GroupBox5.Controls.Add(Me.JS_Label20)
        Me.JS_GroupBox5.Controls.Add(Me.JS_Label17)
        Me.JS_GroupBox5.Controls.Add(Me.nudRatioUFE)
        Me.JS_GroupBox5.Controls.Add(Me.nudAmtUFE)
        Me.JS_GroupBox5.Controls.Add(Me.JS_Label19)
        Me.JS_GroupBox5.Controls.Add(Me.JS_Label18)
        Me.JS_GroupBox5.Controls.Add(Me.nudRatioUFC)
        Me.JS_GroupBox5.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox5.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox5.Location = New System.Drawing.Point(317, 198)
        Me.JS_GroupBox5.Name = "JS_GroupBox5"
        Me.JS_GroupBox5.PaintGroupBox = True
        Me.JS_GroupBox5.RoundCorners = 3
        Me.JS_GroupBox5.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox5.ShadowControl = False
        Me.JS_GroupBox5.ShadowThickness = 3
        Me.JS_GroupBox5.Size = New System.Drawing.Size(302, 169)
        Me.JS_GroupBox5.TabIndex = 2
        Me.JS_GroupBox5.TabStop = False
        Me.JS_GroupBox5.Text = "Công đoàn"
        Me.JS_GroupBox5.Value = CType(0, Byte)
        'txtiUnion
        Me.txtiUnion.BackColor = System.Drawing.SystemColors.Window
        Me.txtiUnion.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiUnion.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtiUnion.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiUnion.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiUnion.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiUnion.Border.Class = "TextBoxBorder"
        Me.txtiUnion.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtiUnion.Enabled = False
        Me.txtiUnion.FocusHighlightEnabled = True
        Me.txtiUnion.IsASCII = False
        Me.txtiUnion.Location = New System.Drawing.Point(169, 20)
        Me.txtiUnion.LockedEdit = False
        Me.txtiUnion.Name = "txtiUnion"
        Me.txtiUnion.PreventEnterBeep = True
        Me.txtiUnion.Size = New System.Drawing.Size(121, 20)
        Me.txtiUnion.TabIndex = 2
        'cmbiUF
        Me.cmbiUF.BackColor = System.Drawing.SystemColors.Window
        Me.cmbiUF.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiUF.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbiUF.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiUF.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiUF.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiUF.Border.Class = "TextBoxBorder"
        Me.cmbiUF.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbiUF.Cached = Nothing
        Me.cmbiUF.CacheID = Nothing
        Me.cmbiUF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbiUF.ColumnHeadersVisible = True
        Me.cmbiUF.ColumnShow = CType(2, Byte)
        Me.cmbiUF.FillterVisible = False
        Me.cmbiUF.FocusHighlightEnabled = True
        Me.cmbiUF.iAllow = CType(0, Byte)
        Me.cmbiUF.iOption = CType(0, Byte)
        Me.cmbiUF.IsASCII = True
        Me.cmbiUF.IsEmbed = False
        Me.cmbiUF.IsUseSP = False
        Me.cmbiUF.Location = New System.Drawing.Point(117, 20)
        Me.cmbiUF.LockedEdit = True
        Me.cmbiUF.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbiUF.Name = "cmbiUF"
        Me.cmbiUF.PreventEnterBeep = True
        Me.cmbiUF.RowHeadersVisible = True
        Me.cmbiUF.SelectedIndex = -1
        Me.cmbiUF.SelectedValue = ""
        Me.cmbiUF.Size = New System.Drawing.Size(50, 20)
        Me.cmbiUF.SQLSearchID = Nothing
        Me.cmbiUF.SQLTableName = ""
        Me.cmbiUF.SQLValueMember = Nothing
        Me.cmbiUF.TabIndex = 1
        'SuperTabItem1
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "Thông tin chung"
        'SuperTabControlPanel2
        Me.SuperTabControlPanel2.Controls.Add(Me.JS_Panel2)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(627, 378)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        'JS_Panel2
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.JS_GroupBox6)
        Me.JS_Panel2.Controls.Add(Me.JS_GroupBox3)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel2.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(627, 378)
        Me.JS_Panel2.TabIndex = 4
        Me.JS_Panel2.Value = 0
        'JS_GroupBox6
        Me.JS_GroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox6.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox6.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox6.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.None
        Me.JS_GroupBox6.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox6.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox6.BorderThickness = 1.0!
        Me.JS_GroupBox6.BorderTitle = False
        Me.JS_GroupBox6.Controls.Add(Me.cmbPITAcctID)
        Me.JS_GroupBox6.Controls.Add(Me.JS_Label30)
        Me.JS_GroupBox6.Controls.Add(Me.cmbUFAcctID)
        Me.JS_GroupBox6.Controls.Add(Me.JS_Label7)
        Me.JS_GroupBox6.Controls.Add(Me.cmbJLAcctID)
        Me.JS_GroupBox6.Controls.Add(Me.JS_Label29)
        Me.JS_GroupBox6.Controls.Add(Me.cmbHIAcctID)
        Me.JS_GroupBox6.Controls.Add(Me.JS_Label6)
        Me.JS_GroupBox6.Controls.Add(Me.cmbSIAcctID)
        Me.JS_GroupBox6.Controls.Add(Me.JS_Label5)
        Me.JS_GroupBox6.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox6.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox6.Location = New System.Drawing.Point(317, 3)
        Me.JS_GroupBox6.Name = "JS_GroupBox6"
        Me.JS_GroupBox6.PaintGroupBox = True
        Me.JS_GroupBox6.RoundCorners = 3
        Me.JS_GroupBox6.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox6.ShadowControl = False
        Me.JS_GroupBox6.ShadowThickness = 3
        Me.JS_GroupBox6.Size = New System.Drawing.Size(301, 342)
        Me.JS_GroupBox6.TabIndex = 3
        Me.JS_GroupBox6.TabStop = False
        Me.JS_GroupBox6.Text = "Tài khoản"
        Me.JS_GroupBox6.Value = CType(0, Byte)
        'cmbPITAcctID
        Me.cmbPITAcctID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPITAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPITAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbPITAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPITAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPITAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPITAcctID.Border.Class = "TextBoxBorder"
        Me.cmbPITAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbPITAcctID.Cached = Nothing
        Me.cmbPITAcctID.CacheID = Nothing
        Me.cmbPITAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbPITAcctID.ColumnHeadersVisible = True
        Me.cmbPITAcctID.ColumnShow = CType(2, Byte)
        Me.cmbPITAcctID.FillterVisible = False
        Me.cmbPITAcctID.FocusHighlightEnabled = True
        Me.cmbPITAcctID.iAllow = CType(0, Byte)
        Me.cmbPITAcctID.iOption = CType(0, Byte)
        Me.cmbPITAcctID.IsASCII = True
        Me.cmbPITAcctID.IsEmbed = False
        Me.cmbPITAcctID.IsUseSP = False
        Me.cmbPITAcctID.Location = New System.Drawing.Point(130, 108)
        Me.cmbPITAcctID.LockedEdit = True
        Me.cmbPITAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPITAcctID.Name = "cmbPITAcctID"
        Me.cmbPITAcctID.PreventEnterBeep = True
        Me.cmbPITAcctID.RowHeadersVisible = True
        Me.cmbPITAcctID.SelectedIndex = -1
        Me.cmbPITAcctID.SelectedValue = ""
        Me.cmbPITAcctID.Size = New System.Drawing.Size(98, 20)
        Me.cmbPITAcctID.SQLSearchID = Nothing
        Me.cmbPITAcctID.SQLTableName = ""
        Me.cmbPITAcctID.SQLValueMember = Nothing
        Me.cmbPITAcctID.TabIndex = 9
        'JS_Label30
        Me.JS_Label30.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label30.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label30.ForeColor = System.Drawing.Color.White
        Me.JS_Label30.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label30.GradientRightToLeft = False
        Me.JS_Label30.Location = New System.Drawing.Point(10, 108)
        Me.JS_Label30.Name = "JS_Label30"
        Me.JS_Label30.Size = New System.Drawing.Size(117, 20)
        Me.JS_Label30.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label30.TabIndex = 8
        Me.JS_Label30.Text = "Tài khoản thuế TNCN:"
        Me.JS_Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label30.UseGradient = False
        'cmbUFAcctID
        Me.cmbUFAcctID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbUFAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbUFAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbUFAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbUFAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbUFAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbUFAcctID.Border.Class = "TextBoxBorder"
        Me.cmbUFAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbUFAcctID.Cached = Nothing
        Me.cmbUFAcctID.CacheID = Nothing
        Me.cmbUFAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbUFAcctID.ColumnHeadersVisible = True
        Me.cmbUFAcctID.ColumnShow = CType(2, Byte)
        Me.cmbUFAcctID.FillterVisible = False
        Me.cmbUFAcctID.FocusHighlightEnabled = True
        Me.cmbUFAcctID.iAllow = CType(0, Byte)
        Me.cmbUFAcctID.iOption = CType(0, Byte)
        Me.cmbUFAcctID.IsASCII = True
        Me.cmbUFAcctID.IsEmbed = False
        Me.cmbUFAcctID.IsUseSP = False
        Me.cmbUFAcctID.Location = New System.Drawing.Point(130, 86)
        Me.cmbUFAcctID.LockedEdit = True
        Me.cmbUFAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbUFAcctID.Name = "cmbUFAcctID"
        Me.cmbUFAcctID.PreventEnterBeep = True
        Me.cmbUFAcctID.RowHeadersVisible = True
        Me.cmbUFAcctID.SelectedIndex = -1
        Me.cmbUFAcctID.SelectedValue = ""
        Me.cmbUFAcctID.Size = New System.Drawing.Size(98, 20)
        Me.cmbUFAcctID.SQLSearchID = Nothing
        Me.cmbUFAcctID.SQLTableName = ""
        Me.cmbUFAcctID.SQLValueMember = Nothing
        Me.cmbUFAcctID.TabIndex = 7
        'JS_Label7
        Me.JS_Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(10, 86)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(117, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 6
        Me.JS_Label7.Text = "Tài khoản KPCĐ:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        'cmbJLAcctID
        Me.cmbJLAcctID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbJLAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJLAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbJLAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJLAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJLAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJLAcctID.Border.Class = "TextBoxBorder"
        Me.cmbJLAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbJLAcctID.Cached = Nothing
        Me.cmbJLAcctID.CacheID = Nothing
        Me.cmbJLAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbJLAcctID.ColumnHeadersVisible = True
        Me.cmbJLAcctID.ColumnShow = CType(2, Byte)
        Me.cmbJLAcctID.FillterVisible = False
        Me.cmbJLAcctID.FocusHighlightEnabled = True
        Me.cmbJLAcctID.iAllow = CType(0, Byte)
        Me.cmbJLAcctID.iOption = CType(0, Byte)
        Me.cmbJLAcctID.IsASCII = True
        Me.cmbJLAcctID.IsEmbed = False
        Me.cmbJLAcctID.IsUseSP = False
        Me.cmbJLAcctID.Location = New System.Drawing.Point(130, 64)
        Me.cmbJLAcctID.LockedEdit = True
        Me.cmbJLAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbJLAcctID.Name = "cmbJLAcctID"
        Me.cmbJLAcctID.PreventEnterBeep = True
        Me.cmbJLAcctID.RowHeadersVisible = True
        Me.cmbJLAcctID.SelectedIndex = -1
        Me.cmbJLAcctID.SelectedValue = ""
        Me.cmbJLAcctID.Size = New System.Drawing.Size(98, 20)
        Me.cmbJLAcctID.SQLSearchID = Nothing
        Me.cmbJLAcctID.SQLTableName = ""
        Me.cmbJLAcctID.SQLValueMember = Nothing
        Me.cmbJLAcctID.TabIndex = 5
        'JS_Label29
        Me.JS_Label29.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label29.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label29.ForeColor = System.Drawing.Color.White
        Me.JS_Label29.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label29.GradientRightToLeft = False
        Me.JS_Label29.Location = New System.Drawing.Point(10, 64)
        Me.JS_Label29.Name = "JS_Label29"
        Me.JS_Label29.Size = New System.Drawing.Size(117, 20)
        Me.JS_Label29.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label29.TabIndex = 4
        Me.JS_Label29.Text = "Tài khoản BHTN:"
        Me.JS_Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label29.UseGradient = False
        'cmbHIAcctID
        Me.cmbHIAcctID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbHIAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbHIAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbHIAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbHIAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbHIAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbHIAcctID.Border.Class = "TextBoxBorder"
        Me.cmbHIAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbHIAcctID.Cached = Nothing
        Me.cmbHIAcctID.CacheID = Nothing
        Me.cmbHIAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbHIAcctID.ColumnHeadersVisible = True
        Me.cmbHIAcctID.ColumnShow = CType(2, Byte)
        Me.cmbHIAcctID.FillterVisible = False
        Me.cmbHIAcctID.FocusHighlightEnabled = True
        Me.cmbHIAcctID.iAllow = CType(0, Byte)
        Me.cmbHIAcctID.iOption = CType(0, Byte)
        Me.cmbHIAcctID.IsASCII = True
        Me.cmbHIAcctID.IsEmbed = False
        Me.cmbHIAcctID.IsUseSP = False
        Me.cmbHIAcctID.Location = New System.Drawing.Point(130, 42)
        Me.cmbHIAcctID.LockedEdit = True
        Me.cmbHIAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbHIAcctID.Name = "cmbHIAcctID"
        Me.cmbHIAcctID.PreventEnterBeep = True
        Me.cmbHIAcctID.RowHeadersVisible = True
        Me.cmbHIAcctID.SelectedIndex = -1
        Me.cmbHIAcctID.SelectedValue = ""
        Me.cmbHIAcctID.Size = New System.Drawing.Size(98, 20)
        Me.cmbHIAcctID.SQLSearchID = Nothing
        Me.cmbHIAcctID.SQLTableName = ""
        Me.cmbHIAcctID.SQLValueMember = Nothing
        Me.cmbHIAcctID.TabIndex = 3
        'JS_Label6
        Me.JS_Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(10, 42)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(117, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 2
        Me.JS_Label6.Text = "Tài khoản BHYT:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        'cmbSIAcctID
        Me.cmbSIAcctID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSIAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSIAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbSIAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSIAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSIAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSIAcctID.Border.Class = "TextBoxBorder"
        Me.cmbSIAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbSIAcctID.Cached = Nothing
        Me.cmbSIAcctID.CacheID = Nothing
        Me.cmbSIAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbSIAcctID.ColumnHeadersVisible = True
        Me.cmbSIAcctID.ColumnShow = CType(2, Byte)
        Me.cmbSIAcctID.FillterVisible = False
        Me.cmbSIAcctID.FocusHighlightEnabled = True
        Me.cmbSIAcctID.iAllow = CType(0, Byte)
        Me.cmbSIAcctID.iOption = CType(0, Byte)
        Me.cmbSIAcctID.IsASCII = True
        Me.cmbSIAcctID.IsEmbed = False
        Me.cmbSIAcctID.IsUseSP = False
        Me.cmbSIAcctID.Location = New System.Drawing.Point(130, 20)
        Me.cmbSIAcctID.LockedEdit = True
        Me.cmbSIAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbSIAcctID.Name = "cmbSIAcctID"
        Me.cmbSIAcctID.PreventEnterBeep = True
        Me.cmbSIAcctID.RowHeadersVisible = True
        Me.cmbSIAcctID.SelectedIndex = -1
        Me.cmbSIAcctID.SelectedValue = ""
        Me.cmbSIAcctID.Size = New System.Drawing.Size(98, 20)
        Me.cmbSIAcctID.SQLSearchID = Nothing
        Me.cmbSIAcctID.SQLTableName = ""
        Me.cmbSIAcctID.SQLValueMember = Nothing
        Me.cmbSIAcctID.TabIndex = 1
        'JS_Label5
        Me.JS_Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(10, 20)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(117, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 0
        Me.JS_Label5.Text = "Tài khoản BHXH:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        'SuperTabItem2
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "Thông tin khác"
        'JS_ActionBar1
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
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Right
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Left
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 400)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(627, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 1
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        'HR_frmSetup
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(677, 518)
        Me.Controls.Add(Me.Panel2)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HR_frmSetup"
        Me.Text = "Thiết lập thông số HRM"
        Me.JS_GroupBox3.ResumeLayout(False)
        Me.JS_GroupBox3.PerformLayout()
        CType(Me.nudiYearSN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_GroupBox2.ResumeLayout(False)
        CType(Me.nudMaxSalaryJL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMaxSalaryHI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMinInsurDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMaxSalarySI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInsurJoblessC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMinSalarySI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInsurJoblessE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInsurHealthC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInsurHealthE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInsurSocialC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInsurSocialE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMaxSalaryUF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAmtUFC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAmtUFE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRatioUFC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRatioUFE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_GroupBox1.ResumeLayout(False)
        CType(Me.nudiVLYearCalc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudVLYearSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudVLYearBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDecDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDecHour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWorkHour, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_GroupBox5.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        Me.JS_Panel2.ResumeLayout(False)
        Me.JS_GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
