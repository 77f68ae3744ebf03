Partial Class CF_frmItemList
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CF_frmItemList))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        '
        'dgvPro
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPro.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvPro.ControlAutoShow = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPro.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvPro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPro.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvPro.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvPro.IsFindAuto = True
        Me.dgvPro.IsHideZero = False
        Me.dgvPro.IsMenu = False
        Me.dgvPro.IsShow = False
        Me.dgvPro.IsUsedID = False
        Me.dgvPro.Location = New System.Drawing.Point(325, 0)
        Me.dgvPro.LockedEdit = True
        Me.dgvPro.Name = "dgvPro"
        Me.dgvPro.ShowRowNumber = True
        Me.dgvPro.Size = New System.Drawing.Size(372, 199)
        Me.dgvPro.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dgvPro.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label4.Location = New System.Drawing.Point(320, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(5, 199)
        Me.Label4.TabIndex = 1
        '
        'JS_Panel3
        '
        Me.JS_Panel3.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel3.Controls.Add(Me.JS_Label32)
        Me.JS_Panel3.Controls.Add(Me.txtDashText)
        Me.JS_Panel3.Controls.Add(Me.btnCreate)
        Me.JS_Panel3.Controls.Add(Me.nudiLength)
        Me.JS_Panel3.Controls.Add(Me.JS_Label33)
        Me.JS_Panel3.Controls.Add(Me.chkIsAutoByGrpID)
        Me.JS_Panel3.Controls.Add(Me.chkIsUseGrpName)
        Me.JS_Panel3.Controls.Add(Me.chkIsUseGrpID)
        Me.JS_Panel3.Controls.Add(Me.cmbItemGrpID2)
        Me.JS_Panel3.Controls.Add(Me.JS_Label31)
        Me.JS_Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.JS_Panel3.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel3.Name = "JS_Panel3"
        Me.JS_Panel3.Size = New System.Drawing.Size(320, 199)
        Me.JS_Panel3.TabIndex = 0
        Me.JS_Panel3.Value = 0
        '
        'JS_Label32
        '
        Me.JS_Label32.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label32.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label32.ForeColor = System.Drawing.Color.White
        Me.JS_Label32.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label32.GradientRightToLeft = False
        Me.JS_Label32.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label32.Name = "JS_Label32"
        Me.JS_Label32.Size = New System.Drawing.Size(124, 20)
        Me.JS_Label32.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label32.TabIndex = 17
        Me.JS_Label32.Text = "Ký tự ngăn cách:"
        Me.JS_Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label32.UseGradient = False
        '
        'txtDashText
        '
        Me.txtDashText.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtDashText.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDashText.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDashText.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDashText.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDashText.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDashText.Border.Class = "TextBoxBorder"
        Me.txtDashText.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDashText.Enabled = False
        Me.txtDashText.FocusHighlightEnabled = True
        Me.txtDashText.IsASCII = True
        Me.txtDashText.Location = New System.Drawing.Point(139, 54)
        Me.txtDashText.LockedEdit = False
        Me.txtDashText.MaxLength = 1
        Me.txtDashText.Name = "txtDashText"
        Me.txtDashText.PreventEnterBeep = True
        Me.txtDashText.Size = New System.Drawing.Size(59, 20)
        Me.txtDashText.TabIndex = 16
        '
        'btnCreate
        '
        Me.btnCreate.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCreate.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnCreate.Image = My.Resources.Resources.Right
        Me.btnCreate.Location = New System.Drawing.Point(234, 124)
        Me.btnCreate.LockedEdit = False
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F2)
        Me.btnCreate.Size = New System.Drawing.Size(75, 22)
        Me.btnCreate.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnCreate.TabIndex = 14
        Me.btnCreate.Tag2 = Nothing
        Me.btnCreate.Text = "Tạo &mã"
        Me.ToolTip1.SetToolTip(Me.btnCreate, "Phím tắt: F2 hoặc Alt+M")
        '
        'nudiLength
        '
        Me.nudiLength.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiLength.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiLength.Enabled = False
        Me.nudiLength.FocusColor = System.Drawing.Color.Yellow
        Me.nudiLength.Location = New System.Drawing.Point(139, 32)
        Me.nudiLength.LockedEdit = False
        Me.nudiLength.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudiLength.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudiLength.Name = "nudiLength"
        Me.nudiLength.Size = New System.Drawing.Size(59, 20)
        Me.nudiLength.TabIndex = 11
        Me.nudiLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiLength.ThousandsSeparator = True
        Me.nudiLength.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'JS_Label33
        '
        Me.JS_Label33.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label33.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label33.ForeColor = System.Drawing.Color.White
        Me.JS_Label33.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label33.GradientRightToLeft = False
        Me.JS_Label33.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label33.Name = "JS_Label33"
        Me.JS_Label33.Size = New System.Drawing.Size(124, 20)
        Me.JS_Label33.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label33.TabIndex = 10
        Me.JS_Label33.Text = "Tổng số ký tự mã hàng:"
        Me.JS_Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label33.UseGradient = False
        '
        'chkIsAutoByGrpID
        '
        Me.chkIsAutoByGrpID.AutoSize = True
        Me.chkIsAutoByGrpID.Enabled = False
        Me.chkIsAutoByGrpID.Location = New System.Drawing.Point(12, 128)
        Me.chkIsAutoByGrpID.LockedEdit = False
        Me.chkIsAutoByGrpID.Name = "chkIsAutoByGrpID"
        Me.chkIsAutoByGrpID.Size = New System.Drawing.Size(178, 18)
        Me.chkIsAutoByGrpID.TabIndex = 9
        Me.chkIsAutoByGrpID.TabStop = False
        Me.chkIsAutoByGrpID.Text = "Số thứ tự đánh theo nhóm hàng"
        Me.chkIsAutoByGrpID.UseVisualStyleBackColor = True
        '
        'chkIsUseGrpName
        '
        Me.chkIsUseGrpName.AutoSize = True
        Me.chkIsUseGrpName.Enabled = False
        Me.chkIsUseGrpName.Location = New System.Drawing.Point(12, 105)
        Me.chkIsUseGrpName.LockedEdit = False
        Me.chkIsUseGrpName.Name = "chkIsUseGrpName"
        Me.chkIsUseGrpName.Size = New System.Drawing.Size(165, 18)
        Me.chkIsUseGrpName.TabIndex = 8
        Me.chkIsUseGrpName.TabStop = False
        Me.chkIsUseGrpName.Text = "Ghép tên nhóm vào tên hàng"
        Me.chkIsUseGrpName.UseVisualStyleBackColor = True
        '
        'chkIsUseGrpID
        '
        Me.chkIsUseGrpID.AutoSize = True
        Me.chkIsUseGrpID.Enabled = False
        Me.chkIsUseGrpID.Location = New System.Drawing.Point(12, 82)
        Me.chkIsUseGrpID.LockedEdit = False
        Me.chkIsUseGrpID.Name = "chkIsUseGrpID"
        Me.chkIsUseGrpID.Size = New System.Drawing.Size(163, 18)
        Me.chkIsUseGrpID.TabIndex = 7
        Me.chkIsUseGrpID.TabStop = False
        Me.chkIsUseGrpID.Text = "Ghép mã nhóm vào mã hàng"
        Me.chkIsUseGrpID.UseVisualStyleBackColor = True
        '
        'cmbItemGrpID2
        '
        Me.cmbItemGrpID2.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbItemGrpID2.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbItemGrpID2.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbItemGrpID2.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbItemGrpID2.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbItemGrpID2.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbItemGrpID2.Border.Class = "TextBoxBorder"
        Me.cmbItemGrpID2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbItemGrpID2.Cached = Nothing
        Me.cmbItemGrpID2.CacheID = Nothing
        Me.cmbItemGrpID2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbItemGrpID2.ColumnHeadersVisible = True
        Me.cmbItemGrpID2.ColumnShow = CType(2, Byte)
        Me.cmbItemGrpID2.FillterVisible = False
        Me.cmbItemGrpID2.FocusHighlightEnabled = True
        Me.cmbItemGrpID2.iAllow = CType(0, Byte)
        Me.cmbItemGrpID2.iOption = CType(0, Byte)
        Me.cmbItemGrpID2.IsASCII = True
        Me.cmbItemGrpID2.IsEmbed = False
        Me.cmbItemGrpID2.IsUseSP = False
        Me.cmbItemGrpID2.Location = New System.Drawing.Point(98, 10)
        Me.cmbItemGrpID2.LockedEdit = True
        Me.cmbItemGrpID2.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbItemGrpID2.Name = "cmbItemGrpID2"
        Me.cmbItemGrpID2.PreventEnterBeep = True
        Me.cmbItemGrpID2.RowHeadersVisible = True
        Me.cmbItemGrpID2.SelectedIndex = -1
        Me.cmbItemGrpID2.SelectedValue = ""
        Me.cmbItemGrpID2.Size = New System.Drawing.Size(100, 20)
        Me.cmbItemGrpID2.SQLSearchID = Nothing
        Me.cmbItemGrpID2.SQLTableName = Nothing
        Me.cmbItemGrpID2.SQLValueMember = Nothing
        Me.cmbItemGrpID2.TabIndex = 3
        '
        'JS_Label31
        '
        Me.JS_Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label31.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label31.ForeColor = System.Drawing.Color.White
        Me.JS_Label31.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label31.GradientRightToLeft = False
        Me.JS_Label31.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label31.Name = "JS_Label31"
        Me.JS_Label31.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label31.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label31.TabIndex = 2
        Me.JS_Label31.Text = "Mã nhóm:"
        Me.JS_Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label31.UseGradient = False
        '
        'tabPro
        '
        Me.tabPro.AttachedControl = Me.SuperTabControlPanel4
        Me.tabPro.GlobalItem = False
        Me.tabPro.Name = "tabPro"
        Me.tabPro.Text = "Thuộc tính"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.txtDescriptions)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(697, 223)
        Me.SuperTabControlPanel3.TabIndex = 0
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        '
        'txtDescriptions
        '
        Me.txtDescriptions.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtDescriptions.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDescriptions.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDescriptions.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDescriptions.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDescriptions.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDescriptions.Border.Class = "TextBoxBorder"
        Me.txtDescriptions.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDescriptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDescriptions.FocusHighlightEnabled = True
        Me.txtDescriptions.IsASCII = False
        Me.txtDescriptions.Location = New System.Drawing.Point(5, 5)
        Me.txtDescriptions.LockedEdit = True
        Me.txtDescriptions.MaxLength = 1000
        Me.txtDescriptions.Multiline = True
        Me.txtDescriptions.Name = "txtDescriptions"
        Me.txtDescriptions.PreventEnterBeep = True
        Me.txtDescriptions.Size = New System.Drawing.Size(687, 213)
        Me.txtDescriptions.TabIndex = 0
        '
        'SuperTabItem3
        '
        Me.SuperTabItem3.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "Mô tả"
        '
        'btnPic
        '
        Me.btnPic.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPic.Name = "btnPic"
        Me.btnPic.Symbol = ChrW(&HF009)
        Me.btnPic.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPic.SymbolSize = 12.0!
        Me.btnPic.Text = "Hình ảnh"
        '
        'btnZenrofen
        '
        Me.btnHaca.AutoExpandOnClick = True
        Me.btnHaca.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnHaca.Name = "btnZenrofen"
        Me.btnHaca.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnPro, Me.btnCus, Me.btnProImp1, Me.btnProImp2, Me.btnCusImp})
        Me.btnHaca.Symbol = ChrW(&HF00B)
        Me.btnHaca.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnHaca.SymbolSize = 12.0!
        Me.btnHaca.Text = "Cty Zenrofen"
        Me.btnHaca.Visible = False
        '
        'btnPro
        '
        Me.btnPro.Name = "btnPro"
        Me.btnPro.Text = "Thuộc tính hàng hóa"
        '
        'btnCus
        '
        Me.btnCus.Name = "btnCus"
        Me.btnCus.Text = "Tên/Mã theo khách hàng"
        '
        'btnProImp1
        '
        Me.btnProImp1.BeginGroup = True
        Me.btnProImp1.Name = "btnProImp1"
        Me.btnProImp1.Text = "Nhập khẩu Thuộc tính hàng hóa"
        '
        'btnProImp2
        '
        Me.btnProImp2.Name = "btnProImp2"
        Me.btnProImp2.Text = "Nhập khẩu Danh sách + Thuộc tính"
        '
        'btnCusImp
        '
        Me.btnCusImp.Name = "btnCusImp"
        Me.btnCusImp.Text = "Nhập khẩu Tên theo khách hàng"
        '
        'btnTools
        '
        Me.btnTools.AutoExpandOnClick = True
        Me.btnTools.BeginGroup = True
        Me.btnTools.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnTools.Image = My.Resources.Resources.Tag
        Me.btnTools.Name = "btnTools"
        Me.btnTools.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnIVB, Me.btnAT})
        Me.btnTools.Text = "Tiện ích"
        '
        'btnIVB
        '
        Me.btnIVB.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnIVB.Image = My.Resources.Resources.Tag
        Me.btnIVB.Name = "btnIVB"
        Me.btnIVB.Text = "Kiểm tra tồn kho"
        '
        'btnAT
        '
        Me.btnAT.Name = "btnAT"
        Me.btnAT.Symbol = ChrW(&HF0C6)
        Me.btnAT.SymbolSize = 13.0!
        Me.btnAT.Text = "Đính kèm file"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.JS_ActionBar1)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.SuperTabControl1)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.ExpandablePanel1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1344, 615)
        Me.Panel2.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(305, 254)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1039, 5)
        Me.Label2.TabIndex = 4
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
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(305, 228)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = True
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(1039, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 3
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(305, 223)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1039, 5)
        Me.Label1.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(300, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(5, 615)
        Me.Label3.TabIndex = 1
        '
        'ExpandablePanel1
        '
        Me.ExpandablePanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.ExpandablePanel1.CollapseDirection = DevComponents.DotNetBar.eCollapseDirection.TopToBottom
        Me.ExpandablePanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.ExpandablePanel1.Controls.Add(Me.tvTree)
        Me.ExpandablePanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.ExpandablePanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ExpandablePanel1.HideControlsWhenCollapsed = True
        Me.ExpandablePanel1.Location = New System.Drawing.Point(0, 0)
        Me.ExpandablePanel1.Name = "ExpandablePanel1"
        Me.ExpandablePanel1.Size = New System.Drawing.Size(300, 615)
        Me.ExpandablePanel1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandablePanel1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpandablePanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExpandablePanel1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpandablePanel1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandablePanel1.Style.GradientAngle = 90
        Me.ExpandablePanel1.TabIndex = 0
        Me.ExpandablePanel1.TitleHeight = 24
        Me.ExpandablePanel1.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandablePanel1.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpandablePanel1.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.ExpandablePanel1.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandablePanel1.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.ExpandablePanel1.TitleStyle.GradientAngle = 90
        Me.ExpandablePanel1.TitleText = "Từ điển hàng hóa, vật tư"
        '
        'tvTree
        '
        Me.tvTree.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.tvTree.AllowDrop = True
        Me.tvTree.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.tvTree.BackgroundStyle.Class = "TreeBorderKey"
        Me.tvTree.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tvTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvTree.Location = New System.Drawing.Point(0, 24)
        Me.tvTree.Name = "tvTree"
        Me.tvTree.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.nodHome})
        Me.tvTree.NodesConnector = Me.NodeConnector1
        Me.tvTree.NodeStyle = Me.styleParent
        Me.tvTree.PathSeparator = ";"
        Me.tvTree.Size = New System.Drawing.Size(300, 591)
        Me.tvTree.Styles.Add(Me.styleParent)
        Me.tvTree.Styles.Add(Me.styleDetail)
        Me.tvTree.TabIndex = 1
        '
        'nodHome
        '
        Me.nodHome.Image = My.Resources.Resources.Home
        Me.nodHome.Name = "nodHome"
        Me.nodHome.Style = Me.styleParent
        '
        'styleParent
        '
        Me.styleParent.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.styleParent.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.styleParent.Name = "styleParent"
        Me.styleParent.TextColor = System.Drawing.SystemColors.ControlText
        '
        'NodeConnector1
        '
        Me.NodeConnector1.LineColor = System.Drawing.SystemColors.ControlText
        '
        'styleDetail
        '
        Me.styleDetail.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.styleDetail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.styleDetail.Name = "styleDetail"
        '
        'mnuTree
        '
        Me.mnuTree.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRefresh})
        Me.mnuTree.Name = "mnuTree"
        Me.mnuTree.Size = New System.Drawing.Size(168, 26)
        '
        'mnuRefresh
        '
        Me.mnuRefresh.Image = My.Resources.Resources.Tag
        Me.mnuRefresh.Name = "mnuRefresh"
        Me.mnuRefresh.Size = New System.Drawing.Size(167, 22)
        Me.mnuRefresh.Text = "Đọc lại danh sách"
        '
        'CF_frmItemList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 621)
        Me.Controls.Add(Me.Panel2)
        Me.KeyPreview = True
        Me.Name = "CF_frmItemList"
        Me.Status = CType(3, Byte)
        Me.Text = "Từ điển hàng hóa"
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        CType(Me.nudFactor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiFGood, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFactor1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        Me.JS_Panel2.ResumeLayout(False)
        Me.JS_Panel2.PerformLayout()
        CType(Me.nudzRatio1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiFLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudExcPer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudImpPer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel4.ResumeLayout(False)
        CType(Me.dgvPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel3.ResumeLayout(False)
        Me.JS_Panel3.PerformLayout()
        CType(Me.nudiLength, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ExpandablePanel1.ResumeLayout(False)
        CType(Me.tvTree, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuTree.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
