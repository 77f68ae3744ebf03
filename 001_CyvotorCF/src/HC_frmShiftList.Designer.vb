Partial Class HC_frmShiftList
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HC_frmShiftList))
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.chkIsAbsence = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsInsurSalary = New Cyvotor.Libs.JS_CheckBox
        Me.nudRatioPITOH = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label15 = New Cyvotor.Libs.JS_Label
        Me.nudRatioOH = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label16 = New Cyvotor.Libs.JS_Label
        Me.chkIsNoneSalary = New Cyvotor.Libs.JS_CheckBox
        Me.txtRemarks = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label14 = New Cyvotor.Libs.JS_Label
        Me.chkIsBonusCalcTG = New Cyvotor.Libs.JS_CheckBox
        Me.nudHourBefON = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label13 = New Cyvotor.Libs.JS_Label
        Me.nudRatioPITON = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label
        Me.nudRatioON = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label
        Me.cmbShiftTypeID = New Cyvotor.Libs.JS_ComboEx
        Me.nudRatioPITOT = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label
        Me.nudRatioPITOW = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label
        Me.nudRatioOT = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label
        Me.nudRatioOW = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label
        Me.nudShiftHour = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label
        Me.nudMinute2 = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudMinute1 = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label
        Me.chkIsLocked = New Cyvotor.Libs.JS_CheckBox
        Me.txtShiftName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label
        Me.txtShiftID = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dgvList = New Cyvotor.Libs.JS_GridX
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.nudRelax = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudEarlyOut = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudLateIn = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudLateOut = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudEarlyIn = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudMaxOT = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudWeekday1 = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudWeekday2 = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudRatioONT = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_GroupBox1 = New Cyvotor.Libs.JS_GroupBox
        Me.JS_Label18 = New Cyvotor.Libs.JS_Label
        Me.JS_Label24 = New Cyvotor.Libs.JS_Label
        Me.JS_Label19 = New Cyvotor.Libs.JS_Label
        Me.JS_Label22 = New Cyvotor.Libs.JS_Label
        Me.JS_Label23 = New Cyvotor.Libs.JS_Label
        Me.JS_Label20 = New Cyvotor.Libs.JS_Label
        Me.JS_Label21 = New Cyvotor.Libs.JS_Label
        Me.JS_Label17 = New Cyvotor.Libs.JS_Label
        Me.JS_GroupBox2 = New Cyvotor.Libs.JS_GroupBox
        Me.lblSalaryOW = New System.Windows.Forms.Label
        Me.cmbSalaryOW = New Cyvotor.Libs.JS_ComboEx
        Me.lblSalaryON = New System.Windows.Forms.Label
        Me.cmbSalaryON = New Cyvotor.Libs.JS_ComboEx
        Me.lblSalaryOT = New System.Windows.Forms.Label
        Me.cmbSalaryOT = New Cyvotor.Libs.JS_ComboEx
        Me.lblSalaryOH = New System.Windows.Forms.Label
        Me.cmbSalaryOH = New Cyvotor.Libs.JS_ComboEx
        Me.nudHourBefOT = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label27 = New Cyvotor.Libs.JS_Label
        Me.nudRatioPITONT = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label25 = New Cyvotor.Libs.JS_Label
        Me.JS_Label26 = New Cyvotor.Libs.JS_Label
        Me.chkIsSalaryAVG = New Cyvotor.Libs.JS_CheckBox
        Me.JS_GroupBox3 = New Cyvotor.Libs.JS_GroupBox
        Me.chkIsShiftCalcSI = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsSalaryBSC = New Cyvotor.Libs.JS_CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.nudRatioPITOH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRatioOH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudHourBefON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRatioPITON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRatioON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRatioPITOT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRatioPITOW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRatioOT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRatioOW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudShiftHour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMinute2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMinute1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRelax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEarlyOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLateIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLateOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEarlyIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMaxOT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWeekday1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWeekday2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRatioONT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_GroupBox1.SuspendLayout()
        Me.JS_GroupBox2.SuspendLayout()
        CType(Me.nudHourBefOT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRatioPITONT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkIsAbsence
        '
        Me.chkIsAbsence.AutoSize = True
        Me.chkIsAbsence.Location = New System.Drawing.Point(12, 43)
        Me.chkIsAbsence.LockedEdit = True
        Me.chkIsAbsence.Name = "chkIsAbsence"
        Me.chkIsAbsence.Size = New System.Drawing.Size(113, 18)
        Me.chkIsAbsence.TabIndex = 1
        Me.chkIsAbsence.TabStop = False
        Me.chkIsAbsence.Text = "Công không đi làm"
        Me.chkIsAbsence.UseVisualStyleBackColor = True
        '
        'chkIsInsurSalary
        '
        Me.chkIsInsurSalary.AutoSize = True
        Me.chkIsInsurSalary.Location = New System.Drawing.Point(12, 112)
        Me.chkIsInsurSalary.LockedEdit = True
        Me.chkIsInsurSalary.Name = "chkIsInsurSalary"
        Me.chkIsInsurSalary.Size = New System.Drawing.Size(203, 18)
        Me.chkIsInsurSalary.TabIndex = 3
        Me.chkIsInsurSalary.TabStop = False
        Me.chkIsInsurSalary.Text = "Công được tính lương theo lương BH"
        Me.chkIsInsurSalary.UseVisualStyleBackColor = True
        '
        'nudRatioPITOH
        '
        Me.nudRatioPITOH.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudRatioPITOH.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudRatioPITOH.DecimalPlaces = 2
        Me.nudRatioPITOH.FocusColor = System.Drawing.Color.Yellow
        Me.nudRatioPITOH.Location = New System.Drawing.Point(314, 159)
        Me.nudRatioPITOH.LockedEdit = True
        Me.nudRatioPITOH.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudRatioPITOH.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudRatioPITOH.Name = "nudRatioPITOH"
        Me.nudRatioPITOH.Size = New System.Drawing.Size(50, 20)
        Me.nudRatioPITOH.TabIndex = 18
        Me.nudRatioPITOH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRatioPITOH.ThousandsSeparator = True
        '
        'JS_Label15
        '
        Me.JS_Label15.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.ForeColor = System.Drawing.Color.White
        Me.JS_Label15.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label15.GradientRightToLeft = False
        Me.JS_Label15.Location = New System.Drawing.Point(234, 159)
        Me.JS_Label15.Name = "JS_Label15"
        Me.JS_Label15.Size = New System.Drawing.Size(77, 20)
        Me.JS_Label15.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.TabIndex = 17
        Me.JS_Label15.Text = "HS tính thuế:"
        Me.JS_Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label15.UseGradient = False
        '
        'nudRatioOH
        '
        Me.nudRatioOH.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudRatioOH.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudRatioOH.DecimalPlaces = 2
        Me.nudRatioOH.FocusColor = System.Drawing.Color.Yellow
        Me.nudRatioOH.Location = New System.Drawing.Point(164, 159)
        Me.nudRatioOH.LockedEdit = True
        Me.nudRatioOH.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudRatioOH.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRatioOH.Name = "nudRatioOH"
        Me.nudRatioOH.Size = New System.Drawing.Size(63, 20)
        Me.nudRatioOH.TabIndex = 16
        Me.nudRatioOH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRatioOH.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudRatioOH, "Hệ số tính lương làm Giờ ca")
        Me.nudRatioOH.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'JS_Label16
        '
        Me.JS_Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label16.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.ForeColor = System.Drawing.Color.White
        Me.JS_Label16.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label16.GradientRightToLeft = False
        Me.JS_Label16.Location = New System.Drawing.Point(12, 159)
        Me.JS_Label16.Name = "JS_Label16"
        Me.JS_Label16.Size = New System.Drawing.Size(150, 20)
        Me.JS_Label16.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.TabIndex = 15
        Me.JS_Label16.Text = "Hệ số tính lương làm giờ ca:"
        Me.JS_Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label16.UseGradient = False
        '
        'chkIsNoneSalary
        '
        Me.chkIsNoneSalary.AutoSize = True
        Me.chkIsNoneSalary.Location = New System.Drawing.Point(12, 20)
        Me.chkIsNoneSalary.LockedEdit = True
        Me.chkIsNoneSalary.Name = "chkIsNoneSalary"
        Me.chkIsNoneSalary.Size = New System.Drawing.Size(134, 18)
        Me.chkIsNoneSalary.TabIndex = 0
        Me.chkIsNoneSalary.TabStop = False
        Me.chkIsNoneSalary.Text = "Công không tính lương"
        Me.chkIsNoneSalary.UseVisualStyleBackColor = True
        '
        'txtRemarks
        '
        Me.txtRemarks.BackColor = System.Drawing.SystemColors.Window
        Me.txtRemarks.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtRemarks.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.Class = "TextBoxBorder"
        Me.txtRemarks.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRemarks.FocusHighlightEnabled = True
        Me.txtRemarks.IsASCII = False
        Me.txtRemarks.Location = New System.Drawing.Point(99, 64)
        Me.txtRemarks.LockedEdit = True
        Me.txtRemarks.MaxLength = 100
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.PreventEnterBeep = True
        Me.txtRemarks.Size = New System.Drawing.Size(429, 20)
        Me.txtRemarks.TabIndex = 8
        '
        'JS_Label14
        '
        Me.JS_Label14.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.ForeColor = System.Drawing.Color.White
        Me.JS_Label14.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label14.GradientRightToLeft = False
        Me.JS_Label14.Location = New System.Drawing.Point(12, 64)
        Me.JS_Label14.Name = "JS_Label14"
        Me.JS_Label14.Size = New System.Drawing.Size(85, 20)
        Me.JS_Label14.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.TabIndex = 7
        Me.JS_Label14.Text = "Mô tả/ghi chú:"
        Me.JS_Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label14.UseGradient = False
        '
        'chkIsBonusCalcTG
        '
        Me.chkIsBonusCalcTG.Location = New System.Drawing.Point(12, 157)
        Me.chkIsBonusCalcTG.LockedEdit = True
        Me.chkIsBonusCalcTG.Name = "chkIsBonusCalcTG"
        Me.chkIsBonusCalcTG.Size = New System.Drawing.Size(241, 47)
        Me.chkIsBonusCalcTG.TabIndex = 5
        Me.chkIsBonusCalcTG.TabStop = False
        Me.chkIsBonusCalcTG.Text = "Phụ cấp công làm tăng ca, ca đêm, ngày nghỉ,.. đối với công tính lương sản phẩm l" & _
            "à lương thời gian"
        Me.chkIsBonusCalcTG.UseVisualStyleBackColor = True
        '
        'nudHourBefON
        '
        Me.nudHourBefON.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudHourBefON.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudHourBefON.DecimalPlaces = 2
        Me.nudHourBefON.FocusColor = System.Drawing.Color.Yellow
        Me.nudHourBefON.Location = New System.Drawing.Point(234, 133)
        Me.nudHourBefON.LockedEdit = True
        Me.nudHourBefON.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.nudHourBefON.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudHourBefON.Name = "nudHourBefON"
        Me.nudHourBefON.Size = New System.Drawing.Size(77, 20)
        Me.nudHourBefON.TabIndex = 14
        Me.nudHourBefON.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudHourBefON.ThousandsSeparator = True
        '
        'JS_Label13
        '
        Me.JS_Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label13.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.ForeColor = System.Drawing.Color.White
        Me.JS_Label13.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label13.GradientRightToLeft = False
        Me.JS_Label13.Location = New System.Drawing.Point(13, 133)
        Me.JS_Label13.Name = "JS_Label13"
        Me.JS_Label13.Size = New System.Drawing.Size(214, 20)
        Me.JS_Label13.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.TabIndex = 13
        Me.JS_Label13.Text = "Thời gian bắt đầu tính ca đêm (>giờ):"
        Me.JS_Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label13.UseGradient = False
        '
        'nudRatioPITON
        '
        Me.nudRatioPITON.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudRatioPITON.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudRatioPITON.DecimalPlaces = 2
        Me.nudRatioPITON.FocusColor = System.Drawing.Color.Yellow
        Me.nudRatioPITON.Location = New System.Drawing.Point(314, 203)
        Me.nudRatioPITON.LockedEdit = True
        Me.nudRatioPITON.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudRatioPITON.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudRatioPITON.Name = "nudRatioPITON"
        Me.nudRatioPITON.Size = New System.Drawing.Size(50, 20)
        Me.nudRatioPITON.TabIndex = 30
        Me.nudRatioPITON.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRatioPITON.ThousandsSeparator = True
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(234, 203)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(77, 20)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 29
        Me.JS_Label11.Text = "HS tính thuế:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
        '
        'nudRatioON
        '
        Me.nudRatioON.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudRatioON.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudRatioON.DecimalPlaces = 2
        Me.nudRatioON.FocusColor = System.Drawing.Color.Yellow
        Me.nudRatioON.Location = New System.Drawing.Point(164, 203)
        Me.nudRatioON.LockedEdit = True
        Me.nudRatioON.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudRatioON.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRatioON.Name = "nudRatioON"
        Me.nudRatioON.Size = New System.Drawing.Size(63, 20)
        Me.nudRatioON.TabIndex = 28
        Me.nudRatioON.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRatioON.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudRatioON, "Hệ số tính lương làm Giờ ca đêm KHÔNG tăng ca")
        Me.nudRatioON.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'JS_Label12
        '
        Me.JS_Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label12.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.ForeColor = System.Drawing.Color.White
        Me.JS_Label12.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label12.GradientRightToLeft = False
        Me.JS_Label12.Location = New System.Drawing.Point(12, 203)
        Me.JS_Label12.Name = "JS_Label12"
        Me.JS_Label12.Size = New System.Drawing.Size(150, 20)
        Me.JS_Label12.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.TabIndex = 27
        Me.JS_Label12.Text = "Hệ số phụ cấp làm ca đêm 1: "
        Me.JS_Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label12.UseGradient = False
        '
        'cmbShiftTypeID
        '
        Me.cmbShiftTypeID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbShiftTypeID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbShiftTypeID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbShiftTypeID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbShiftTypeID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbShiftTypeID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbShiftTypeID.Border.Class = "TextBoxBorder"
        Me.cmbShiftTypeID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbShiftTypeID.Cached = Nothing
        Me.cmbShiftTypeID.CacheID = Nothing
        Me.cmbShiftTypeID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbShiftTypeID.ColumnHeadersVisible = True
        Me.cmbShiftTypeID.ColumnShow = CType(2, Byte)
        Me.cmbShiftTypeID.FillterVisible = False
        Me.cmbShiftTypeID.FocusHighlightEnabled = True
        Me.cmbShiftTypeID.iAllow = CType(0, Byte)
        Me.cmbShiftTypeID.iOption = CType(0, Byte)
        Me.cmbShiftTypeID.IsASCII = True
        Me.cmbShiftTypeID.IsEmbed = False
        Me.cmbShiftTypeID.IsUseSP = False
        Me.cmbShiftTypeID.Location = New System.Drawing.Point(281, 20)
        Me.cmbShiftTypeID.LockedEdit = True
        Me.cmbShiftTypeID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbShiftTypeID.Name = "cmbShiftTypeID"
        Me.cmbShiftTypeID.PreventEnterBeep = True
        Me.cmbShiftTypeID.RowHeadersVisible = True
        Me.cmbShiftTypeID.SelectedIndex = -1
        Me.cmbShiftTypeID.SelectedValue = ""
        Me.cmbShiftTypeID.Size = New System.Drawing.Size(63, 20)
        Me.cmbShiftTypeID.SQLSearchID = Nothing
        Me.cmbShiftTypeID.SQLTableName = Nothing
        Me.cmbShiftTypeID.SQLValueMember = Nothing
        Me.cmbShiftTypeID.TabIndex = 3
        '
        'nudRatioPITOT
        '
        Me.nudRatioPITOT.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudRatioPITOT.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudRatioPITOT.DecimalPlaces = 2
        Me.nudRatioPITOT.FocusColor = System.Drawing.Color.Yellow
        Me.nudRatioPITOT.Location = New System.Drawing.Point(314, 181)
        Me.nudRatioPITOT.LockedEdit = True
        Me.nudRatioPITOT.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudRatioPITOT.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudRatioPITOT.Name = "nudRatioPITOT"
        Me.nudRatioPITOT.Size = New System.Drawing.Size(50, 20)
        Me.nudRatioPITOT.TabIndex = 24
        Me.nudRatioPITOT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRatioPITOT.ThousandsSeparator = True
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(234, 181)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(77, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 23
        Me.JS_Label10.Text = "HS tính thuế:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(168, 20)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 2
        Me.JS_Label9.Text = "Phân loại công/ca:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
        '
        'nudRatioPITOW
        '
        Me.nudRatioPITOW.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudRatioPITOW.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudRatioPITOW.DecimalPlaces = 2
        Me.nudRatioPITOW.FocusColor = System.Drawing.Color.Yellow
        Me.nudRatioPITOW.Location = New System.Drawing.Point(314, 247)
        Me.nudRatioPITOW.LockedEdit = True
        Me.nudRatioPITOW.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudRatioPITOW.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudRatioPITOW.Name = "nudRatioPITOW"
        Me.nudRatioPITOW.Size = New System.Drawing.Size(50, 20)
        Me.nudRatioPITOW.TabIndex = 40
        Me.nudRatioPITOW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRatioPITOW.ThousandsSeparator = True
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(234, 247)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(77, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 39
        Me.JS_Label6.Text = "HS tính thuế:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'nudRatioOT
        '
        Me.nudRatioOT.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudRatioOT.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudRatioOT.DecimalPlaces = 2
        Me.nudRatioOT.FocusColor = System.Drawing.Color.Yellow
        Me.nudRatioOT.Location = New System.Drawing.Point(164, 181)
        Me.nudRatioOT.LockedEdit = True
        Me.nudRatioOT.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudRatioOT.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRatioOT.Name = "nudRatioOT"
        Me.nudRatioOT.Size = New System.Drawing.Size(63, 20)
        Me.nudRatioOT.TabIndex = 22
        Me.nudRatioOT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRatioOT.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudRatioOT, "Hệ số tính lương làm Giờ tăng ca")
        Me.nudRatioOT.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(12, 181)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(150, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 21
        Me.JS_Label8.Text = "Hệ số phụ cấp làm tăng ca:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'nudRatioOW
        '
        Me.nudRatioOW.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudRatioOW.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudRatioOW.DecimalPlaces = 2
        Me.nudRatioOW.FocusColor = System.Drawing.Color.Yellow
        Me.nudRatioOW.Location = New System.Drawing.Point(164, 247)
        Me.nudRatioOW.LockedEdit = True
        Me.nudRatioOW.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudRatioOW.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRatioOW.Name = "nudRatioOW"
        Me.nudRatioOW.Size = New System.Drawing.Size(63, 20)
        Me.nudRatioOW.TabIndex = 38
        Me.nudRatioOW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRatioOW.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudRatioOW, "Hệ số tính phụ cấp làm ngày nghỉ: lễ, tết, chủ nhật được nghỉ,...")
        Me.nudRatioOW.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(12, 247)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(150, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 37
        Me.JS_Label7.Text = "Hệ số phụ cấp làm ngày nghỉ:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'nudShiftHour
        '
        Me.nudShiftHour.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudShiftHour.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudShiftHour.DecimalPlaces = 2
        Me.nudShiftHour.FocusColor = System.Drawing.Color.Yellow
        Me.nudShiftHour.Location = New System.Drawing.Point(234, 89)
        Me.nudShiftHour.LockedEdit = True
        Me.nudShiftHour.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.nudShiftHour.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudShiftHour.Name = "nudShiftHour"
        Me.nudShiftHour.Size = New System.Drawing.Size(77, 20)
        Me.nudShiftHour.TabIndex = 10
        Me.nudShiftHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudShiftHour.ThousandsSeparator = True
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(13, 89)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(214, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 9
        Me.JS_Label5.Text = "Thời gian giờ ca (số giờ được tính 1 công):"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'nudMinute2
        '
        Me.nudMinute2.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudMinute2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudMinute2.FocusColor = System.Drawing.Color.Yellow
        Me.nudMinute2.Location = New System.Drawing.Point(194, 42)
        Me.nudMinute2.LockedEdit = True
        Me.nudMinute2.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudMinute2.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudMinute2.Name = "nudMinute2"
        Me.nudMinute2.Size = New System.Drawing.Size(60, 20)
        Me.nudMinute2.TabIndex = 3
        Me.nudMinute2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMinute2.ThousandsSeparator = True
        '
        'nudMinute1
        '
        Me.nudMinute1.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudMinute1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudMinute1.FocusColor = System.Drawing.Color.Yellow
        Me.nudMinute1.Location = New System.Drawing.Point(194, 20)
        Me.nudMinute1.LockedEdit = True
        Me.nudMinute1.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudMinute1.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudMinute1.Name = "nudMinute1"
        Me.nudMinute1.Size = New System.Drawing.Size(60, 20)
        Me.nudMinute1.TabIndex = 1
        Me.nudMinute1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMinute1.ThousandsSeparator = True
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(12, 42)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(181, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 2
        Me.JS_Label4.Text = "Giờ tan ca (Số phút kể từ 0 giờ)::"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 20)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(181, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 0
        Me.JS_Label3.Text = "Giờ vào ca (Số phút kể từ 0 giờ):"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'chkIsLocked
        '
        Me.chkIsLocked.AutoSize = True
        Me.chkIsLocked.Location = New System.Drawing.Point(477, 21)
        Me.chkIsLocked.LockedEdit = True
        Me.chkIsLocked.Name = "chkIsLocked"
        Me.chkIsLocked.Size = New System.Drawing.Size(51, 18)
        Me.chkIsLocked.TabIndex = 4
        Me.chkIsLocked.TabStop = False
        Me.chkIsLocked.Text = "Khóa"
        Me.chkIsLocked.UseVisualStyleBackColor = True
        '
        'txtShiftName
        '
        Me.txtShiftName.BackColor = System.Drawing.SystemColors.Window
        Me.txtShiftName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtShiftName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtShiftName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtShiftName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtShiftName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtShiftName.Border.Class = "TextBoxBorder"
        Me.txtShiftName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtShiftName.FocusHighlightEnabled = True
        Me.txtShiftName.IsASCII = False
        Me.txtShiftName.Location = New System.Drawing.Point(99, 42)
        Me.txtShiftName.LockedEdit = True
        Me.txtShiftName.MaxLength = 100
        Me.txtShiftName.Name = "txtShiftName"
        Me.txtShiftName.PreventEnterBeep = True
        Me.txtShiftName.Size = New System.Drawing.Size(429, 20)
        Me.txtShiftName.TabIndex = 6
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
        Me.JS_Label2.Size = New System.Drawing.Size(85, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 5
        Me.JS_Label2.Text = "Tên ca làm việc:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'txtShiftID
        '
        Me.txtShiftID.BackColor = System.Drawing.SystemColors.Window
        Me.txtShiftID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtShiftID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtShiftID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtShiftID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtShiftID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtShiftID.Border.Class = "TextBoxBorder"
        Me.txtShiftID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtShiftID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShiftID.FocusHighlightEnabled = True
        Me.txtShiftID.IsASCII = True
        Me.txtShiftID.Location = New System.Drawing.Point(99, 20)
        Me.txtShiftID.LockedEdit = True
        Me.txtShiftID.MaxLength = 10
        Me.txtShiftID.Name = "txtShiftID"
        Me.txtShiftID.PreventEnterBeep = True
        Me.txtShiftID.Size = New System.Drawing.Size(63, 20)
        Me.txtShiftID.TabIndex = 1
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
        Me.JS_Label1.Size = New System.Drawing.Size(85, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Mã ca làm việc:"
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
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(9, 285)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = True
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(1089, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 3
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.dgvList)
        Me.Panel1.Location = New System.Drawing.Point(9, 317)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1321, 407)
        Me.Panel1.TabIndex = 4
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.Linen
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle27
        Me.dgvList.AutoColumnsName = True
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.dgvList.ControlAutoShow = True
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle29
        Me.dgvList.EnabledTop = True
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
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
        Me.dgvList.Location = New System.Drawing.Point(236, 3)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(123, 84)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.SQLException = ""
        Me.dgvList.SQLNoRow = ""
        Me.dgvList.SQLOrder = ""
        Me.dgvList.SQLResult = ""
        Me.dgvList.SQLSelect = ""
        Me.dgvList.SQLWhere = ""
        Me.dgvList.TabIndex = 0
        '
        'ToolTip1
        '
        '
        'nudRelax
        '
        Me.nudRelax.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudRelax.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudRelax.FocusColor = System.Drawing.Color.Yellow
        Me.nudRelax.Location = New System.Drawing.Point(194, 64)
        Me.nudRelax.LockedEdit = True
        Me.nudRelax.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudRelax.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudRelax.Name = "nudRelax"
        Me.nudRelax.Size = New System.Drawing.Size(60, 20)
        Me.nudRelax.TabIndex = 5
        Me.nudRelax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRelax.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudRelax, "Số phút nghỉ giữa ca (không được tính công)")
        '
        'nudEarlyOut
        '
        Me.nudEarlyOut.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudEarlyOut.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudEarlyOut.FocusColor = System.Drawing.Color.Yellow
        Me.nudEarlyOut.Location = New System.Drawing.Point(194, 118)
        Me.nudEarlyOut.LockedEdit = True
        Me.nudEarlyOut.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudEarlyOut.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudEarlyOut.Name = "nudEarlyOut"
        Me.nudEarlyOut.Size = New System.Drawing.Size(60, 20)
        Me.nudEarlyOut.TabIndex = 9
        Me.nudEarlyOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudEarlyOut.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudEarlyOut, "Số phút được phép về sớm mà không bị tính trừ lương")
        '
        'nudLateIn
        '
        Me.nudLateIn.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudLateIn.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudLateIn.FocusColor = System.Drawing.Color.Yellow
        Me.nudLateIn.Location = New System.Drawing.Point(194, 96)
        Me.nudLateIn.LockedEdit = True
        Me.nudLateIn.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudLateIn.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudLateIn.Name = "nudLateIn"
        Me.nudLateIn.Size = New System.Drawing.Size(60, 20)
        Me.nudLateIn.TabIndex = 7
        Me.nudLateIn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLateIn.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudLateIn, "Số phút được phép đi trễ mà không bị tính trừ lương")
        '
        'nudLateOut
        '
        Me.nudLateOut.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudLateOut.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudLateOut.FocusColor = System.Drawing.Color.Yellow
        Me.nudLateOut.Location = New System.Drawing.Point(194, 171)
        Me.nudLateOut.LockedEdit = True
        Me.nudLateOut.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudLateOut.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudLateOut.Name = "nudLateOut"
        Me.nudLateOut.Size = New System.Drawing.Size(60, 20)
        Me.nudLateOut.TabIndex = 13
        Me.nudLateOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLateOut.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudLateOut, "Được tính công nếu về trễ (>=phút)")
        '
        'nudEarlyIn
        '
        Me.nudEarlyIn.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudEarlyIn.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudEarlyIn.FocusColor = System.Drawing.Color.Yellow
        Me.nudEarlyIn.Location = New System.Drawing.Point(194, 149)
        Me.nudEarlyIn.LockedEdit = True
        Me.nudEarlyIn.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudEarlyIn.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudEarlyIn.Name = "nudEarlyIn"
        Me.nudEarlyIn.Size = New System.Drawing.Size(60, 20)
        Me.nudEarlyIn.TabIndex = 11
        Me.nudEarlyIn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudEarlyIn.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudEarlyIn, "Được tính công nếu đi làm sớm (>=phút)")
        '
        'nudMaxOT
        '
        Me.nudMaxOT.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudMaxOT.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudMaxOT.FocusColor = System.Drawing.Color.Yellow
        Me.nudMaxOT.Location = New System.Drawing.Point(194, 193)
        Me.nudMaxOT.LockedEdit = True
        Me.nudMaxOT.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudMaxOT.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudMaxOT.Name = "nudMaxOT"
        Me.nudMaxOT.Size = New System.Drawing.Size(60, 20)
        Me.nudMaxOT.TabIndex = 15
        Me.nudMaxOT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMaxOT.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudMaxOT, "Số phút tăng ca/ca không tính vượt quá số này")
        '
        'nudWeekday1
        '
        Me.nudWeekday1.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudWeekday1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudWeekday1.DecimalPlaces = 2
        Me.nudWeekday1.FocusColor = System.Drawing.Color.Yellow
        Me.nudWeekday1.Location = New System.Drawing.Point(194, 223)
        Me.nudWeekday1.LockedEdit = True
        Me.nudWeekday1.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.nudWeekday1.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudWeekday1.Name = "nudWeekday1"
        Me.nudWeekday1.Size = New System.Drawing.Size(60, 20)
        Me.nudWeekday1.TabIndex = 17
        Me.nudWeekday1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudWeekday1.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudWeekday1, "Giá trị từ 1-7 (1=CN)")
        '
        'nudWeekday2
        '
        Me.nudWeekday2.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudWeekday2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudWeekday2.DecimalPlaces = 2
        Me.nudWeekday2.FocusColor = System.Drawing.Color.Yellow
        Me.nudWeekday2.Location = New System.Drawing.Point(194, 245)
        Me.nudWeekday2.LockedEdit = True
        Me.nudWeekday2.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.nudWeekday2.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudWeekday2.Name = "nudWeekday2"
        Me.nudWeekday2.Size = New System.Drawing.Size(60, 20)
        Me.nudWeekday2.TabIndex = 19
        Me.nudWeekday2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudWeekday2.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudWeekday2, "Giá trị từ 1-7 (1=CN)")
        '
        'nudRatioONT
        '
        Me.nudRatioONT.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudRatioONT.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudRatioONT.DecimalPlaces = 2
        Me.nudRatioONT.FocusColor = System.Drawing.Color.Yellow
        Me.nudRatioONT.Location = New System.Drawing.Point(164, 225)
        Me.nudRatioONT.LockedEdit = True
        Me.nudRatioONT.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudRatioONT.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRatioONT.Name = "nudRatioONT"
        Me.nudRatioONT.Size = New System.Drawing.Size(63, 20)
        Me.nudRatioONT.TabIndex = 34
        Me.nudRatioONT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRatioONT.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudRatioONT, "Hệ số tính lương làm Giờ ca đêm CÓ tăng ca")
        Me.nudRatioONT.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'JS_GroupBox1
        '
        Me.JS_GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox1.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox1.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox1.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.Vertical
        Me.JS_GroupBox1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox1.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox1.BorderThickness = 1.0!
        Me.JS_GroupBox1.BorderTitle = False
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label18)
        Me.JS_GroupBox1.Controls.Add(Me.nudWeekday1)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label24)
        Me.JS_GroupBox1.Controls.Add(Me.nudWeekday2)
        Me.JS_GroupBox1.Controls.Add(Me.nudMaxOT)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label19)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label22)
        Me.JS_GroupBox1.Controls.Add(Me.nudLateOut)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label23)
        Me.JS_GroupBox1.Controls.Add(Me.nudEarlyIn)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label20)
        Me.JS_GroupBox1.Controls.Add(Me.nudEarlyOut)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label21)
        Me.JS_GroupBox1.Controls.Add(Me.nudLateIn)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label17)
        Me.JS_GroupBox1.Controls.Add(Me.nudRelax)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label3)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label4)
        Me.JS_GroupBox1.Controls.Add(Me.nudMinute1)
        Me.JS_GroupBox1.Controls.Add(Me.nudMinute2)
        Me.JS_GroupBox1.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox1.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox1.Location = New System.Drawing.Point(830, 0)
        Me.JS_GroupBox1.Name = "JS_GroupBox1"
        Me.JS_GroupBox1.PaintGroupBox = True
        Me.JS_GroupBox1.RoundCorners = 3
        Me.JS_GroupBox1.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox1.ShadowControl = False
        Me.JS_GroupBox1.ShadowThickness = 3
        Me.JS_GroupBox1.Size = New System.Drawing.Size(268, 279)
        Me.JS_GroupBox1.TabIndex = 2
        Me.JS_GroupBox1.TabStop = False
        Me.JS_GroupBox1.Text = "Chấm công tự động"
        Me.JS_GroupBox1.Value = CType(0, Byte)
        '
        'JS_Label18
        '
        Me.JS_Label18.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.ForeColor = System.Drawing.Color.White
        Me.JS_Label18.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label18.GradientRightToLeft = False
        Me.JS_Label18.Location = New System.Drawing.Point(12, 223)
        Me.JS_Label18.Name = "JS_Label18"
        Me.JS_Label18.Size = New System.Drawing.Size(181, 20)
        Me.JS_Label18.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.TabIndex = 16
        Me.JS_Label18.Text = "Thứ trong tuần (1-7; CN=1), từ:"
        Me.JS_Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label18.UseGradient = False
        '
        'JS_Label24
        '
        Me.JS_Label24.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.ForeColor = System.Drawing.Color.White
        Me.JS_Label24.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label24.GradientRightToLeft = False
        Me.JS_Label24.Location = New System.Drawing.Point(12, 193)
        Me.JS_Label24.Name = "JS_Label24"
        Me.JS_Label24.Size = New System.Drawing.Size(181, 20)
        Me.JS_Label24.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.TabIndex = 14
        Me.JS_Label24.Text = "Giới hạn thời gian tăng ca (phút):"
        Me.JS_Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label24.UseGradient = False
        '
        'JS_Label19
        '
        Me.JS_Label19.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.ForeColor = System.Drawing.Color.White
        Me.JS_Label19.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label19.GradientRightToLeft = False
        Me.JS_Label19.Location = New System.Drawing.Point(12, 245)
        Me.JS_Label19.Name = "JS_Label19"
        Me.JS_Label19.Size = New System.Drawing.Size(181, 20)
        Me.JS_Label19.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.TabIndex = 18
        Me.JS_Label19.Text = "Thứ trong tuần (1-7; CN=1), đến:"
        Me.JS_Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label19.UseGradient = False
        '
        'JS_Label22
        '
        Me.JS_Label22.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.ForeColor = System.Drawing.Color.White
        Me.JS_Label22.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label22.GradientRightToLeft = False
        Me.JS_Label22.Location = New System.Drawing.Point(12, 171)
        Me.JS_Label22.Name = "JS_Label22"
        Me.JS_Label22.Size = New System.Drawing.Size(181, 20)
        Me.JS_Label22.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.TabIndex = 12
        Me.JS_Label22.Text = "Được tính công khi ra về trễ (phút):"
        Me.JS_Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label22.UseGradient = False
        '
        'JS_Label23
        '
        Me.JS_Label23.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.ForeColor = System.Drawing.Color.White
        Me.JS_Label23.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label23.GradientRightToLeft = False
        Me.JS_Label23.Location = New System.Drawing.Point(12, 149)
        Me.JS_Label23.Name = "JS_Label23"
        Me.JS_Label23.Size = New System.Drawing.Size(181, 20)
        Me.JS_Label23.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.TabIndex = 10
        Me.JS_Label23.Text = "Được tính công khi vào sớm (phút):"
        Me.JS_Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label23.UseGradient = False
        '
        'JS_Label20
        '
        Me.JS_Label20.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.ForeColor = System.Drawing.Color.White
        Me.JS_Label20.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label20.GradientRightToLeft = False
        Me.JS_Label20.Location = New System.Drawing.Point(12, 118)
        Me.JS_Label20.Name = "JS_Label20"
        Me.JS_Label20.Size = New System.Drawing.Size(181, 20)
        Me.JS_Label20.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.TabIndex = 8
        Me.JS_Label20.Text = "Cho phép đi ra về sớm (phút):"
        Me.JS_Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label20.UseGradient = False
        '
        'JS_Label21
        '
        Me.JS_Label21.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.ForeColor = System.Drawing.Color.White
        Me.JS_Label21.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label21.GradientRightToLeft = False
        Me.JS_Label21.Location = New System.Drawing.Point(12, 96)
        Me.JS_Label21.Name = "JS_Label21"
        Me.JS_Label21.Size = New System.Drawing.Size(181, 20)
        Me.JS_Label21.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.TabIndex = 6
        Me.JS_Label21.Text = "Cho phép đi vào làm trễ (phút):"
        Me.JS_Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label21.UseGradient = False
        '
        'JS_Label17
        '
        Me.JS_Label17.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.ForeColor = System.Drawing.Color.White
        Me.JS_Label17.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label17.GradientRightToLeft = False
        Me.JS_Label17.Location = New System.Drawing.Point(12, 64)
        Me.JS_Label17.Name = "JS_Label17"
        Me.JS_Label17.Size = New System.Drawing.Size(181, 20)
        Me.JS_Label17.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.TabIndex = 4
        Me.JS_Label17.Text = "Thời gian nghỉ giữa ca (phút):"
        Me.JS_Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label17.UseGradient = False
        '
        'JS_GroupBox2
        '
        Me.JS_GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox2.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox2.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox2.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.Vertical
        Me.JS_GroupBox2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox2.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox2.BorderThickness = 1.0!
        Me.JS_GroupBox2.BorderTitle = False
        Me.JS_GroupBox2.Controls.Add(Me.Label1)
        Me.JS_GroupBox2.Controls.Add(Me.lblSalaryOW)
        Me.JS_GroupBox2.Controls.Add(Me.cmbSalaryOW)
        Me.JS_GroupBox2.Controls.Add(Me.lblSalaryON)
        Me.JS_GroupBox2.Controls.Add(Me.cmbSalaryON)
        Me.JS_GroupBox2.Controls.Add(Me.lblSalaryOT)
        Me.JS_GroupBox2.Controls.Add(Me.cmbSalaryOT)
        Me.JS_GroupBox2.Controls.Add(Me.lblSalaryOH)
        Me.JS_GroupBox2.Controls.Add(Me.cmbSalaryOH)
        Me.JS_GroupBox2.Controls.Add(Me.nudHourBefOT)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label27)
        Me.JS_GroupBox2.Controls.Add(Me.nudRatioPITONT)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label25)
        Me.JS_GroupBox2.Controls.Add(Me.nudRatioONT)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label26)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label5)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label1)
        Me.JS_GroupBox2.Controls.Add(Me.nudRatioPITOH)
        Me.JS_GroupBox2.Controls.Add(Me.txtShiftID)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label15)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label2)
        Me.JS_GroupBox2.Controls.Add(Me.nudRatioOH)
        Me.JS_GroupBox2.Controls.Add(Me.txtShiftName)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label16)
        Me.JS_GroupBox2.Controls.Add(Me.chkIsLocked)
        Me.JS_GroupBox2.Controls.Add(Me.nudShiftHour)
        Me.JS_GroupBox2.Controls.Add(Me.txtRemarks)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label7)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label14)
        Me.JS_GroupBox2.Controls.Add(Me.nudRatioOW)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label8)
        Me.JS_GroupBox2.Controls.Add(Me.nudHourBefON)
        Me.JS_GroupBox2.Controls.Add(Me.nudRatioOT)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label13)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label6)
        Me.JS_GroupBox2.Controls.Add(Me.nudRatioPITON)
        Me.JS_GroupBox2.Controls.Add(Me.nudRatioPITOW)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label11)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label9)
        Me.JS_GroupBox2.Controls.Add(Me.nudRatioON)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label10)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label12)
        Me.JS_GroupBox2.Controls.Add(Me.nudRatioPITOT)
        Me.JS_GroupBox2.Controls.Add(Me.cmbShiftTypeID)
        Me.JS_GroupBox2.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox2.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox2.Location = New System.Drawing.Point(9, 0)
        Me.JS_GroupBox2.Name = "JS_GroupBox2"
        Me.JS_GroupBox2.PaintGroupBox = True
        Me.JS_GroupBox2.RoundCorners = 3
        Me.JS_GroupBox2.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox2.ShadowControl = False
        Me.JS_GroupBox2.ShadowThickness = 3
        Me.JS_GroupBox2.Size = New System.Drawing.Size(542, 279)
        Me.JS_GroupBox2.TabIndex = 0
        Me.JS_GroupBox2.TabStop = False
        Me.JS_GroupBox2.Text = "Thông số tính lương"
        Me.JS_GroupBox2.Value = CType(0, Byte)
        '
        'lblSalaryOW
        '
        Me.lblSalaryOW.AutoSize = True
        Me.lblSalaryOW.Location = New System.Drawing.Point(424, 251)
        Me.lblSalaryOW.Name = "lblSalaryOW"
        Me.lblSalaryOW.Size = New System.Drawing.Size(0, 14)
        Me.lblSalaryOW.TabIndex = 42
        '
        'cmbSalaryOW
        '
        Me.cmbSalaryOW.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSalaryOW.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryOW.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbSalaryOW.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryOW.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryOW.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryOW.Border.Class = "TextBoxBorder"
        Me.cmbSalaryOW.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbSalaryOW.Cached = Nothing
        Me.cmbSalaryOW.CacheID = Nothing
        Me.cmbSalaryOW.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbSalaryOW.ColumnHeadersVisible = True
        Me.cmbSalaryOW.ColumnShow = CType(2, Byte)
        Me.cmbSalaryOW.FillterVisible = False
        Me.cmbSalaryOW.FocusHighlightEnabled = True
        Me.cmbSalaryOW.iAllow = CType(0, Byte)
        Me.cmbSalaryOW.iOption = CType(0, Byte)
        Me.cmbSalaryOW.IsASCII = True
        Me.cmbSalaryOW.IsEmbed = False
        Me.cmbSalaryOW.IsUseSP = False
        Me.cmbSalaryOW.Location = New System.Drawing.Point(371, 247)
        Me.cmbSalaryOW.LockedEdit = True
        Me.cmbSalaryOW.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbSalaryOW.Name = "cmbSalaryOW"
        Me.cmbSalaryOW.PreventEnterBeep = True
        Me.cmbSalaryOW.RowHeadersVisible = True
        Me.cmbSalaryOW.SelectedIndex = -1
        Me.cmbSalaryOW.SelectedValue = ""
        Me.cmbSalaryOW.Size = New System.Drawing.Size(50, 20)
        Me.cmbSalaryOW.SQLSearchID = Nothing
        Me.cmbSalaryOW.SQLTableName = Nothing
        Me.cmbSalaryOW.SQLValueMember = Nothing
        Me.cmbSalaryOW.TabIndex = 41
        '
        'lblSalaryON
        '
        Me.lblSalaryON.AutoSize = True
        Me.lblSalaryON.Location = New System.Drawing.Point(424, 218)
        Me.lblSalaryON.Name = "lblSalaryON"
        Me.lblSalaryON.Size = New System.Drawing.Size(0, 14)
        Me.lblSalaryON.TabIndex = 32
        '
        'cmbSalaryON
        '
        Me.cmbSalaryON.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSalaryON.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryON.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbSalaryON.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryON.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryON.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryON.Border.Class = "TextBoxBorder"
        Me.cmbSalaryON.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbSalaryON.Cached = Nothing
        Me.cmbSalaryON.CacheID = Nothing
        Me.cmbSalaryON.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbSalaryON.ColumnHeadersVisible = True
        Me.cmbSalaryON.ColumnShow = CType(2, Byte)
        Me.cmbSalaryON.FillterVisible = False
        Me.cmbSalaryON.FocusHighlightEnabled = True
        Me.cmbSalaryON.iAllow = CType(0, Byte)
        Me.cmbSalaryON.iOption = CType(0, Byte)
        Me.cmbSalaryON.IsASCII = True
        Me.cmbSalaryON.IsEmbed = False
        Me.cmbSalaryON.IsUseSP = False
        Me.cmbSalaryON.Location = New System.Drawing.Point(371, 214)
        Me.cmbSalaryON.LockedEdit = True
        Me.cmbSalaryON.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbSalaryON.Name = "cmbSalaryON"
        Me.cmbSalaryON.PreventEnterBeep = True
        Me.cmbSalaryON.RowHeadersVisible = True
        Me.cmbSalaryON.SelectedIndex = -1
        Me.cmbSalaryON.SelectedValue = ""
        Me.cmbSalaryON.Size = New System.Drawing.Size(50, 20)
        Me.cmbSalaryON.SQLSearchID = Nothing
        Me.cmbSalaryON.SQLTableName = Nothing
        Me.cmbSalaryON.SQLValueMember = Nothing
        Me.cmbSalaryON.TabIndex = 31
        '
        'lblSalaryOT
        '
        Me.lblSalaryOT.AutoSize = True
        Me.lblSalaryOT.Location = New System.Drawing.Point(424, 185)
        Me.lblSalaryOT.Name = "lblSalaryOT"
        Me.lblSalaryOT.Size = New System.Drawing.Size(0, 14)
        Me.lblSalaryOT.TabIndex = 26
        '
        'cmbSalaryOT
        '
        Me.cmbSalaryOT.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSalaryOT.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryOT.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbSalaryOT.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryOT.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryOT.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryOT.Border.Class = "TextBoxBorder"
        Me.cmbSalaryOT.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbSalaryOT.Cached = Nothing
        Me.cmbSalaryOT.CacheID = Nothing
        Me.cmbSalaryOT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbSalaryOT.ColumnHeadersVisible = True
        Me.cmbSalaryOT.ColumnShow = CType(2, Byte)
        Me.cmbSalaryOT.FillterVisible = False
        Me.cmbSalaryOT.FocusHighlightEnabled = True
        Me.cmbSalaryOT.iAllow = CType(0, Byte)
        Me.cmbSalaryOT.iOption = CType(0, Byte)
        Me.cmbSalaryOT.IsASCII = True
        Me.cmbSalaryOT.IsEmbed = False
        Me.cmbSalaryOT.IsUseSP = False
        Me.cmbSalaryOT.Location = New System.Drawing.Point(371, 181)
        Me.cmbSalaryOT.LockedEdit = True
        Me.cmbSalaryOT.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbSalaryOT.Name = "cmbSalaryOT"
        Me.cmbSalaryOT.PreventEnterBeep = True
        Me.cmbSalaryOT.RowHeadersVisible = True
        Me.cmbSalaryOT.SelectedIndex = -1
        Me.cmbSalaryOT.SelectedValue = ""
        Me.cmbSalaryOT.Size = New System.Drawing.Size(50, 20)
        Me.cmbSalaryOT.SQLSearchID = Nothing
        Me.cmbSalaryOT.SQLTableName = Nothing
        Me.cmbSalaryOT.SQLValueMember = Nothing
        Me.cmbSalaryOT.TabIndex = 25
        '
        'lblSalaryOH
        '
        Me.lblSalaryOH.AutoSize = True
        Me.lblSalaryOH.Location = New System.Drawing.Point(424, 162)
        Me.lblSalaryOH.Name = "lblSalaryOH"
        Me.lblSalaryOH.Size = New System.Drawing.Size(0, 14)
        Me.lblSalaryOH.TabIndex = 20
        '
        'cmbSalaryOH
        '
        Me.cmbSalaryOH.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSalaryOH.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryOH.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbSalaryOH.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryOH.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryOH.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryOH.Border.Class = "TextBoxBorder"
        Me.cmbSalaryOH.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbSalaryOH.Cached = Nothing
        Me.cmbSalaryOH.CacheID = Nothing
        Me.cmbSalaryOH.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbSalaryOH.ColumnHeadersVisible = True
        Me.cmbSalaryOH.ColumnShow = CType(2, Byte)
        Me.cmbSalaryOH.FillterVisible = False
        Me.cmbSalaryOH.FocusHighlightEnabled = True
        Me.cmbSalaryOH.iAllow = CType(0, Byte)
        Me.cmbSalaryOH.iOption = CType(0, Byte)
        Me.cmbSalaryOH.IsASCII = True
        Me.cmbSalaryOH.IsEmbed = False
        Me.cmbSalaryOH.IsUseSP = False
        Me.cmbSalaryOH.Location = New System.Drawing.Point(371, 159)
        Me.cmbSalaryOH.LockedEdit = True
        Me.cmbSalaryOH.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbSalaryOH.Name = "cmbSalaryOH"
        Me.cmbSalaryOH.PreventEnterBeep = True
        Me.cmbSalaryOH.RowHeadersVisible = True
        Me.cmbSalaryOH.SelectedIndex = -1
        Me.cmbSalaryOH.SelectedValue = ""
        Me.cmbSalaryOH.Size = New System.Drawing.Size(50, 20)
        Me.cmbSalaryOH.SQLSearchID = Nothing
        Me.cmbSalaryOH.SQLTableName = Nothing
        Me.cmbSalaryOH.SQLValueMember = Nothing
        Me.cmbSalaryOH.TabIndex = 19
        '
        'nudHourBefOT
        '
        Me.nudHourBefOT.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudHourBefOT.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudHourBefOT.DecimalPlaces = 2
        Me.nudHourBefOT.FocusColor = System.Drawing.Color.Yellow
        Me.nudHourBefOT.Location = New System.Drawing.Point(234, 111)
        Me.nudHourBefOT.LockedEdit = True
        Me.nudHourBefOT.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.nudHourBefOT.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudHourBefOT.Name = "nudHourBefOT"
        Me.nudHourBefOT.Size = New System.Drawing.Size(77, 20)
        Me.nudHourBefOT.TabIndex = 12
        Me.nudHourBefOT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudHourBefOT.ThousandsSeparator = True
        '
        'JS_Label27
        '
        Me.JS_Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label27.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.ForeColor = System.Drawing.Color.White
        Me.JS_Label27.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label27.GradientRightToLeft = False
        Me.JS_Label27.Location = New System.Drawing.Point(13, 111)
        Me.JS_Label27.Name = "JS_Label27"
        Me.JS_Label27.Size = New System.Drawing.Size(214, 20)
        Me.JS_Label27.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.TabIndex = 11
        Me.JS_Label27.Text = "Thời gian bắt đầu tính tăng ca (>giờ):"
        Me.JS_Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label27.UseGradient = False
        '
        'nudRatioPITONT
        '
        Me.nudRatioPITONT.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudRatioPITONT.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudRatioPITONT.DecimalPlaces = 2
        Me.nudRatioPITONT.FocusColor = System.Drawing.Color.Yellow
        Me.nudRatioPITONT.Location = New System.Drawing.Point(314, 225)
        Me.nudRatioPITONT.LockedEdit = True
        Me.nudRatioPITONT.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudRatioPITONT.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudRatioPITONT.Name = "nudRatioPITONT"
        Me.nudRatioPITONT.Size = New System.Drawing.Size(50, 20)
        Me.nudRatioPITONT.TabIndex = 36
        Me.nudRatioPITONT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRatioPITONT.ThousandsSeparator = True
        '
        'JS_Label25
        '
        Me.JS_Label25.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.ForeColor = System.Drawing.Color.White
        Me.JS_Label25.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label25.GradientRightToLeft = False
        Me.JS_Label25.Location = New System.Drawing.Point(234, 225)
        Me.JS_Label25.Name = "JS_Label25"
        Me.JS_Label25.Size = New System.Drawing.Size(77, 20)
        Me.JS_Label25.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.TabIndex = 35
        Me.JS_Label25.Text = "HS tính thuế:"
        Me.JS_Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label25.UseGradient = False
        '
        'JS_Label26
        '
        Me.JS_Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label26.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.ForeColor = System.Drawing.Color.White
        Me.JS_Label26.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label26.GradientRightToLeft = False
        Me.JS_Label26.Location = New System.Drawing.Point(12, 225)
        Me.JS_Label26.Name = "JS_Label26"
        Me.JS_Label26.Size = New System.Drawing.Size(150, 20)
        Me.JS_Label26.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.TabIndex = 33
        Me.JS_Label26.Text = "Hệ số phụ cấp làm ca đêm 2:"
        Me.JS_Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label26.UseGradient = False
        '
        'chkIsSalaryAVG
        '
        Me.chkIsSalaryAVG.AutoSize = True
        Me.chkIsSalaryAVG.Location = New System.Drawing.Point(12, 89)
        Me.chkIsSalaryAVG.LockedEdit = True
        Me.chkIsSalaryAVG.Name = "chkIsSalaryAVG"
        Me.chkIsSalaryAVG.Size = New System.Drawing.Size(153, 18)
        Me.chkIsSalaryAVG.TabIndex = 2
        Me.chkIsSalaryAVG.TabStop = False
        Me.chkIsSalaryAVG.Text = "Công được tính Lương BQ"
        Me.chkIsSalaryAVG.UseVisualStyleBackColor = True
        '
        'JS_GroupBox3
        '
        Me.JS_GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox3.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox3.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox3.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.Vertical
        Me.JS_GroupBox3.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox3.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox3.BorderThickness = 1.0!
        Me.JS_GroupBox3.BorderTitle = False
        Me.JS_GroupBox3.Controls.Add(Me.chkIsShiftCalcSI)
        Me.JS_GroupBox3.Controls.Add(Me.chkIsSalaryBSC)
        Me.JS_GroupBox3.Controls.Add(Me.chkIsNoneSalary)
        Me.JS_GroupBox3.Controls.Add(Me.chkIsAbsence)
        Me.JS_GroupBox3.Controls.Add(Me.chkIsSalaryAVG)
        Me.JS_GroupBox3.Controls.Add(Me.chkIsInsurSalary)
        Me.JS_GroupBox3.Controls.Add(Me.chkIsBonusCalcTG)
        Me.JS_GroupBox3.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox3.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox3.Location = New System.Drawing.Point(558, 0)
        Me.JS_GroupBox3.Name = "JS_GroupBox3"
        Me.JS_GroupBox3.PaintGroupBox = True
        Me.JS_GroupBox3.RoundCorners = 3
        Me.JS_GroupBox3.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox3.ShadowControl = False
        Me.JS_GroupBox3.ShadowThickness = 3
        Me.JS_GroupBox3.Size = New System.Drawing.Size(266, 279)
        Me.JS_GroupBox3.TabIndex = 1
        Me.JS_GroupBox3.TabStop = False
        Me.JS_GroupBox3.Text = "Tùy chọn khác"
        Me.JS_GroupBox3.Value = CType(0, Byte)
        '
        'chkIsShiftCalcSI
        '
        Me.chkIsShiftCalcSI.AutoSize = True
        Me.chkIsShiftCalcSI.Location = New System.Drawing.Point(12, 66)
        Me.chkIsShiftCalcSI.LockedEdit = True
        Me.chkIsShiftCalcSI.Name = "chkIsShiftCalcSI"
        Me.chkIsShiftCalcSI.Size = New System.Drawing.Size(250, 18)
        Me.chkIsShiftCalcSI.TabIndex = 6
        Me.chkIsShiftCalcSI.TabStop = False
        Me.chkIsShiftCalcSI.Text = "Công được cộng để tính công tối thiểu trích BH"
        Me.chkIsShiftCalcSI.UseVisualStyleBackColor = True
        '
        'chkIsSalaryBSC
        '
        Me.chkIsSalaryBSC.AutoSize = True
        Me.chkIsSalaryBSC.Location = New System.Drawing.Point(12, 135)
        Me.chkIsSalaryBSC.LockedEdit = True
        Me.chkIsSalaryBSC.Name = "chkIsSalaryBSC"
        Me.chkIsSalaryBSC.Size = New System.Drawing.Size(242, 18)
        Me.chkIsSalaryBSC.TabIndex = 4
        Me.chkIsSalaryBSC.TabStop = False
        Me.chkIsSalaryBSC.Text = "Công được tính lương đánh giá (Lương BSC)"
        Me.chkIsSalaryBSC.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(371, 143)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 14)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "Hệ số lương tính trên"
        '
        'HC_frmShiftList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 730)
        Me.Controls.Add(Me.JS_GroupBox3)
        Me.Controls.Add(Me.JS_GroupBox2)
        Me.Controls.Add(Me.JS_GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "HC_frmShiftList"
        Me.Status = CType(3, Byte)
        Me.Text = "Ca làm việc"
        CType(Me.nudRatioPITOH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRatioOH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudHourBefON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRatioPITON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRatioON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRatioPITOT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRatioPITOW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRatioOT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRatioOW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudShiftHour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMinute2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMinute1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRelax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEarlyOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLateIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLateOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEarlyIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMaxOT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWeekday1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWeekday2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRatioONT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_GroupBox1.ResumeLayout(False)
        Me.JS_GroupBox2.ResumeLayout(False)
        Me.JS_GroupBox2.PerformLayout()
        CType(Me.nudHourBefOT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRatioPITONT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_GroupBox3.ResumeLayout(False)
        Me.JS_GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
