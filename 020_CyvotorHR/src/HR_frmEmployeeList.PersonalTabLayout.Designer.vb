Partial Class HR_frmEmployeeList
    Inherits Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HR_frmEmployeeList))
        '
        'cldDecisionDate
        '
        Me.cldDecisionDate.Text = "18072013"
        Me.cldDecisionDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label64
        '
        Me.JS_Label64.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label64.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label64.ForeColor = System.Drawing.Color.White
        Me.JS_Label64.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label64.GradientRightToLeft = False
        Me.JS_Label64.Location = New System.Drawing.Point(250, 21)
        Me.JS_Label64.Name = "JS_Label64"
        Me.JS_Label64.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label64.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label64.TabIndex = 3
        Me.JS_Label64.Text = "Ngày lập:"
        Me.JS_Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label64.UseGradient = False
        '
        'btnIDJ
        '
        Me.btnIDJ.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnIDJ.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnIDJ.Location = New System.Drawing.Point(225, 22)
        Me.btnIDJ.LockedEdit = True
        Me.btnIDJ.Name = "btnIDJ"
        Me.btnIDJ.Size = New System.Drawing.Size(18, 18)
        Me.btnIDJ.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnIDJ.TabIndex = 2
        Me.btnIDJ.TabStop = False
        Me.btnIDJ.Tag2 = Nothing
        Me.btnIDJ.Text = "#"
        '
        'txtDecisionNo
        '
        Me.txtDecisionNo.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtDecisionNo.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDecisionNo.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDecisionNo.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDecisionNo.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDecisionNo.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDecisionNo.Border.Class = "TextBoxBorder"
        Me.txtDecisionNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDecisionNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDecisionNo.FocusHighlightEnabled = True
        Me.txtDecisionNo.IsASCII = False
        Me.txtDecisionNo.Location = New System.Drawing.Point(93, 21)
        Me.txtDecisionNo.LockedEdit = True
        Me.txtDecisionNo.MaxLength = 20
        Me.txtDecisionNo.Name = "txtDecisionNo"
        Me.txtDecisionNo.PreventEnterBeep = True
        Me.txtDecisionNo.Size = New System.Drawing.Size(151, 20)
        Me.txtDecisionNo.TabIndex = 1
        '
        'JS_Label65
        '
        Me.JS_Label65.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label65.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label65.ForeColor = System.Drawing.Color.White
        Me.JS_Label65.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label65.GradientRightToLeft = False
        Me.JS_Label65.Location = New System.Drawing.Point(8, 21)
        Me.JS_Label65.Name = "JS_Label65"
        Me.JS_Label65.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label65.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label65.TabIndex = 0
        Me.JS_Label65.Text = "Quyết định số:"
        Me.JS_Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label65.UseGradient = False
        '
        'JS_GroupBox6
        '
        Me.JS_GroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox6.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox6.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox6.BackgroundGradientMode = Libs.JS_GroupBox.GroupBoxGradientMode.Vertical
        Me.JS_GroupBox6.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox6.BorderColorType = Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox6.BorderThickness = 1.0!
        Me.JS_GroupBox6.BorderTitle = False
        Me.JS_GroupBox6.Controls.Add(Me.cmbBankID)
        Me.JS_GroupBox6.Controls.Add(Me.JS_Label54)
        Me.JS_GroupBox6.Controls.Add(Me.txtBankHolder)
        Me.JS_GroupBox6.Controls.Add(Me.JS_Label53)
        Me.JS_GroupBox6.Controls.Add(Me.txtBankNo)
        Me.JS_GroupBox6.Controls.Add(Me.JS_Label52)
        Me.JS_GroupBox6.Controls.Add(Me.chkIsPaidBank)
        Me.JS_GroupBox6.Controls.Add(Me.chkIsEmailPayslip)
        Me.JS_GroupBox6.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox6.GroupType = Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox6.Location = New System.Drawing.Point(8, 168)
        Me.JS_GroupBox6.Name = "JS_GroupBox6"
        Me.JS_GroupBox6.PaintGroupBox = True
        Me.JS_GroupBox6.RoundCorners = 3
        Me.JS_GroupBox6.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox6.ShadowControl = False
        Me.JS_GroupBox6.ShadowThickness = 3
        Me.JS_GroupBox6.Size = New System.Drawing.Size(597, 96)
        Me.JS_GroupBox6.TabIndex = 1
        Me.JS_GroupBox6.TabStop = False
        Me.JS_GroupBox6.Text = "Thông tin chuyển lương"
        Me.JS_GroupBox6.Value = CType(0, Byte)
        '
        'cmbBankID
        '
        Me.cmbBankID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbBankID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBankID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbBankID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBankID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBankID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBankID.Border.Class = "TextBoxBorder"
        Me.cmbBankID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbBankID.Cached = Nothing
        Me.cmbBankID.CacheID = Nothing
        Me.cmbBankID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbBankID.ColumnHeadersVisible = True
        Me.cmbBankID.ColumnShow = CType(2, Byte)
        Me.cmbBankID.FillterVisible = False
        Me.cmbBankID.FocusHighlightEnabled = True
        Me.cmbBankID.iAllow = CType(0, Byte)
        Me.cmbBankID.iOption = CType(0, Byte)
        Me.cmbBankID.IsASCII = True
        Me.cmbBankID.IsEmbed = False
        Me.cmbBankID.IsUseSP = False
        Me.cmbBankID.Location = New System.Drawing.Point(445, 41)
        Me.cmbBankID.LockedEdit = True
        Me.cmbBankID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBankID.Name = "cmbBankID"
        Me.cmbBankID.PreventEnterBeep = True
        Me.cmbBankID.RowHeadersVisible = True
        Me.cmbBankID.SelectedIndex = -1
        Me.cmbBankID.SelectedValue = ""
        Me.cmbBankID.Size = New System.Drawing.Size(141, 20)
        Me.cmbBankID.SQLSearchID = Nothing
        Me.cmbBankID.SQLTableName = ""
        Me.cmbBankID.SQLValueMember = Nothing
        Me.cmbBankID.TabIndex = 5
        '
        'JS_Label54
        '
        Me.JS_Label54.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label54.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label54.ForeColor = System.Drawing.Color.White
        Me.JS_Label54.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label54.GradientRightToLeft = False
        Me.JS_Label54.Location = New System.Drawing.Point(363, 41)
        Me.JS_Label54.Name = "JS_Label54"
        Me.JS_Label54.Size = New System.Drawing.Size(79, 20)
        Me.JS_Label54.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label54.TabIndex = 4
        Me.JS_Label54.Text = "Ngân hàng:"
        Me.JS_Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label54.UseGradient = False
        '
        'txtBankHolder
        '
        Me.txtBankHolder.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtBankHolder.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBankHolder.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtBankHolder.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBankHolder.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBankHolder.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBankHolder.Border.Class = "TextBoxBorder"
        Me.txtBankHolder.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBankHolder.FocusHighlightEnabled = True
        Me.txtBankHolder.IsASCII = False
        Me.txtBankHolder.Location = New System.Drawing.Point(93, 63)
        Me.txtBankHolder.LockedEdit = True
        Me.txtBankHolder.MaxLength = 100
        Me.txtBankHolder.Name = "txtBankHolder"
        Me.txtBankHolder.PreventEnterBeep = True
        Me.txtBankHolder.Size = New System.Drawing.Size(493, 20)
        Me.txtBankHolder.TabIndex = 7
        '
        'JS_Label53
        '
        Me.JS_Label53.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label53.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label53.ForeColor = System.Drawing.Color.White
        Me.JS_Label53.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label53.GradientRightToLeft = False
        Me.JS_Label53.Location = New System.Drawing.Point(12, 63)
        Me.JS_Label53.Name = "JS_Label53"
        Me.JS_Label53.Size = New System.Drawing.Size(79, 20)
        Me.JS_Label53.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label53.TabIndex = 6
        Me.JS_Label53.Text = "Chủ tài khoản:"
        Me.JS_Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label53.UseGradient = False
        '
        'txtBankNo
        '
        Me.txtBankNo.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtBankNo.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBankNo.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtBankNo.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBankNo.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBankNo.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBankNo.Border.Class = "TextBoxBorder"
        Me.txtBankNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBankNo.FocusHighlightEnabled = True
        Me.txtBankNo.IsASCII = False
        Me.txtBankNo.Location = New System.Drawing.Point(93, 41)
        Me.txtBankNo.LockedEdit = True
        Me.txtBankNo.MaxLength = 50
        Me.txtBankNo.Name = "txtBankNo"
        Me.txtBankNo.PreventEnterBeep = True
        Me.txtBankNo.Size = New System.Drawing.Size(263, 20)
        Me.txtBankNo.TabIndex = 3
        '
        'JS_Label52
        '
        Me.JS_Label52.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label52.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label52.ForeColor = System.Drawing.Color.White
        Me.JS_Label52.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label52.GradientRightToLeft = False
        Me.JS_Label52.Location = New System.Drawing.Point(12, 41)
        Me.JS_Label52.Name = "JS_Label52"
        Me.JS_Label52.Size = New System.Drawing.Size(79, 20)
        Me.JS_Label52.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label52.TabIndex = 2
        Me.JS_Label52.Text = "Số tài khoản:"
        Me.JS_Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label52.UseGradient = False
        '
        'chkIsPaidBank
        '
        Me.chkIsPaidBank.AutoSize = True
        Me.chkIsPaidBank.Location = New System.Drawing.Point(169, 20)
        Me.chkIsPaidBank.LockedEdit = True
        Me.chkIsPaidBank.Name = "chkIsPaidBank"
        Me.chkIsPaidBank.Size = New System.Drawing.Size(148, 18)
        Me.chkIsPaidBank.TabIndex = 1
        Me.chkIsPaidBank.TabStop = False
        Me.chkIsPaidBank.Text = "Trả lương qua ngân hàng"
        Me.chkIsPaidBank.UseVisualStyleBackColor = True
        '
        'chkIsEmailPayslip
        '
        Me.chkIsEmailPayslip.AutoSize = True
        Me.chkIsEmailPayslip.Location = New System.Drawing.Point(12, 20)
        Me.chkIsEmailPayslip.LockedEdit = True
        Me.chkIsEmailPayslip.Name = "chkIsEmailPayslip"
        Me.chkIsEmailPayslip.Size = New System.Drawing.Size(151, 18)
        Me.chkIsEmailPayslip.TabIndex = 0
        Me.chkIsEmailPayslip.TabStop = False
        Me.chkIsEmailPayslip.Text = "Gửi phiếu lương qua Email"
        Me.chkIsEmailPayslip.UseVisualStyleBackColor = True
        '
        'tabOther
        '
        Me.tabOther.AttachedControl = Me.SuperTabControlPanel17
        Me.tabOther.GlobalItem = False
        Me.tabOther.Name = "tabOther"
        Me.tabOther.Text = "5.Vị trí công tác"
        '
        'SuperTabControlPanel16
        '
        Me.SuperTabControlPanel16.Controls.Add(Me.Panel4)
        Me.SuperTabControlPanel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel16.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel16.Name = "SuperTabControlPanel16"
        Me.SuperTabControlPanel16.Size = New System.Drawing.Size(1346, 300)
        Me.SuperTabControlPanel16.TabIndex = 0
        Me.SuperTabControlPanel16.TabItem = Me.tabInfo
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.JS_GroupBox5)
        Me.Panel4.Controls.Add(Me.JS_GroupBox4)
        Me.Panel4.Controls.Add(Me.JS_GroupBox3)
        Me.Panel4.Controls.Add(Me.JS_GroupBox2)
        Me.Panel4.Controls.Add(Me.JS_GroupBox1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1346, 300)
        Me.Panel4.TabIndex = 0
        '
        'JS_GroupBox5
        '
        Me.JS_GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox5.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox5.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox5.BackgroundGradientMode = Libs.JS_GroupBox.GroupBoxGradientMode.Vertical
        Me.JS_GroupBox5.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox5.BorderColorType = Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox5.BorderThickness = 1.0!
        Me.JS_GroupBox5.BorderTitle = False
        Me.JS_GroupBox5.Controls.Add(Me.txtP_Weakness)
        Me.JS_GroupBox5.Controls.Add(Me.JS_Label50)
        Me.JS_GroupBox5.Controls.Add(Me.txtP_Strength)
        Me.JS_GroupBox5.Controls.Add(Me.JS_Label51)
        Me.JS_GroupBox5.Controls.Add(Me.txtP_Hobbies)
        Me.JS_GroupBox5.Controls.Add(Me.JS_Label49)
        Me.JS_GroupBox5.Controls.Add(Me.txtP_Goal)
        Me.JS_GroupBox5.Controls.Add(Me.JS_Label48)
        Me.JS_GroupBox5.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox5.GroupType = Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox5.Location = New System.Drawing.Point(8, 158)
        Me.JS_GroupBox5.Name = "JS_GroupBox5"
        Me.JS_GroupBox5.PaintGroupBox = True
        Me.JS_GroupBox5.RoundCorners = 3
        Me.JS_GroupBox5.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox5.ShadowControl = False
        Me.JS_GroupBox5.ShadowThickness = 3
        Me.JS_GroupBox5.Size = New System.Drawing.Size(870, 113)
        Me.JS_GroupBox5.TabIndex = 2
        Me.JS_GroupBox5.TabStop = False
        Me.JS_GroupBox5.Text = "Đánh giá bản thân"
        Me.JS_GroupBox5.Value = CType(0, Byte)
        '
        'txtP_Weakness
        '
        Me.txtP_Weakness.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtP_Weakness.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Weakness.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtP_Weakness.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Weakness.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Weakness.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Weakness.Border.Class = "TextBoxBorder"
        Me.txtP_Weakness.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtP_Weakness.FocusHighlightEnabled = True
        Me.txtP_Weakness.IsASCII = False
        Me.txtP_Weakness.Location = New System.Drawing.Point(532, 63)
        Me.txtP_Weakness.LockedEdit = True
        Me.txtP_Weakness.MaxLength = 250
        Me.txtP_Weakness.Multiline = True
        Me.txtP_Weakness.Name = "txtP_Weakness"
        Me.txtP_Weakness.PreventEnterBeep = True
        Me.txtP_Weakness.Size = New System.Drawing.Size(328, 40)
        Me.txtP_Weakness.TabIndex = 7
        '
        'JS_Label50
        '
        Me.JS_Label50.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label50.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label50.ForeColor = System.Drawing.Color.White
        Me.JS_Label50.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label50.GradientRightToLeft = False
        Me.JS_Label50.Location = New System.Drawing.Point(448, 63)
        Me.JS_Label50.Name = "JS_Label50"
        Me.JS_Label50.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label50.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label50.TabIndex = 6
        Me.JS_Label50.Text = "Điểm yếu:"
        Me.JS_Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label50.UseGradient = False
        '
        'txtP_Strength
        '
        Me.txtP_Strength.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtP_Strength.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Strength.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtP_Strength.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Strength.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Strength.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Strength.Border.Class = "TextBoxBorder"
        Me.txtP_Strength.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtP_Strength.FocusHighlightEnabled = True
        Me.txtP_Strength.IsASCII = False
        Me.txtP_Strength.Location = New System.Drawing.Point(532, 21)
        Me.txtP_Strength.LockedEdit = True
        Me.txtP_Strength.MaxLength = 250
        Me.txtP_Strength.Multiline = True
        Me.txtP_Strength.Name = "txtP_Strength"
        Me.txtP_Strength.PreventEnterBeep = True
        Me.txtP_Strength.Size = New System.Drawing.Size(328, 40)
        Me.txtP_Strength.TabIndex = 5
        '
        'JS_Label51
        '
        Me.JS_Label51.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label51.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label51.ForeColor = System.Drawing.Color.White
        Me.JS_Label51.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label51.GradientRightToLeft = False
        Me.JS_Label51.Location = New System.Drawing.Point(448, 21)
        Me.JS_Label51.Name = "JS_Label51"
        Me.JS_Label51.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label51.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label51.TabIndex = 4
        Me.JS_Label51.Text = "Điểm mạnh:"
        Me.JS_Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label51.UseGradient = False
        '
        'txtP_Hobbies
        '
        Me.txtP_Hobbies.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtP_Hobbies.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Hobbies.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtP_Hobbies.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Hobbies.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Hobbies.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Hobbies.Border.Class = "TextBoxBorder"
        Me.txtP_Hobbies.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtP_Hobbies.FocusHighlightEnabled = True
        Me.txtP_Hobbies.IsASCII = False
        Me.txtP_Hobbies.Location = New System.Drawing.Point(94, 63)
        Me.txtP_Hobbies.LockedEdit = True
        Me.txtP_Hobbies.MaxLength = 250
        Me.txtP_Hobbies.Multiline = True
        Me.txtP_Hobbies.Name = "txtP_Hobbies"
        Me.txtP_Hobbies.PreventEnterBeep = True
        Me.txtP_Hobbies.Size = New System.Drawing.Size(328, 40)
        Me.txtP_Hobbies.TabIndex = 3
        '
        'JS_Label49
        '
        Me.JS_Label49.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label49.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label49.ForeColor = System.Drawing.Color.White
        Me.JS_Label49.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label49.GradientRightToLeft = False
        Me.JS_Label49.Location = New System.Drawing.Point(10, 63)
        Me.JS_Label49.Name = "JS_Label49"
        Me.JS_Label49.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label49.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label49.TabIndex = 2
        Me.JS_Label49.Text = "Sở thích:"
        Me.JS_Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label49.UseGradient = False
        '
        'txtP_Goal
        '
        Me.txtP_Goal.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtP_Goal.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Goal.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtP_Goal.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Goal.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Goal.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Goal.Border.Class = "TextBoxBorder"
        Me.txtP_Goal.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtP_Goal.FocusHighlightEnabled = True
        Me.txtP_Goal.IsASCII = False
        Me.txtP_Goal.Location = New System.Drawing.Point(94, 21)
        Me.txtP_Goal.LockedEdit = True
        Me.txtP_Goal.MaxLength = 250
        Me.txtP_Goal.Multiline = True
        Me.txtP_Goal.Name = "txtP_Goal"
        Me.txtP_Goal.PreventEnterBeep = True
        Me.txtP_Goal.Size = New System.Drawing.Size(328, 40)
        Me.txtP_Goal.TabIndex = 1
        '
        'JS_Label48
        '
        Me.JS_Label48.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label48.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label48.ForeColor = System.Drawing.Color.White
        Me.JS_Label48.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label48.GradientRightToLeft = False
        Me.JS_Label48.Location = New System.Drawing.Point(10, 21)
        Me.JS_Label48.Name = "JS_Label48"
        Me.JS_Label48.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label48.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label48.TabIndex = 0
        Me.JS_Label48.Text = "Mục tiêu cv:"
        Me.JS_Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label48.UseGradient = False
        '
        'JS_GroupBox4
        '
        Me.JS_GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox4.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox4.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox4.BackgroundGradientMode = Libs.JS_GroupBox.GroupBoxGradientMode.Vertical
        Me.JS_GroupBox4.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox4.BorderColorType = Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox4.BorderThickness = 1.0!
        Me.JS_GroupBox4.BorderTitle = False
        Me.JS_GroupBox4.Controls.Add(Me.cmbP_Blood)
        Me.JS_GroupBox4.Controls.Add(Me.txtHealthRemarks)
        Me.JS_GroupBox4.Controls.Add(Me.nudP_Weight)
        Me.JS_GroupBox4.Controls.Add(Me.JS_Label47)
        Me.JS_GroupBox4.Controls.Add(Me.nudP_Height)
        Me.JS_GroupBox4.Controls.Add(Me.JS_Label41)
        Me.JS_GroupBox4.Controls.Add(Me.JS_Label45)
        Me.JS_GroupBox4.Controls.Add(Me.JS_Label46)
        Me.JS_GroupBox4.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox4.GroupType = Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox4.Location = New System.Drawing.Point(446, 84)
        Me.JS_GroupBox4.Name = "JS_GroupBox4"
        Me.JS_GroupBox4.PaintGroupBox = True
        Me.JS_GroupBox4.RoundCorners = 3
        Me.JS_GroupBox4.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox4.ShadowControl = False
        Me.JS_GroupBox4.ShadowThickness = 3
        Me.JS_GroupBox4.Size = New System.Drawing.Size(432, 73)
        Me.JS_GroupBox4.TabIndex = 4
        Me.JS_GroupBox4.TabStop = False
        Me.JS_GroupBox4.Text = "Thông tin y tế"
        Me.JS_GroupBox4.Value = CType(0, Byte)
        '
        'cmbP_Blood
        '
        Me.cmbP_Blood.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbP_Blood.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbP_Blood.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbP_Blood.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbP_Blood.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbP_Blood.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbP_Blood.Border.Class = "TextBoxBorder"
        Me.cmbP_Blood.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbP_Blood.Cached = Nothing
        Me.cmbP_Blood.CacheID = Nothing
        Me.cmbP_Blood.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbP_Blood.ColumnHeadersVisible = True
        Me.cmbP_Blood.ColumnShow = CType(2, Byte)
        Me.cmbP_Blood.FillterVisible = False
        Me.cmbP_Blood.FocusHighlightEnabled = True
        Me.cmbP_Blood.iAllow = CType(0, Byte)
        Me.cmbP_Blood.iOption = CType(0, Byte)
        Me.cmbP_Blood.IsASCII = True
        Me.cmbP_Blood.IsEmbed = False
        Me.cmbP_Blood.IsUseSP = False
        Me.cmbP_Blood.Location = New System.Drawing.Point(94, 20)
        Me.cmbP_Blood.LockedEdit = True
        Me.cmbP_Blood.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbP_Blood.Name = "cmbP_Blood"
        Me.cmbP_Blood.PreventEnterBeep = True
        Me.cmbP_Blood.RowHeadersVisible = True
        Me.cmbP_Blood.SelectedIndex = -1
        Me.cmbP_Blood.SelectedValue = ""
        Me.cmbP_Blood.Size = New System.Drawing.Size(57, 20)
        Me.cmbP_Blood.SQLSearchID = Nothing
        Me.cmbP_Blood.SQLTableName = ""
        Me.cmbP_Blood.SQLValueMember = Nothing
        Me.cmbP_Blood.TabIndex = 1
        '
        'txtHealthRemarks
        '
        Me.txtHealthRemarks.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtHealthRemarks.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtHealthRemarks.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtHealthRemarks.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtHealthRemarks.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtHealthRemarks.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtHealthRemarks.Border.Class = "TextBoxBorder"
        Me.txtHealthRemarks.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtHealthRemarks.FocusHighlightEnabled = True
        Me.txtHealthRemarks.IsASCII = False
        Me.txtHealthRemarks.Location = New System.Drawing.Point(94, 42)
        Me.txtHealthRemarks.LockedEdit = True
        Me.txtHealthRemarks.MaxLength = 50
        Me.txtHealthRemarks.Name = "txtHealthRemarks"
        Me.txtHealthRemarks.PreventEnterBeep = True
        Me.txtHealthRemarks.Size = New System.Drawing.Size(330, 20)
        Me.txtHealthRemarks.TabIndex = 7
        '
        'nudP_Weight
        '
        Me.nudP_Weight.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudP_Weight.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudP_Weight.FocusColor = System.Drawing.Color.Yellow
        Me.nudP_Weight.Location = New System.Drawing.Point(372, 20)
        Me.nudP_Weight.LockedEdit = True
        Me.nudP_Weight.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudP_Weight.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudP_Weight.Name = "nudP_Weight"
        Me.nudP_Weight.Size = New System.Drawing.Size(52, 20)
        Me.nudP_Weight.TabIndex = 5
        Me.nudP_Weight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudP_Weight.ThousandsSeparator = True
        '
        'JS_Label47
        '
        Me.JS_Label47.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label47.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label47.ForeColor = System.Drawing.Color.White
        Me.JS_Label47.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label47.GradientRightToLeft = False
        Me.JS_Label47.Location = New System.Drawing.Point(307, 20)
        Me.JS_Label47.Name = "JS_Label47"
        Me.JS_Label47.Size = New System.Drawing.Size(59, 20)
        Me.JS_Label47.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label47.TabIndex = 4
        Me.JS_Label47.Text = "Cân nặng:"
        Me.JS_Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label47.UseGradient = False
        '
        'nudP_Height
        '
        Me.nudP_Height.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudP_Height.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudP_Height.FocusColor = System.Drawing.Color.Yellow
        Me.nudP_Height.Location = New System.Drawing.Point(219, 20)
        Me.nudP_Height.LockedEdit = True
        Me.nudP_Height.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudP_Height.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudP_Height.Name = "nudP_Height"
        Me.nudP_Height.Size = New System.Drawing.Size(82, 20)
        Me.nudP_Height.TabIndex = 3
        Me.nudP_Height.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudP_Height.ThousandsSeparator = True
        '
        'JS_Label41
        '
        Me.JS_Label41.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label41.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label41.ForeColor = System.Drawing.Color.White
        Me.JS_Label41.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label41.GradientRightToLeft = False
        Me.JS_Label41.Location = New System.Drawing.Point(154, 20)
        Me.JS_Label41.Name = "JS_Label41"
        Me.JS_Label41.Size = New System.Drawing.Size(59, 20)
        Me.JS_Label41.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label41.TabIndex = 2
        Me.JS_Label41.Text = "Chiều cao:"
        Me.JS_Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label41.UseGradient = False
        '
        'JS_Label45
        '
        Me.JS_Label45.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label45.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label45.ForeColor = System.Drawing.Color.White
        Me.JS_Label45.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label45.GradientRightToLeft = False
        Me.JS_Label45.Location = New System.Drawing.Point(10, 42)
        Me.JS_Label45.Name = "JS_Label45"
        Me.JS_Label45.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label45.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label45.TabIndex = 6
        Me.JS_Label45.Text = "T.T sức khỏe:"
        Me.JS_Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label45.UseGradient = False
        '
        'JS_Label46
        '
        Me.JS_Label46.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label46.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label46.ForeColor = System.Drawing.Color.White
        Me.JS_Label46.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label46.GradientRightToLeft = False
        Me.JS_Label46.Location = New System.Drawing.Point(10, 20)
        Me.JS_Label46.Name = "JS_Label46"
        Me.JS_Label46.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label46.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label46.TabIndex = 0
        Me.JS_Label46.Text = "Nhóm máu:"
        Me.JS_Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label46.UseGradient = False
        '
        'JS_GroupBox3
        '
        Me.JS_GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox3.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox3.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox3.BackgroundGradientMode = Libs.JS_GroupBox.GroupBoxGradientMode.Vertical
        Me.JS_GroupBox3.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox3.BorderColorType = Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox3.BorderThickness = 1.0!
        Me.JS_GroupBox3.BorderTitle = False
        Me.JS_GroupBox3.Controls.Add(Me.cmbInsurPeriodID)
        Me.JS_GroupBox3.Controls.Add(Me.cldInsurSocialDate)
        Me.JS_GroupBox3.Controls.Add(Me.JS_Label44)
        Me.JS_GroupBox3.Controls.Add(Me.JS_Label42)
        Me.JS_GroupBox3.Controls.Add(Me.txtInsurSocialNo)
        Me.JS_GroupBox3.Controls.Add(Me.JS_Label43)
        Me.JS_GroupBox3.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox3.GroupType = Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox3.Location = New System.Drawing.Point(446, 6)
        Me.JS_GroupBox3.Name = "JS_GroupBox3"
        Me.JS_GroupBox3.PaintGroupBox = True
        Me.JS_GroupBox3.RoundCorners = 3
        Me.JS_GroupBox3.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox3.ShadowControl = False
        Me.JS_GroupBox3.ShadowThickness = 3
        Me.JS_GroupBox3.Size = New System.Drawing.Size(432, 73)
        Me.JS_GroupBox3.TabIndex = 3
        Me.JS_GroupBox3.TabStop = False
        Me.JS_GroupBox3.Text = "Thông tin bảo hiểm"
        Me.JS_GroupBox3.Value = CType(0, Byte)
        '
        'cmbInsurPeriodID
        '
        Me.cmbInsurPeriodID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbInsurPeriodID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInsurPeriodID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbInsurPeriodID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInsurPeriodID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInsurPeriodID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInsurPeriodID.Border.Class = "TextBoxBorder"
        Me.cmbInsurPeriodID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbInsurPeriodID.Cached = Nothing
        Me.cmbInsurPeriodID.CacheID = Nothing
        Me.cmbInsurPeriodID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbInsurPeriodID.ColumnHeadersVisible = True
        Me.cmbInsurPeriodID.ColumnShow = CType(2, Byte)
        Me.cmbInsurPeriodID.FillterVisible = False
        Me.cmbInsurPeriodID.FocusHighlightEnabled = True
        Me.cmbInsurPeriodID.iAllow = CType(0, Byte)
        Me.cmbInsurPeriodID.iOption = CType(0, Byte)
        Me.cmbInsurPeriodID.IsASCII = True
        Me.cmbInsurPeriodID.IsEmbed = False
        Me.cmbInsurPeriodID.IsUseSP = False
        Me.cmbInsurPeriodID.Location = New System.Drawing.Point(219, 42)
        Me.cmbInsurPeriodID.LockedEdit = True
        Me.cmbInsurPeriodID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbInsurPeriodID.Name = "cmbInsurPeriodID"
        Me.cmbInsurPeriodID.PreventEnterBeep = True
        Me.cmbInsurPeriodID.RowHeadersVisible = True
        Me.cmbInsurPeriodID.SelectedIndex = -1
        Me.cmbInsurPeriodID.SelectedValue = ""
        Me.cmbInsurPeriodID.Size = New System.Drawing.Size(82, 20)
        Me.cmbInsurPeriodID.SQLSearchID = Nothing
        Me.cmbInsurPeriodID.SQLTableName = ""
        Me.cmbInsurPeriodID.SQLValueMember = Nothing
        Me.cmbInsurPeriodID.TabIndex = 5
        '
        'cldInsurSocialDate
        '
        '
        '
        '
        Me.cldInsurSocialDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInsurSocialDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldInsurSocialDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInsurSocialDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInsurSocialDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInsurSocialDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldInsurSocialDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldInsurSocialDate.ButtonCustom.Image = CType(resources.GetObject("cldInsurSocialDate.ButtonCustom.Image"), System.Drawing.Image)
        Me.cldInsurSocialDate.ButtonCustom.Visible = True
        Me.cldInsurSocialDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldInsurSocialDate.FocusHighlightEnabled = True
    End Sub

End Class
