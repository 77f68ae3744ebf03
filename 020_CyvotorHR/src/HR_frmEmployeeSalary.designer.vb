Partial Class HR_frmEmployeeSalary
    Inherits Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HR_frmEmployeeSalary))
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.chkIsApp = New Cyvotor.Libs.JS_CheckBox()
        Me.nudMonthlySalary = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label21 = New Cyvotor.Libs.JS_Label()
        Me.nudBonusSalary = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label20 = New Cyvotor.Libs.JS_Label()
        Me.cmbPITID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label19 = New Cyvotor.Libs.JS_Label()
        Me.nudWorkHour = New Cyvotor.Libs.JS_NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.nudiUF = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label16 = New Cyvotor.Libs.JS_Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nudiJL = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label14 = New Cyvotor.Libs.JS_Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nudiHI = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label13 = New Cyvotor.Libs.JS_Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nudiSI = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label()
        Me.nudDayStd = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label()
        Me.cmbOrglID = New Cyvotor.Libs.JS_ComboEx()
        Me.cmbSalaryScaleID2 = New Cyvotor.Libs.JS_ComboEx()
        Me.cmbSalaryScaleID1 = New Cyvotor.Libs.JS_ComboEx()
        Me.cmbSalaryID = New Cyvotor.Libs.JS_ComboEx()
        Me.cmbSignerID = New Cyvotor.Libs.JS_ComboEx()
        Me.nudScaleNo2 = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label26 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label27 = New Cyvotor.Libs.JS_Label()
        Me.nudScaleNo1 = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label25 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label24 = New Cyvotor.Libs.JS_Label()
        Me.chkIsJobTrial = New Cyvotor.Libs.JS_CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudiPIT = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label23 = New Cyvotor.Libs.JS_Label()
        Me.nudIncreaseDue = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label18 = New Cyvotor.Libs.JS_Label()
        Me.nudSalaryRate = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label17 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label()
        Me.nudInsurSalary = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label15 = New Cyvotor.Libs.JS_Label()
        Me.chkIsLocked = New Cyvotor.Libs.JS_CheckBox()
        Me.nudBasicSalary = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label()
        Me.txtRemarks = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label()
        Me.cldSignerDate = New Cyvotor.Libs.JS_Date()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.cldEffectDate = New Cyvotor.Libs.JS_Date()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.txtSalaryName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.cldDecisionDate = New Cyvotor.Libs.JS_Date()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.btnID = New Cyvotor.Libs.JS_Button()
        Me.txtDecisionNo = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.txtEmployeeName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.btnApp = New Cyvotor.Libs.JS_Button()
        Me.btnAP = New DevComponents.DotNetBar.ButtonItem()
        Me.btnRL = New DevComponents.DotNetBar.ButtonItem()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudMonthlySalary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBonusSalary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWorkHour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiUF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiJL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiHI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiSI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDayStd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudScaleNo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudScaleNo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiPIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudIncreaseDue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSalaryRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInsurSalary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBasicSalary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.JS_ActionBar1.EditVisible = False
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 324)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(609, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 1
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.btnApp)
        Me.JS_Panel1.Controls.Add(Me.chkIsApp)
        Me.JS_Panel1.Controls.Add(Me.nudMonthlySalary)
        Me.JS_Panel1.Controls.Add(Me.JS_Label21)
        Me.JS_Panel1.Controls.Add(Me.nudBonusSalary)
        Me.JS_Panel1.Controls.Add(Me.JS_Label20)
        Me.JS_Panel1.Controls.Add(Me.cmbPITID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label19)
        Me.JS_Panel1.Controls.Add(Me.nudWorkHour)
        Me.JS_Panel1.Controls.Add(Me.Label5)
        Me.JS_Panel1.Controls.Add(Me.nudiUF)
        Me.JS_Panel1.Controls.Add(Me.JS_Label16)
        Me.JS_Panel1.Controls.Add(Me.Label4)
        Me.JS_Panel1.Controls.Add(Me.nudiJL)
        Me.JS_Panel1.Controls.Add(Me.JS_Label14)
        Me.JS_Panel1.Controls.Add(Me.Label3)
        Me.JS_Panel1.Controls.Add(Me.nudiHI)
        Me.JS_Panel1.Controls.Add(Me.JS_Label13)
        Me.JS_Panel1.Controls.Add(Me.Label2)
        Me.JS_Panel1.Controls.Add(Me.nudiSI)
        Me.JS_Panel1.Controls.Add(Me.JS_Label12)
        Me.JS_Panel1.Controls.Add(Me.nudDayStd)
        Me.JS_Panel1.Controls.Add(Me.JS_Label11)
        Me.JS_Panel1.Controls.Add(Me.cmbOrglID)
        Me.JS_Panel1.Controls.Add(Me.cmbSalaryScaleID2)
        Me.JS_Panel1.Controls.Add(Me.cmbSalaryScaleID1)
        Me.JS_Panel1.Controls.Add(Me.cmbSalaryID)
        Me.JS_Panel1.Controls.Add(Me.cmbSignerID)
        Me.JS_Panel1.Controls.Add(Me.nudScaleNo2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label26)
        Me.JS_Panel1.Controls.Add(Me.JS_Label27)
        Me.JS_Panel1.Controls.Add(Me.nudScaleNo1)
        Me.JS_Panel1.Controls.Add(Me.JS_Label25)
        Me.JS_Panel1.Controls.Add(Me.JS_Label24)
        Me.JS_Panel1.Controls.Add(Me.chkIsJobTrial)
        Me.JS_Panel1.Controls.Add(Me.Label1)
        Me.JS_Panel1.Controls.Add(Me.nudiPIT)
        Me.JS_Panel1.Controls.Add(Me.JS_Label23)
        Me.JS_Panel1.Controls.Add(Me.nudIncreaseDue)
        Me.JS_Panel1.Controls.Add(Me.JS_Label18)
        Me.JS_Panel1.Controls.Add(Me.nudSalaryRate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label17)
        Me.JS_Panel1.Controls.Add(Me.JS_Label9)
        Me.JS_Panel1.Controls.Add(Me.nudInsurSalary)
        Me.JS_Panel1.Controls.Add(Me.JS_Label15)
        Me.JS_Panel1.Controls.Add(Me.chkIsLocked)
        Me.JS_Panel1.Controls.Add(Me.nudBasicSalary)
        Me.JS_Panel1.Controls.Add(Me.JS_Label10)
        Me.JS_Panel1.Controls.Add(Me.txtRemarks)
        Me.JS_Panel1.Controls.Add(Me.JS_Label8)
        Me.JS_Panel1.Controls.Add(Me.cldSignerDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.cldEffectDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.txtSalaryName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.cldDecisionDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.btnID)
        Me.JS_Panel1.Controls.Add(Me.txtDecisionNo)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtEmployeeName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(609, 310)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'chkIsApp
        '
        Me.chkIsApp.AutoSize = True
        Me.chkIsApp.Enabled = False
        Me.chkIsApp.Location = New System.Drawing.Point(310, 11)
        Me.chkIsApp.LockedEdit = False
        Me.chkIsApp.Name = "chkIsApp"
        Me.chkIsApp.Size = New System.Drawing.Size(70, 18)
        Me.chkIsApp.TabIndex = 62
        Me.chkIsApp.TabStop = False
        Me.chkIsApp.Text = "Đã duyệt"
        Me.chkIsApp.UseVisualStyleBackColor = True
        '
        'nudMonthlySalary
        '
        Me.nudMonthlySalary.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudMonthlySalary.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudMonthlySalary.Enabled = False
        Me.nudMonthlySalary.FocusColor = System.Drawing.Color.Yellow
        Me.nudMonthlySalary.Location = New System.Drawing.Point(490, 206)
        Me.nudMonthlySalary.LockedEdit = False
        Me.nudMonthlySalary.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudMonthlySalary.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudMonthlySalary.Name = "nudMonthlySalary"
        Me.nudMonthlySalary.Size = New System.Drawing.Size(106, 20)
        Me.nudMonthlySalary.TabIndex = 56
        Me.nudMonthlySalary.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMonthlySalary.ThousandsSeparator = True
        '
        'JS_Label21
        '
        Me.JS_Label21.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.ForeColor = System.Drawing.Color.White
        Me.JS_Label21.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label21.GradientRightToLeft = False
        Me.JS_Label21.Location = New System.Drawing.Point(397, 206)
        Me.JS_Label21.Name = "JS_Label21"
        Me.JS_Label21.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label21.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.TabIndex = 55
        Me.JS_Label21.Text = "Lương tháng:"
        Me.JS_Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label21.UseGradient = False
        '
        'nudBonusSalary
        '
        Me.nudBonusSalary.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudBonusSalary.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudBonusSalary.FocusColor = System.Drawing.Color.Yellow
        Me.nudBonusSalary.Location = New System.Drawing.Point(490, 183)
        Me.nudBonusSalary.LockedEdit = True
        Me.nudBonusSalary.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudBonusSalary.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudBonusSalary.Name = "nudBonusSalary"
        Me.nudBonusSalary.Size = New System.Drawing.Size(106, 20)
        Me.nudBonusSalary.TabIndex = 54
        Me.nudBonusSalary.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudBonusSalary.ThousandsSeparator = True
        '
        'JS_Label20
        '
        Me.JS_Label20.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.ForeColor = System.Drawing.Color.White
        Me.JS_Label20.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label20.GradientRightToLeft = False
        Me.JS_Label20.Location = New System.Drawing.Point(397, 183)
        Me.JS_Label20.Name = "JS_Label20"
        Me.JS_Label20.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label20.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.TabIndex = 53
        Me.JS_Label20.Text = "Lương đánh giá:"
        Me.JS_Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label20.UseGradient = False
        '
        'cmbPITID
        '
        Me.cmbPITID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbPITID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPITID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbPITID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPITID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPITID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPITID.Border.Class = "TextBoxBorder"
        Me.cmbPITID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbPITID.Cached = Nothing
        Me.cmbPITID.CacheID = Nothing
        Me.cmbPITID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbPITID.ColumnHeadersVisible = True
        Me.cmbPITID.ColumnShow = CType(2, Byte)
        Me.cmbPITID.FillterVisible = False
        Me.cmbPITID.FocusHighlightEnabled = True
        Me.cmbPITID.iAllow = CType(0, Byte)
        Me.cmbPITID.iOption = CType(0, Byte)
        Me.cmbPITID.IsASCII = True
        Me.cmbPITID.IsEmbed = False
        Me.cmbPITID.IsUseSP = False
        Me.cmbPITID.Location = New System.Drawing.Point(477, 83)
        Me.cmbPITID.LockedEdit = True
        Me.cmbPITID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPITID.Name = "cmbPITID"
        Me.cmbPITID.PreventEnterBeep = True
        Me.cmbPITID.RowHeadersVisible = True
        Me.cmbPITID.SelectedIndex = -1
        Me.cmbPITID.SelectedValue = ""
        Me.cmbPITID.Size = New System.Drawing.Size(119, 20)
        Me.cmbPITID.SQLSearchID = Nothing
        Me.cmbPITID.SQLTableName = Nothing
        Me.cmbPITID.SQLValueMember = Nothing
        Me.cmbPITID.TabIndex = 19
        '
        'JS_Label19
        '
        Me.JS_Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label19.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.ForeColor = System.Drawing.Color.White
        Me.JS_Label19.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label19.GradientRightToLeft = False
        Me.JS_Label19.Location = New System.Drawing.Point(397, 83)
        Me.JS_Label19.Name = "JS_Label19"
        Me.JS_Label19.Size = New System.Drawing.Size(77, 20)
        Me.JS_Label19.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.TabIndex = 18
        Me.JS_Label19.Text = "Biểu thuế:"
        Me.JS_Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label19.UseGradient = False
        '
        'nudWorkHour
        '
        Me.nudWorkHour.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudWorkHour.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudWorkHour.DecimalPlaces = 2
        Me.nudWorkHour.FocusColor = System.Drawing.Color.Yellow
        Me.nudWorkHour.Location = New System.Drawing.Point(538, 114)
        Me.nudWorkHour.LockedEdit = True
        Me.nudWorkHour.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudWorkHour.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudWorkHour.Name = "nudWorkHour"
        Me.nudWorkHour.Size = New System.Drawing.Size(58, 20)
        Me.nudWorkHour.TabIndex = 48
        Me.nudWorkHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudWorkHour.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudWorkHour, "Giờ công chuẩn/Công" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "--> Nếu để = 0, Giờ công chuẩn sẽ l" & _
        "ấy theo giờ công chuẩn của Ca chấm công.")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(211, 280)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(164, 14)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "(0-Ko; 1 - NV + CT; 2 - CT; 3-NV)"
        '
        'nudiUF
        '
        Me.nudiUF.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiUF.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiUF.FocusColor = System.Drawing.Color.Yellow
        Me.nudiUF.Location = New System.Drawing.Point(138, 277)
        Me.nudiUF.LockedEdit = True
        Me.nudiUF.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudiUF.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiUF.Name = "nudiUF"
        Me.nudiUF.Size = New System.Drawing.Size(69, 20)
        Me.nudiUF.TabIndex = 44
        Me.nudiUF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiUF.ThousandsSeparator = True
        Me.nudiUF.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'JS_Label16
        '
        Me.JS_Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label16.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.ForeColor = System.Drawing.Color.White
        Me.JS_Label16.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label16.GradientRightToLeft = False
        Me.JS_Label16.Location = New System.Drawing.Point(12, 277)
        Me.JS_Label16.Name = "JS_Label16"
        Me.JS_Label16.Size = New System.Drawing.Size(123, 20)
        Me.JS_Label16.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.TabIndex = 43
        Me.JS_Label16.Text = "Kinh phí công đoàn:"
        Me.JS_Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label16.UseGradient = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(211, 258)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(164, 14)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "(0-Ko; 1 - NV + CT; 2 - CT; 3-NV)"
        '
        'nudiJL
        '
        Me.nudiJL.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiJL.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiJL.FocusColor = System.Drawing.Color.Yellow
        Me.nudiJL.Location = New System.Drawing.Point(138, 255)
        Me.nudiJL.LockedEdit = True
        Me.nudiJL.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudiJL.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiJL.Name = "nudiJL"
        Me.nudiJL.Size = New System.Drawing.Size(69, 20)
        Me.nudiJL.TabIndex = 41
        Me.nudiJL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiJL.ThousandsSeparator = True
        Me.nudiJL.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'JS_Label14
        '
        Me.JS_Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label14.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.ForeColor = System.Drawing.Color.White
        Me.JS_Label14.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label14.GradientRightToLeft = False
        Me.JS_Label14.Location = New System.Drawing.Point(12, 255)
        Me.JS_Label14.Name = "JS_Label14"
        Me.JS_Label14.Size = New System.Drawing.Size(123, 20)
        Me.JS_Label14.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.TabIndex = 40
        Me.JS_Label14.Text = "Bảo hiểm thất nghiệp:"
        Me.JS_Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label14.UseGradient = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(211, 236)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(164, 14)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "(0-Ko; 1 - NV + CT; 2 - CT; 3-NV)"
        '
        'nudiHI
        '
        Me.nudiHI.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiHI.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiHI.FocusColor = System.Drawing.Color.Yellow
        Me.nudiHI.Location = New System.Drawing.Point(138, 233)
        Me.nudiHI.LockedEdit = True
        Me.nudiHI.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudiHI.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiHI.Name = "nudiHI"
        Me.nudiHI.Size = New System.Drawing.Size(69, 20)
        Me.nudiHI.TabIndex = 38
        Me.nudiHI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiHI.ThousandsSeparator = True
        Me.nudiHI.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'JS_Label13
        '
        Me.JS_Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label13.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.ForeColor = System.Drawing.Color.White
        Me.JS_Label13.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label13.GradientRightToLeft = False
        Me.JS_Label13.Location = New System.Drawing.Point(12, 233)
        Me.JS_Label13.Name = "JS_Label13"
        Me.JS_Label13.Size = New System.Drawing.Size(123, 20)
        Me.JS_Label13.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.TabIndex = 37
        Me.JS_Label13.Text = "Bảo hiểm y tế:"
        Me.JS_Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label13.UseGradient = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(211, 214)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(164, 14)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "(0-Ko; 1 - NV + CT; 2 - CT; 3-NV)"
        '
        'nudiSI
        '
        Me.nudiSI.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiSI.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiSI.FocusColor = System.Drawing.Color.Yellow
        Me.nudiSI.Location = New System.Drawing.Point(138, 211)
        Me.nudiSI.LockedEdit = True
        Me.nudiSI.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudiSI.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiSI.Name = "nudiSI"
        Me.nudiSI.Size = New System.Drawing.Size(69, 20)
        Me.nudiSI.TabIndex = 35
        Me.nudiSI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiSI.ThousandsSeparator = True
        Me.nudiSI.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'JS_Label12
        '
        Me.JS_Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label12.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.ForeColor = System.Drawing.Color.White
        Me.JS_Label12.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label12.GradientRightToLeft = False
        Me.JS_Label12.Location = New System.Drawing.Point(12, 211)
        Me.JS_Label12.Name = "JS_Label12"
        Me.JS_Label12.Size = New System.Drawing.Size(123, 20)
        Me.JS_Label12.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.TabIndex = 34
        Me.JS_Label12.Text = "Bảo hiểm xã hội:"
        Me.JS_Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label12.UseGradient = False
        '
        'nudDayStd
        '
        Me.nudDayStd.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudDayStd.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudDayStd.DecimalPlaces = 2
        Me.nudDayStd.FocusColor = System.Drawing.Color.Yellow
        Me.nudDayStd.Location = New System.Drawing.Point(477, 114)
        Me.nudDayStd.LockedEdit = True
        Me.nudDayStd.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudDayStd.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudDayStd.Name = "nudDayStd"
        Me.nudDayStd.Size = New System.Drawing.Size(58, 20)
        Me.nudDayStd.TabIndex = 47
        Me.nudDayStd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDayStd.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudDayStd, "Ngày công chuẩn/tháng, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nếu để =0 " & _
        "--> Công chuẩn sẽ lấy theo công chuẩn thiết lập từng tháng.")
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(397, 114)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(77, 20)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 46
        Me.JS_Label11.Text = "Công chuẩn:"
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
        Me.cmbOrglID.Location = New System.Drawing.Point(527, 229)
        Me.cmbOrglID.LockedEdit = True
        Me.cmbOrglID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbOrglID.Name = "cmbOrglID"
        Me.cmbOrglID.PreventEnterBeep = True
        Me.cmbOrglID.RowHeadersVisible = True
        Me.cmbOrglID.SelectedIndex = -1
        Me.cmbOrglID.SelectedValue = ""
        Me.cmbOrglID.Size = New System.Drawing.Size(69, 20)
        Me.cmbOrglID.SQLSearchID = Nothing
        Me.cmbOrglID.SQLTableName = Nothing
        Me.cmbOrglID.SQLValueMember = Nothing
        Me.cmbOrglID.TabIndex = 58
        '
        'cmbSalaryScaleID2
        '
        Me.cmbSalaryScaleID2.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbSalaryScaleID2.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryScaleID2.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbSalaryScaleID2.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryScaleID2.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryScaleID2.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryScaleID2.Border.Class = "TextBoxBorder"
        Me.cmbSalaryScaleID2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbSalaryScaleID2.Cached = Nothing
        Me.cmbSalaryScaleID2.CacheID = Nothing
        Me.cmbSalaryScaleID2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbSalaryScaleID2.ColumnHeadersVisible = True
        Me.cmbSalaryScaleID2.ColumnShow = CType(2, Byte)
        Me.cmbSalaryScaleID2.FillterVisible = False
        Me.cmbSalaryScaleID2.FocusHighlightEnabled = True
        Me.cmbSalaryScaleID2.iAllow = CType(0, Byte)
        Me.cmbSalaryScaleID2.iOption = CType(0, Byte)
        Me.cmbSalaryScaleID2.IsASCII = True
        Me.cmbSalaryScaleID2.IsEmbed = False
        Me.cmbSalaryScaleID2.IsUseSP = False
        Me.cmbSalaryScaleID2.Location = New System.Drawing.Point(138, 137)
        Me.cmbSalaryScaleID2.LockedEdit = True
        Me.cmbSalaryScaleID2.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbSalaryScaleID2.Name = "cmbSalaryScaleID2"
        Me.cmbSalaryScaleID2.PreventEnterBeep = True
        Me.cmbSalaryScaleID2.RowHeadersVisible = True
        Me.cmbSalaryScaleID2.SelectedIndex = -1
        Me.cmbSalaryScaleID2.SelectedValue = ""
        Me.cmbSalaryScaleID2.Size = New System.Drawing.Size(69, 20)
        Me.cmbSalaryScaleID2.SQLSearchID = Nothing
        Me.cmbSalaryScaleID2.SQLTableName = Nothing
        Me.cmbSalaryScaleID2.SQLValueMember = Nothing
        Me.cmbSalaryScaleID2.TabIndex = 24
        '
        'cmbSalaryScaleID1
        '
        Me.cmbSalaryScaleID1.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbSalaryScaleID1.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryScaleID1.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbSalaryScaleID1.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryScaleID1.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryScaleID1.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryScaleID1.Border.Class = "TextBoxBorder"
        Me.cmbSalaryScaleID1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbSalaryScaleID1.Cached = Nothing
        Me.cmbSalaryScaleID1.CacheID = Nothing
        Me.cmbSalaryScaleID1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbSalaryScaleID1.ColumnHeadersVisible = True
        Me.cmbSalaryScaleID1.ColumnShow = CType(2, Byte)
        Me.cmbSalaryScaleID1.FillterVisible = False
        Me.cmbSalaryScaleID1.FocusHighlightEnabled = True
        Me.cmbSalaryScaleID1.iAllow = CType(0, Byte)
        Me.cmbSalaryScaleID1.iOption = CType(0, Byte)
        Me.cmbSalaryScaleID1.IsASCII = True
        Me.cmbSalaryScaleID1.IsEmbed = False
        Me.cmbSalaryScaleID1.IsUseSP = False
        Me.cmbSalaryScaleID1.Location = New System.Drawing.Point(138, 160)
        Me.cmbSalaryScaleID1.LockedEdit = True
        Me.cmbSalaryScaleID1.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbSalaryScaleID1.Name = "cmbSalaryScaleID1"
        Me.cmbSalaryScaleID1.PreventEnterBeep = True
        Me.cmbSalaryScaleID1.RowHeadersVisible = True
        Me.cmbSalaryScaleID1.SelectedIndex = -1
        Me.cmbSalaryScaleID1.SelectedValue = ""
        Me.cmbSalaryScaleID1.Size = New System.Drawing.Size(69, 20)
        Me.cmbSalaryScaleID1.SQLSearchID = Nothing
        Me.cmbSalaryScaleID1.SQLTableName = Nothing
        Me.cmbSalaryScaleID1.SQLValueMember = Nothing
        Me.cmbSalaryScaleID1.TabIndex = 28
        '
        'cmbSalaryID
        '
        Me.cmbSalaryID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbSalaryID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbSalaryID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryID.Border.Class = "TextBoxBorder"
        Me.cmbSalaryID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbSalaryID.Cached = Nothing
        Me.cmbSalaryID.CacheID = Nothing
        Me.cmbSalaryID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbSalaryID.ColumnHeadersVisible = True
        Me.cmbSalaryID.ColumnShow = CType(2, Byte)
        Me.cmbSalaryID.FillterVisible = False
        Me.cmbSalaryID.FocusHighlightEnabled = True
        Me.cmbSalaryID.iAllow = CType(0, Byte)
        Me.cmbSalaryID.iOption = CType(0, Byte)
        Me.cmbSalaryID.IsASCII = True
        Me.cmbSalaryID.IsEmbed = False
        Me.cmbSalaryID.IsUseSP = False
        Me.cmbSalaryID.Location = New System.Drawing.Point(138, 114)
        Me.cmbSalaryID.LockedEdit = True
        Me.cmbSalaryID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbSalaryID.Name = "cmbSalaryID"
        Me.cmbSalaryID.PreventEnterBeep = True
        Me.cmbSalaryID.RowHeadersVisible = True
        Me.cmbSalaryID.SelectedIndex = -1
        Me.cmbSalaryID.SelectedValue = ""
        Me.cmbSalaryID.Size = New System.Drawing.Size(69, 20)
        Me.cmbSalaryID.SQLSearchID = Nothing
        Me.cmbSalaryID.SQLTableName = Nothing
        Me.cmbSalaryID.SQLValueMember = Nothing
        Me.cmbSalaryID.TabIndex = 21
        '
        'cmbSignerID
        '
        Me.cmbSignerID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbSignerID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSignerID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbSignerID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSignerID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSignerID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSignerID.Border.Class = "TextBoxBorder"
        Me.cmbSignerID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbSignerID.Cached = Nothing
        Me.cmbSignerID.CacheID = Nothing
        Me.cmbSignerID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbSignerID.ColumnHeadersVisible = True
        Me.cmbSignerID.ColumnShow = CType(2, Byte)
        Me.cmbSignerID.FillterVisible = False
        Me.cmbSignerID.FocusHighlightEnabled = True
        Me.cmbSignerID.iAllow = CType(0, Byte)
        Me.cmbSignerID.iOption = CType(0, Byte)
        Me.cmbSignerID.IsASCII = True
        Me.cmbSignerID.IsEmbed = False
        Me.cmbSignerID.IsUseSP = False
        Me.cmbSignerID.Location = New System.Drawing.Point(97, 60)
        Me.cmbSignerID.LockedEdit = True
        Me.cmbSignerID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbSignerID.Name = "cmbSignerID"
        Me.cmbSignerID.PreventEnterBeep = True
        Me.cmbSignerID.RowHeadersVisible = True
        Me.cmbSignerID.SelectedIndex = -1
        Me.cmbSignerID.SelectedValue = ""
        Me.cmbSignerID.Size = New System.Drawing.Size(151, 20)
        Me.cmbSignerID.SQLSearchID = Nothing
        Me.cmbSignerID.SQLTableName = Nothing
        Me.cmbSignerID.SQLValueMember = Nothing
        Me.cmbSignerID.TabIndex = 9
        '
        'nudScaleNo2
        '
        Me.nudScaleNo2.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudScaleNo2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudScaleNo2.FocusColor = System.Drawing.Color.Yellow
        Me.nudScaleNo2.Location = New System.Drawing.Point(244, 137)
        Me.nudScaleNo2.LockedEdit = True
        Me.nudScaleNo2.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudScaleNo2.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudScaleNo2.Name = "nudScaleNo2"
        Me.nudScaleNo2.Size = New System.Drawing.Size(62, 20)
        Me.nudScaleNo2.TabIndex = 26
        Me.nudScaleNo2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudScaleNo2.ThousandsSeparator = True
        '
        'JS_Label26
        '
        Me.JS_Label26.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.ForeColor = System.Drawing.Color.White
        Me.JS_Label26.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label26.GradientRightToLeft = False
        Me.JS_Label26.Location = New System.Drawing.Point(209, 137)
        Me.JS_Label26.Name = "JS_Label26"
        Me.JS_Label26.Size = New System.Drawing.Size(33, 20)
        Me.JS_Label26.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.TabIndex = 25
        Me.JS_Label26.Text = "Bậc:"
        Me.JS_Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label26.UseGradient = False
        '
        'JS_Label27
        '
        Me.JS_Label27.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.ForeColor = System.Drawing.Color.White
        Me.JS_Label27.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label27.GradientRightToLeft = False
        Me.JS_Label27.Location = New System.Drawing.Point(12, 137)
        Me.JS_Label27.Name = "JS_Label27"
        Me.JS_Label27.Size = New System.Drawing.Size(123, 20)
        Me.JS_Label27.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.TabIndex = 23
        Me.JS_Label27.Text = "Bảng lương bảo hiềm:"
        Me.JS_Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label27.UseGradient = False
        '
        'nudScaleNo1
        '
        Me.nudScaleNo1.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudScaleNo1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudScaleNo1.FocusColor = System.Drawing.Color.Yellow
        Me.nudScaleNo1.Location = New System.Drawing.Point(244, 160)
        Me.nudScaleNo1.LockedEdit = True
        Me.nudScaleNo1.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudScaleNo1.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudScaleNo1.Name = "nudScaleNo1"
        Me.nudScaleNo1.Size = New System.Drawing.Size(62, 20)
        Me.nudScaleNo1.TabIndex = 30
        Me.nudScaleNo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudScaleNo1.ThousandsSeparator = True
        '
        'JS_Label25
        '
        Me.JS_Label25.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.ForeColor = System.Drawing.Color.White
        Me.JS_Label25.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label25.GradientRightToLeft = False
        Me.JS_Label25.Location = New System.Drawing.Point(209, 160)
        Me.JS_Label25.Name = "JS_Label25"
        Me.JS_Label25.Size = New System.Drawing.Size(33, 20)
        Me.JS_Label25.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.TabIndex = 29
        Me.JS_Label25.Text = "Bậc:"
        Me.JS_Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label25.UseGradient = False
        '
        'JS_Label24
        '
        Me.JS_Label24.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.ForeColor = System.Drawing.Color.White
        Me.JS_Label24.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label24.GradientRightToLeft = False
        Me.JS_Label24.Location = New System.Drawing.Point(12, 160)
        Me.JS_Label24.Name = "JS_Label24"
        Me.JS_Label24.Size = New System.Drawing.Size(123, 20)
        Me.JS_Label24.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.TabIndex = 27
        Me.JS_Label24.Text = "Bảng lương tháng:"
        Me.JS_Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label24.UseGradient = False
        '
        'chkIsJobTrial
        '
        Me.chkIsJobTrial.AutoSize = True
        Me.chkIsJobTrial.Enabled = False
        Me.chkIsJobTrial.Location = New System.Drawing.Point(397, 278)
        Me.chkIsJobTrial.LockedEdit = True
        Me.chkIsJobTrial.Name = "chkIsJobTrial"
        Me.chkIsJobTrial.Size = New System.Drawing.Size(119, 18)
        Me.chkIsJobTrial.TabIndex = 61
        Me.chkIsJobTrial.TabStop = False
        Me.chkIsJobTrial.Text = "Đang Học/Thử việc"
        Me.chkIsJobTrial.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(211, 192)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 14)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "(0-Không; 1 - Nhân viên; 2 - Cty)"
        '
        'nudiPIT
        '
        Me.nudiPIT.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiPIT.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiPIT.FocusColor = System.Drawing.Color.Yellow
        Me.nudiPIT.Location = New System.Drawing.Point(138, 189)
        Me.nudiPIT.LockedEdit = True
        Me.nudiPIT.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudiPIT.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiPIT.Name = "nudiPIT"
        Me.nudiPIT.Size = New System.Drawing.Size(69, 20)
        Me.nudiPIT.TabIndex = 32
        Me.nudiPIT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiPIT.ThousandsSeparator = True
        Me.nudiPIT.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'JS_Label23
        '
        Me.JS_Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label23.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.ForeColor = System.Drawing.Color.White
        Me.JS_Label23.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label23.GradientRightToLeft = False
        Me.JS_Label23.Location = New System.Drawing.Point(12, 189)
        Me.JS_Label23.Name = "JS_Label23"
        Me.JS_Label23.Size = New System.Drawing.Size(123, 20)
        Me.JS_Label23.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.TabIndex = 31
        Me.JS_Label23.Text = "Thuế thu nhập cá nhân:"
        Me.JS_Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label23.UseGradient = False
        '
        'nudIncreaseDue
        '
        Me.nudIncreaseDue.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudIncreaseDue.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudIncreaseDue.DecimalPlaces = 2
        Me.nudIncreaseDue.FocusColor = System.Drawing.Color.Yellow
        Me.nudIncreaseDue.Location = New System.Drawing.Point(538, 60)
        Me.nudIncreaseDue.LockedEdit = True
        Me.nudIncreaseDue.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudIncreaseDue.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudIncreaseDue.Name = "nudIncreaseDue"
        Me.nudIncreaseDue.Size = New System.Drawing.Size(58, 20)
        Me.nudIncreaseDue.TabIndex = 17
        Me.nudIncreaseDue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudIncreaseDue.ThousandsSeparator = True
        '
        'JS_Label18
        '
        Me.JS_Label18.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.ForeColor = System.Drawing.Color.White
        Me.JS_Label18.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label18.GradientRightToLeft = False
        Me.JS_Label18.Location = New System.Drawing.Point(397, 60)
        Me.JS_Label18.Name = "JS_Label18"
        Me.JS_Label18.Size = New System.Drawing.Size(138, 20)
        Me.JS_Label18.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.TabIndex = 16
        Me.JS_Label18.Text = "Hẹn tăng lương (tháng):"
        Me.JS_Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label18.UseGradient = False
        '
        'nudSalaryRate
        '
        Me.nudSalaryRate.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudSalaryRate.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudSalaryRate.FocusColor = System.Drawing.Color.Yellow
        Me.nudSalaryRate.Location = New System.Drawing.Point(527, 252)
        Me.nudSalaryRate.LockedEdit = True
        Me.nudSalaryRate.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudSalaryRate.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudSalaryRate.Name = "nudSalaryRate"
        Me.nudSalaryRate.Size = New System.Drawing.Size(69, 20)
        Me.nudSalaryRate.TabIndex = 60
        Me.nudSalaryRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudSalaryRate.ThousandsSeparator = True
        '
        'JS_Label17
        '
        Me.JS_Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label17.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.ForeColor = System.Drawing.Color.White
        Me.JS_Label17.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label17.GradientRightToLeft = False
        Me.JS_Label17.Location = New System.Drawing.Point(397, 252)
        Me.JS_Label17.Name = "JS_Label17"
        Me.JS_Label17.Size = New System.Drawing.Size(128, 20)
        Me.JS_Label17.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.TabIndex = 59
        Me.JS_Label17.Text = "% Lương được nhận :"
        Me.JS_Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label17.UseGradient = False
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(397, 229)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(128, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 57
        Me.JS_Label9.Text = "Nguyên tệ tính lương:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
        '
        'nudInsurSalary
        '
        Me.nudInsurSalary.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudInsurSalary.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudInsurSalary.FocusColor = System.Drawing.Color.Yellow
        Me.nudInsurSalary.Location = New System.Drawing.Point(490, 137)
        Me.nudInsurSalary.LockedEdit = True
        Me.nudInsurSalary.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudInsurSalary.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudInsurSalary.Name = "nudInsurSalary"
        Me.nudInsurSalary.Size = New System.Drawing.Size(106, 20)
        Me.nudInsurSalary.TabIndex = 50
        Me.nudInsurSalary.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudInsurSalary.ThousandsSeparator = True
        '
        'JS_Label15
        '
        Me.JS_Label15.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.ForeColor = System.Drawing.Color.White
        Me.JS_Label15.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label15.GradientRightToLeft = False
        Me.JS_Label15.Location = New System.Drawing.Point(397, 137)
        Me.JS_Label15.Name = "JS_Label15"
        Me.JS_Label15.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label15.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.TabIndex = 49
        Me.JS_Label15.Text = "Lương Bảo hiểm:"
        Me.JS_Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label15.UseGradient = False
        '
        'chkIsLocked
        '
        Me.chkIsLocked.AutoSize = True
        Me.chkIsLocked.Enabled = False
        Me.chkIsLocked.Location = New System.Drawing.Point(545, 11)
        Me.chkIsLocked.LockedEdit = False
        Me.chkIsLocked.Name = "chkIsLocked"
        Me.chkIsLocked.Size = New System.Drawing.Size(51, 18)
        Me.chkIsLocked.TabIndex = 2
        Me.chkIsLocked.TabStop = False
        Me.chkIsLocked.Text = "Khóa"
        Me.chkIsLocked.UseVisualStyleBackColor = True
        '
        'nudBasicSalary
        '
        Me.nudBasicSalary.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudBasicSalary.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudBasicSalary.FocusColor = System.Drawing.Color.Yellow
        Me.nudBasicSalary.Location = New System.Drawing.Point(490, 160)
        Me.nudBasicSalary.LockedEdit = True
        Me.nudBasicSalary.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudBasicSalary.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudBasicSalary.Name = "nudBasicSalary"
        Me.nudBasicSalary.Size = New System.Drawing.Size(106, 20)
        Me.nudBasicSalary.TabIndex = 52
        Me.nudBasicSalary.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudBasicSalary.ThousandsSeparator = True
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(397, 160)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 51
        Me.JS_Label10.Text = "Lương thời gian:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        '
        'txtRemarks
        '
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
        Me.txtRemarks.FocusHighlightEnabled = True
        Me.txtRemarks.IsASCII = False
        Me.txtRemarks.Location = New System.Drawing.Point(97, 83)
        Me.txtRemarks.LockedEdit = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.PreventEnterBeep = True
        Me.txtRemarks.Size = New System.Drawing.Size(291, 20)
        Me.txtRemarks.TabIndex = 13
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(12, 83)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 12
        Me.JS_Label8.Text = "Ghi chú:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'cldSignerDate
        '
        '
        '
        '
        Me.cldSignerDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldSignerDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldSignerDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldSignerDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldSignerDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldSignerDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldSignerDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldSignerDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldSignerDate.FocusHighlightEnabled = True
        Me.cldSignerDate.Format = "Short"
        Me.cldSignerDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldSignerDate.Location = New System.Drawing.Point(308, 60)
        Me.cldSignerDate.LockedEdit = True
        Me.cldSignerDate.Mask = "00/00/0000"
        Me.cldSignerDate.Name = "cldSignerDate"
        Me.cldSignerDate.Size = New System.Drawing.Size(80, 20)
        Me.cldSignerDate.TabIndex = 11
        Me.cldSignerDate.Text = "28112013"
        Me.cldSignerDate.Value = New Date(2013, 11, 28, 0, 0, 0, 0)
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(254, 60)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(52, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 10
        Me.JS_Label7.Text = "Ngày ký:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(12, 60)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 8
        Me.JS_Label6.Text = "Người ký:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'cldEffectDate
        '
        '
        '
        '
        Me.cldEffectDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldEffectDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldEffectDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldEffectDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldEffectDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldEffectDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldEffectDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldEffectDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldEffectDate.FocusHighlightEnabled = True
        Me.cldEffectDate.Format = "Short"
        Me.cldEffectDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldEffectDate.Location = New System.Drawing.Point(477, 37)
        Me.cldEffectDate.LockedEdit = True
        Me.cldEffectDate.Mask = "00/00/0000"
        Me.cldEffectDate.Name = "cldEffectDate"
        Me.cldEffectDate.Size = New System.Drawing.Size(119, 20)
        Me.cldEffectDate.TabIndex = 15
        Me.cldEffectDate.Text = "28112013"
        Me.cldEffectDate.Value = New Date(2013, 11, 28, 0, 0, 0, 0)
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(397, 37)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(77, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 14
        Me.JS_Label5.Text = "Ngày hiệu lực:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'txtSalaryName
        '
        Me.txtSalaryName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtSalaryName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSalaryName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtSalaryName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSalaryName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSalaryName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSalaryName.Border.Class = "TextBoxBorder"
        Me.txtSalaryName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSalaryName.Enabled = False
        Me.txtSalaryName.FocusHighlightEnabled = True
        Me.txtSalaryName.IsASCII = False
        Me.txtSalaryName.Location = New System.Drawing.Point(209, 114)
        Me.txtSalaryName.LockedEdit = False
        Me.txtSalaryName.Name = "txtSalaryName"
        Me.txtSalaryName.PreventEnterBeep = True
        Me.txtSalaryName.Size = New System.Drawing.Size(179, 20)
        Me.txtSalaryName.TabIndex = 22
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(12, 114)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(123, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 20
        Me.JS_Label4.Text = "Hình thức trả lương:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'cldDecisionDate
        '
        '
        '
        '
        Me.cldDecisionDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDecisionDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDecisionDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDecisionDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDecisionDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDecisionDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDecisionDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldDecisionDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldDecisionDate.FocusHighlightEnabled = True
        Me.cldDecisionDate.Format = "Short"
        Me.cldDecisionDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDecisionDate.Location = New System.Drawing.Point(308, 37)
        Me.cldDecisionDate.LockedEdit = True
        Me.cldDecisionDate.Mask = "00/00/0000"
        Me.cldDecisionDate.Name = "cldDecisionDate"
        Me.cldDecisionDate.Size = New System.Drawing.Size(80, 20)
        Me.cldDecisionDate.TabIndex = 7
        Me.cldDecisionDate.Text = "28112013"
        Me.cldDecisionDate.Value = New Date(2013, 11, 28, 0, 0, 0, 0)
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(254, 37)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(52, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 6
        Me.JS_Label3.Text = "Ngày lập:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'btnID
        '
        Me.btnID.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnID.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnID.Location = New System.Drawing.Point(229, 38)
        Me.btnID.LockedEdit = True
        Me.btnID.Name = "btnID"
        Me.btnID.Size = New System.Drawing.Size(18, 18)
        Me.btnID.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.btnID.TabIndex = 5
        Me.btnID.TabStop = False
        Me.btnID.Tag2 = Nothing
        Me.btnID.Text = "#"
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
        Me.txtDecisionNo.Location = New System.Drawing.Point(97, 37)
        Me.txtDecisionNo.LockedEdit = True
        Me.txtDecisionNo.MaxLength = 20
        Me.txtDecisionNo.Name = "txtDecisionNo"
        Me.txtDecisionNo.PreventEnterBeep = True
        Me.txtDecisionNo.Size = New System.Drawing.Size(151, 20)
        Me.txtDecisionNo.TabIndex = 4
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 37)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 3
        Me.JS_Label2.Text = "Quyết định số:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'txtEmployeeName
        '
        Me.txtEmployeeName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtEmployeeName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtEmployeeName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtEmployeeName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtEmployeeName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtEmployeeName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtEmployeeName.Border.Class = "TextBoxBorder"
        Me.txtEmployeeName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEmployeeName.Enabled = False
        Me.txtEmployeeName.FocusHighlightEnabled = True
        Me.txtEmployeeName.IsASCII = False
        Me.txtEmployeeName.Location = New System.Drawing.Point(97, 10)
        Me.txtEmployeeName.LockedEdit = False
        Me.txtEmployeeName.Name = "txtEmployeeName"
        Me.txtEmployeeName.PreventEnterBeep = True
        Me.txtEmployeeName.Size = New System.Drawing.Size(209, 20)
        Me.txtEmployeeName.TabIndex = 1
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
        Me.JS_Label1.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Nhân viên:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'btnApp
        '
        Me.btnApp.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnApp.AutoExpandOnClick = True
        Me.btnApp.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnApp.Location = New System.Drawing.Point(397, 10)
        Me.btnApp.LockedEdit = False
        Me.btnApp.Name = "btnApp"
        Me.btnApp.Size = New System.Drawing.Size(88, 20)
        Me.btnApp.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.btnApp.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnAP, Me.btnRL})
        Me.btnApp.Symbol = ChrW(&HF084)
        Me.btnApp.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnApp.SymbolSize = 12.0!
        Me.btnApp.TabIndex = 63
        Me.btnApp.TabStop = False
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
        'HR_frmEmployeeSalary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(615, 353)
        Me.Controls.Add(Me.JS_Panel1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HR_frmEmployeeSalary"
        Me.Text = "Quyết định lương"
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        CType(Me.nudMonthlySalary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudBonusSalary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWorkHour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiUF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiJL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiHI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiSI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDayStd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudScaleNo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudScaleNo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiPIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudIncreaseDue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSalaryRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInsurSalary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudBasicSalary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
