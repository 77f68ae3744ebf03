Partial Class HR_frmEmployeeList
    Inherits Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HR_frmEmployeeList))
        '
        'btnQEdit
        '
        Me.btnQEdit.Name = "btnQEdit"
        Me.btnQEdit.Size = New System.Drawing.Size(80, 20)
        Me.btnQEdit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnQEdit.TabIndex = 12
        Me.btnQEdit.Tag2 = Nothing
        Me.btnQEdit.Text = "Sửa"
        Me.btnQEdit.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'txtQuitName
        '
        Me.txtQuitName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtQuitName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtQuitName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtQuitName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtQuitName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtQuitName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtQuitName.Border.Class = "TextBoxBorder"
        Me.txtQuitName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtQuitName.Enabled = False
        Me.txtQuitName.FocusHighlightEnabled = True
        Me.txtQuitName.IsASCII = False
        Me.txtQuitName.Location = New System.Drawing.Point(143, 21)
        Me.txtQuitName.LockedEdit = False
        Me.txtQuitName.Name = "txtQuitName"
        Me.txtQuitName.PreventEnterBeep = True
        Me.txtQuitName.Size = New System.Drawing.Size(105, 20)
        Me.txtQuitName.TabIndex = 2
        '
        'cmbQuitID
        '
        Me.cmbQuitID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbQuitID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbQuitID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbQuitID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbQuitID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbQuitID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbQuitID.Border.Class = "TextBoxBorder"
        Me.cmbQuitID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbQuitID.Cached = Nothing
        Me.cmbQuitID.CacheID = Nothing
        Me.cmbQuitID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbQuitID.ColumnHeadersVisible = True
        Me.cmbQuitID.ColumnShow = CType(2, Byte)
        Me.cmbQuitID.FillterVisible = False
        Me.cmbQuitID.FocusHighlightEnabled = True
        Me.cmbQuitID.iAllow = CType(0, Byte)
        Me.cmbQuitID.iOption = CType(0, Byte)
        Me.cmbQuitID.IsASCII = True
        Me.cmbQuitID.IsEmbed = False
        Me.cmbQuitID.IsUseSP = False
        Me.cmbQuitID.Location = New System.Drawing.Point(97, 21)
        Me.cmbQuitID.LockedEdit = False
        Me.cmbQuitID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbQuitID.Name = "cmbQuitID"
        Me.cmbQuitID.PreventEnterBeep = True
        Me.cmbQuitID.RowHeadersVisible = True
        Me.cmbQuitID.SelectedIndex = -1
        Me.cmbQuitID.SelectedValue = ""
        Me.cmbQuitID.Size = New System.Drawing.Size(43, 20)
        Me.cmbQuitID.SQLSearchID = Nothing
        Me.cmbQuitID.SQLTableName = ""
        Me.cmbQuitID.SQLValueMember = Nothing
        Me.cmbQuitID.TabIndex = 1
        '
        'btnQuitID
        '
        Me.btnQuitID.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnQuitID.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.btnQuitID.Location = New System.Drawing.Point(229, 88)
        Me.btnQuitID.LockedEdit = False
        Me.btnQuitID.Name = "btnQuitID"
        Me.btnQuitID.Size = New System.Drawing.Size(18, 18)
        Me.btnQuitID.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnQuitID.TabIndex = 11
        Me.btnQuitID.TabStop = False
        Me.btnQuitID.Tag2 = Nothing
        Me.btnQuitID.Text = "#"
        '
        'txtQuitedNo
        '
        Me.txtQuitedNo.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtQuitedNo.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtQuitedNo.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtQuitedNo.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtQuitedNo.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtQuitedNo.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtQuitedNo.Border.Class = "TextBoxBorder"
        Me.txtQuitedNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtQuitedNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtQuitedNo.FocusHighlightEnabled = True
        Me.txtQuitedNo.IsASCII = False
        Me.txtQuitedNo.Location = New System.Drawing.Point(97, 87)
        Me.txtQuitedNo.LockedEdit = False
        Me.txtQuitedNo.MaxLength = 20
        Me.txtQuitedNo.Name = "txtQuitedNo"
        Me.txtQuitedNo.PreventEnterBeep = True
        Me.txtQuitedNo.Size = New System.Drawing.Size(151, 20)
        Me.txtQuitedNo.TabIndex = 8
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(12, 87)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 7
        Me.JS_Label4.Text = "Quyết định số:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'cldQuitedDate
        '
        '
        '
        '
        Me.cldQuitedDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldQuitedDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldQuitedDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldQuitedDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldQuitedDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldQuitedDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldQuitedDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldQuitedDate.ButtonCustom.Image = CType(resources.GetObject("cldQuitedDate.ButtonCustom.Image"), System.Drawing.Image)
        Me.cldQuitedDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldQuitedDate.FocusHighlightEnabled = True
        Me.cldQuitedDate.Format = "Short"
        Me.cldQuitedDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldQuitedDate.Location = New System.Drawing.Point(144, 65)
        Me.cldQuitedDate.LockedEdit = False
        Me.cldQuitedDate.Mask = "00/00/0000"
        Me.cldQuitedDate.Name = "cldQuitedDate"
        Me.cldQuitedDate.Padding = New System.Windows.Forms.Padding(1)
        Me.cldQuitedDate.Size = New System.Drawing.Size(104, 20)
        Me.cldQuitedDate.TabIndex = 6
        Me.cldQuitedDate.Text = "18072013"
        Me.cldQuitedDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label69
        '
        Me.JS_Label69.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label69.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label69.ForeColor = System.Drawing.Color.White
        Me.JS_Label69.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label69.GradientRightToLeft = False
        Me.JS_Label69.Location = New System.Drawing.Point(12, 65)
        Me.JS_Label69.Name = "JS_Label69"
        Me.JS_Label69.Size = New System.Drawing.Size(128, 20)
        Me.JS_Label69.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label69.TabIndex = 5
        Me.JS_Label69.Text = "Ngày làm việc cuối cùng:"
        Me.JS_Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label69.UseGradient = False
        '
        'JS_Label68
        '
        Me.JS_Label68.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label68.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label68.ForeColor = System.Drawing.Color.White
        Me.JS_Label68.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label68.GradientRightToLeft = False
        Me.JS_Label68.Location = New System.Drawing.Point(12, 21)
        Me.JS_Label68.Name = "JS_Label68"
        Me.JS_Label68.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label68.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label68.TabIndex = 0
        Me.JS_Label68.Text = "Tình trạng:"
        Me.JS_Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label68.UseGradient = False
        '
        'cldQuitDate
        '
        '
        '
        '
        Me.cldQuitDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldQuitDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldQuitDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldQuitDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldQuitDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldQuitDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldQuitDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldQuitDate.ButtonCustom.Image = CType(resources.GetObject("cldQuitDate.ButtonCustom.Image"), System.Drawing.Image)
        Me.cldQuitDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldQuitDate.FocusHighlightEnabled = True
        Me.cldQuitDate.Format = "Short"
        Me.cldQuitDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldQuitDate.Location = New System.Drawing.Point(97, 43)
        Me.cldQuitDate.LockedEdit = False
        Me.cldQuitDate.Mask = "00/00/0000"
        Me.cldQuitDate.Name = "cldQuitDate"
        Me.cldQuitDate.Padding = New System.Windows.Forms.Padding(1)
        Me.cldQuitDate.Size = New System.Drawing.Size(151, 20)
        Me.cldQuitDate.TabIndex = 4
        Me.cldQuitDate.Text = "18072013"
        Me.cldQuitDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label67
        '
        Me.JS_Label67.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label67.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label67.ForeColor = System.Drawing.Color.White
        Me.JS_Label67.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label67.GradientRightToLeft = False
        Me.JS_Label67.Location = New System.Drawing.Point(12, 43)
        Me.JS_Label67.Name = "JS_Label67"
        Me.JS_Label67.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label67.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label67.TabIndex = 3
        Me.JS_Label67.Text = "Ngày nộp đơn:"
        Me.JS_Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label67.UseGradient = False
        '
        'JS_GroupBox7
        '
        Me.JS_GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox7.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox7.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox7.BackgroundGradientMode = Libs.JS_GroupBox.GroupBoxGradientMode.Vertical
        Me.JS_GroupBox7.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox7.BorderColorType = Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox7.BorderThickness = 1.0!
        Me.JS_GroupBox7.BorderTitle = False
        Me.JS_GroupBox7.Controls.Add(Me.txtBranchID)
        Me.JS_GroupBox7.Controls.Add(Me.cmbDepartmentID)
        Me.JS_GroupBox7.Controls.Add(Me.cmbManagerID)
        Me.JS_GroupBox7.Controls.Add(Me.cmbJobTitleID)
        Me.JS_GroupBox7.Controls.Add(Me.cmbSignerID)
        Me.JS_GroupBox7.Controls.Add(Me.txtManagerName)
        Me.JS_GroupBox7.Controls.Add(Me.JS_Label56)
        Me.JS_GroupBox7.Controls.Add(Me.JS_Label57)
        Me.JS_GroupBox7.Controls.Add(Me.JS_Label58)
        Me.JS_GroupBox7.Controls.Add(Me.txtRemarks)
        Me.JS_GroupBox7.Controls.Add(Me.JS_Label59)
        Me.JS_GroupBox7.Controls.Add(Me.cldSignerDate)
        Me.JS_GroupBox7.Controls.Add(Me.JS_Label60)
        Me.JS_GroupBox7.Controls.Add(Me.JS_Label61)
        Me.JS_GroupBox7.Controls.Add(Me.cldBeginDate)
        Me.JS_GroupBox7.Controls.Add(Me.JS_Label62)
        Me.JS_GroupBox7.Controls.Add(Me.txtJobTitleName)
        Me.JS_GroupBox7.Controls.Add(Me.JS_Label63)
        Me.JS_GroupBox7.Controls.Add(Me.cldDecisionDate)
        Me.JS_GroupBox7.Controls.Add(Me.JS_Label64)
        Me.JS_GroupBox7.Controls.Add(Me.btnIDJ)
        Me.JS_GroupBox7.Controls.Add(Me.txtDecisionNo)
        Me.JS_GroupBox7.Controls.Add(Me.JS_Label65)
        Me.JS_GroupBox7.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox7.GroupType = Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox7.Location = New System.Drawing.Point(8, 2)
        Me.JS_GroupBox7.Name = "JS_GroupBox7"
        Me.JS_GroupBox7.PaintGroupBox = True
        Me.JS_GroupBox7.RoundCorners = 3
        Me.JS_GroupBox7.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox7.ShadowControl = False
        Me.JS_GroupBox7.ShadowThickness = 3
        Me.JS_GroupBox7.Size = New System.Drawing.Size(597, 162)
        Me.JS_GroupBox7.TabIndex = 0
        Me.JS_GroupBox7.TabStop = False
        Me.JS_GroupBox7.Text = "Vị trí công tác"
        Me.JS_GroupBox7.Value = CType(0, Byte)
        '
        'txtBranchID
        '
        Me.txtBranchID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtBranchID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBranchID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtBranchID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBranchID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBranchID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBranchID.Border.Class = "TextBoxBorder"
        Me.txtBranchID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBranchID.Enabled = False
        Me.txtBranchID.FocusHighlightEnabled = True
        Me.txtBranchID.IsASCII = False
        Me.txtBranchID.Location = New System.Drawing.Point(352, 131)
        Me.txtBranchID.LockedEdit = False
        Me.txtBranchID.Name = "txtBranchID"
        Me.txtBranchID.PreventEnterBeep = True
        Me.txtBranchID.Size = New System.Drawing.Size(63, 20)
        Me.txtBranchID.TabIndex = 22
        '
        'cmbDepartmentID
        '
        Me.cmbDepartmentID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbDepartmentID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDepartmentID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbDepartmentID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDepartmentID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDepartmentID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDepartmentID.Border.Class = "TextBoxBorder"
        Me.cmbDepartmentID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbDepartmentID.Cached = Nothing
        Me.cmbDepartmentID.CacheID = Nothing
        Me.cmbDepartmentID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbDepartmentID.ColumnHeadersVisible = True
        Me.cmbDepartmentID.ColumnShow = CType(2, Byte)
        Me.cmbDepartmentID.FillterVisible = False
        Me.cmbDepartmentID.FocusHighlightEnabled = True
        Me.cmbDepartmentID.iAllow = CType(0, Byte)
        Me.cmbDepartmentID.iOption = CType(0, Byte)
        Me.cmbDepartmentID.IsASCII = True
        Me.cmbDepartmentID.IsEmbed = False
        Me.cmbDepartmentID.IsUseSP = False
        Me.cmbDepartmentID.Location = New System.Drawing.Point(134, 131)
        Me.cmbDepartmentID.LockedEdit = True
        Me.cmbDepartmentID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbDepartmentID.Name = "cmbDepartmentID"
        Me.cmbDepartmentID.PreventEnterBeep = True
        Me.cmbDepartmentID.RowHeadersVisible = True
        Me.cmbDepartmentID.SelectedIndex = -1
        Me.cmbDepartmentID.SelectedValue = ""
        Me.cmbDepartmentID.Size = New System.Drawing.Size(109, 20)
        Me.cmbDepartmentID.SQLSearchID = Nothing
        Me.cmbDepartmentID.SQLTableName = ""
        Me.cmbDepartmentID.SQLValueMember = Nothing
        Me.cmbDepartmentID.TabIndex = 20
        '
        'cmbManagerID
        '
        Me.cmbManagerID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbManagerID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbManagerID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbManagerID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbManagerID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbManagerID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbManagerID.Border.Class = "TextBoxBorder"
        Me.cmbManagerID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbManagerID.Cached = Nothing
        Me.cmbManagerID.CacheID = Nothing
        Me.cmbManagerID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbManagerID.ColumnHeadersVisible = True
        Me.cmbManagerID.ColumnShow = CType(2, Byte)
        Me.cmbManagerID.FillterVisible = False
        Me.cmbManagerID.FocusHighlightEnabled = True
        Me.cmbManagerID.iAllow = CType(0, Byte)
        Me.cmbManagerID.iOption = CType(0, Byte)
        Me.cmbManagerID.IsASCII = True
        Me.cmbManagerID.IsEmbed = False
        Me.cmbManagerID.IsUseSP = False
        Me.cmbManagerID.Location = New System.Drawing.Point(134, 109)
        Me.cmbManagerID.LockedEdit = True
        Me.cmbManagerID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbManagerID.Name = "cmbManagerID"
        Me.cmbManagerID.PreventEnterBeep = True
        Me.cmbManagerID.RowHeadersVisible = True
        Me.cmbManagerID.SelectedIndex = -1
        Me.cmbManagerID.SelectedValue = ""
        Me.cmbManagerID.Size = New System.Drawing.Size(109, 20)
        Me.cmbManagerID.SQLSearchID = Nothing
        Me.cmbManagerID.SQLTableName = ""
        Me.cmbManagerID.SQLValueMember = Nothing
        Me.cmbManagerID.TabIndex = 17
        '
        'cmbJobTitleID
        '
        Me.cmbJobTitleID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbJobTitleID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobTitleID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbJobTitleID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobTitleID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobTitleID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobTitleID.Border.Class = "TextBoxBorder"
        Me.cmbJobTitleID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbJobTitleID.Cached = Nothing
        Me.cmbJobTitleID.CacheID = Nothing
        Me.cmbJobTitleID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbJobTitleID.ColumnHeadersVisible = True
        Me.cmbJobTitleID.ColumnShow = CType(2, Byte)
        Me.cmbJobTitleID.FillterVisible = False
        Me.cmbJobTitleID.FocusHighlightEnabled = True
        Me.cmbJobTitleID.iAllow = CType(0, Byte)
        Me.cmbJobTitleID.iOption = CType(0, Byte)
        Me.cmbJobTitleID.IsASCII = True
        Me.cmbJobTitleID.IsEmbed = False
        Me.cmbJobTitleID.IsUseSP = False
        Me.cmbJobTitleID.Location = New System.Drawing.Point(134, 87)
        Me.cmbJobTitleID.LockedEdit = True
        Me.cmbJobTitleID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbJobTitleID.Name = "cmbJobTitleID"
        Me.cmbJobTitleID.PreventEnterBeep = True
        Me.cmbJobTitleID.RowHeadersVisible = True
        Me.cmbJobTitleID.SelectedIndex = -1
        Me.cmbJobTitleID.SelectedValue = ""
        Me.cmbJobTitleID.Size = New System.Drawing.Size(109, 20)
        Me.cmbJobTitleID.SQLSearchID = Nothing
        Me.cmbJobTitleID.SQLTableName = ""
        Me.cmbJobTitleID.SQLValueMember = Nothing
        Me.cmbJobTitleID.TabIndex = 14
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
        Me.cmbSignerID.Location = New System.Drawing.Point(93, 43)
        Me.cmbSignerID.LockedEdit = True
        Me.cmbSignerID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbSignerID.Name = "cmbSignerID"
        Me.cmbSignerID.PreventEnterBeep = True
        Me.cmbSignerID.RowHeadersVisible = True
        Me.cmbSignerID.SelectedIndex = -1
        Me.cmbSignerID.SelectedValue = ""
        Me.cmbSignerID.Size = New System.Drawing.Size(151, 20)
        Me.cmbSignerID.SQLSearchID = Nothing
        Me.cmbSignerID.SQLTableName = ""
        Me.cmbSignerID.SQLValueMember = Nothing
        Me.cmbSignerID.TabIndex = 6
        '
        'txtManagerName
        '
        Me.txtManagerName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtManagerName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtManagerName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtManagerName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtManagerName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtManagerName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtManagerName.Border.Class = "TextBoxBorder"
        Me.txtManagerName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtManagerName.Enabled = False
        Me.txtManagerName.FocusHighlightEnabled = True
        Me.txtManagerName.IsASCII = False
        Me.txtManagerName.Location = New System.Drawing.Point(246, 109)
        Me.txtManagerName.LockedEdit = False
        Me.txtManagerName.Name = "txtManagerName"
        Me.txtManagerName.PreventEnterBeep = True
        Me.txtManagerName.Size = New System.Drawing.Size(342, 20)
        Me.txtManagerName.TabIndex = 18
        '
        'JS_Label56
        '
        Me.JS_Label56.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label56.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label56.ForeColor = System.Drawing.Color.White
        Me.JS_Label56.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label56.GradientRightToLeft = False
        Me.JS_Label56.Location = New System.Drawing.Point(8, 109)
        Me.JS_Label56.Name = "JS_Label56"
        Me.JS_Label56.Size = New System.Drawing.Size(123, 20)
        Me.JS_Label56.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label56.TabIndex = 16
        Me.JS_Label56.Text = "Người quản lý trực tiếp:"
        Me.JS_Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label56.UseGradient = False
        '
        'JS_Label57
        '
        Me.JS_Label57.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label57.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label57.ForeColor = System.Drawing.Color.White
        Me.JS_Label57.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label57.GradientRightToLeft = False
        Me.JS_Label57.Location = New System.Drawing.Point(250, 131)
        Me.JS_Label57.Name = "JS_Label57"
        Me.JS_Label57.Size = New System.Drawing.Size(99, 20)
        Me.JS_Label57.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label57.TabIndex = 21
        Me.JS_Label57.Text = "Đơn vị/Chi nhánh:"
        Me.JS_Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label57.UseGradient = False
        '
        'JS_Label58
        '
        Me.JS_Label58.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label58.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label58.ForeColor = System.Drawing.Color.White
        Me.JS_Label58.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label58.GradientRightToLeft = False
        Me.JS_Label58.Location = New System.Drawing.Point(8, 131)
        Me.JS_Label58.Name = "JS_Label58"
        Me.JS_Label58.Size = New System.Drawing.Size(123, 20)
        Me.JS_Label58.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label58.TabIndex = 19
        Me.JS_Label58.Text = "Phòng ban/Bộ phận:"
        Me.JS_Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label58.UseGradient = False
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
        Me.txtRemarks.Location = New System.Drawing.Point(93, 65)
        Me.txtRemarks.LockedEdit = True
        Me.txtRemarks.MaxLength = 250
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.PreventEnterBeep = True
        Me.txtRemarks.Size = New System.Drawing.Size(496, 20)
        Me.txtRemarks.TabIndex = 12
        '
        'JS_Label59
        '
        Me.JS_Label59.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label59.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label59.ForeColor = System.Drawing.Color.White
        Me.JS_Label59.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label59.GradientRightToLeft = False
        Me.JS_Label59.Location = New System.Drawing.Point(8, 65)
        Me.JS_Label59.Name = "JS_Label59"
        Me.JS_Label59.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label59.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label59.TabIndex = 11
        Me.JS_Label59.Text = "Ghi chú:"
        Me.JS_Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label59.UseGradient = False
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
        Me.cldSignerDate.ButtonCustom.Image = CType(resources.GetObject("cldSignerDate.ButtonCustom.Image"), System.Drawing.Image)
        Me.cldSignerDate.ButtonCustom.Visible = True
        Me.cldSignerDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldSignerDate.FocusHighlightEnabled = True
        Me.cldSignerDate.Format = "Short"
        Me.cldSignerDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldSignerDate.Location = New System.Drawing.Point(335, 43)
        Me.cldSignerDate.LockedEdit = True
        Me.cldSignerDate.Mask = "00/00/0000"
        Me.cldSignerDate.Name = "cldSignerDate"
        Me.cldSignerDate.Padding = New System.Windows.Forms.Padding(1)
        Me.cldSignerDate.Size = New System.Drawing.Size(80, 20)
        Me.cldSignerDate.TabIndex = 8
        Me.cldSignerDate.Text = "18072013"
        Me.cldSignerDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label60
        '
        Me.JS_Label60.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label60.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label60.ForeColor = System.Drawing.Color.White
        Me.JS_Label60.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label60.GradientRightToLeft = False
        Me.JS_Label60.Location = New System.Drawing.Point(250, 43)
        Me.JS_Label60.Name = "JS_Label60"
        Me.JS_Label60.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label60.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label60.TabIndex = 7
        Me.JS_Label60.Text = "Ngày ký:"
        Me.JS_Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label60.UseGradient = False
        '
        'JS_Label61
        '
        Me.JS_Label61.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label61.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label61.ForeColor = System.Drawing.Color.White
        Me.JS_Label61.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label61.GradientRightToLeft = False
        Me.JS_Label61.Location = New System.Drawing.Point(8, 43)
        Me.JS_Label61.Name = "JS_Label61"
        Me.JS_Label61.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label61.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label61.TabIndex = 5
        Me.JS_Label61.Text = "Người ký:"
        Me.JS_Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label61.UseGradient = False
        '
        'cldBeginDate
        '
        '
        '
        '
        Me.cldBeginDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldBeginDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldBeginDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldBeginDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldBeginDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldBeginDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldBeginDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldBeginDate.ButtonCustom.Image = CType(resources.GetObject("cldBeginDate.ButtonCustom.Image"), System.Drawing.Image)
        Me.cldBeginDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldBeginDate.FocusHighlightEnabled = True
        Me.cldBeginDate.Format = "Short"
        Me.cldBeginDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldBeginDate.Location = New System.Drawing.Point(502, 43)
        Me.cldBeginDate.LockedEdit = True
        Me.cldBeginDate.Mask = "00/00/0000"
        Me.cldBeginDate.Name = "cldBeginDate"
        Me.cldBeginDate.Padding = New System.Windows.Forms.Padding(1)
        Me.cldBeginDate.Size = New System.Drawing.Size(86, 20)
        Me.cldBeginDate.TabIndex = 10
        Me.cldBeginDate.Text = "18072013"
        Me.cldBeginDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label62
        '
        Me.JS_Label62.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label62.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label62.ForeColor = System.Drawing.Color.White
        Me.JS_Label62.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label62.GradientRightToLeft = False
        Me.JS_Label62.Location = New System.Drawing.Point(423, 43)
        Me.JS_Label62.Name = "JS_Label62"
        Me.JS_Label62.Size = New System.Drawing.Size(77, 20)
        Me.JS_Label62.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label62.TabIndex = 9
        Me.JS_Label62.Text = "Ngày hiệu lực:"
        Me.JS_Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label62.UseGradient = False
        '
        'txtJobTitleName
        '
        Me.txtJobTitleName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtJobTitleName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtJobTitleName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtJobTitleName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtJobTitleName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtJobTitleName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtJobTitleName.Border.Class = "TextBoxBorder"
        Me.txtJobTitleName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtJobTitleName.Enabled = False
        Me.txtJobTitleName.FocusHighlightEnabled = True
        Me.txtJobTitleName.IsASCII = False
        Me.txtJobTitleName.Location = New System.Drawing.Point(246, 87)
        Me.txtJobTitleName.LockedEdit = False
        Me.txtJobTitleName.Name = "txtJobTitleName"
        Me.txtJobTitleName.PreventEnterBeep = True
        Me.txtJobTitleName.Size = New System.Drawing.Size(342, 20)
        Me.txtJobTitleName.TabIndex = 15
        '
        'JS_Label63
        '
        Me.JS_Label63.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label63.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label63.ForeColor = System.Drawing.Color.White
        Me.JS_Label63.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label63.GradientRightToLeft = False
        Me.JS_Label63.Location = New System.Drawing.Point(8, 87)
        Me.JS_Label63.Name = "JS_Label63"
        Me.JS_Label63.Size = New System.Drawing.Size(123, 20)
        Me.JS_Label63.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label63.TabIndex = 13
        Me.JS_Label63.Text = "Chức danh công việc:"
        Me.JS_Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label63.UseGradient = False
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
        Me.cldDecisionDate.ButtonCustom.Image = CType(resources.GetObject("cldDecisionDate.ButtonCustom.Image"), System.Drawing.Image)
        Me.cldDecisionDate.ButtonCustom.Visible = True
        Me.cldDecisionDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldDecisionDate.FocusHighlightEnabled = True
        Me.cldDecisionDate.Format = "Short"
        Me.cldDecisionDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDecisionDate.Location = New System.Drawing.Point(335, 21)
        Me.cldDecisionDate.LockedEdit = True
        Me.cldDecisionDate.Mask = "00/00/0000"
        Me.cldDecisionDate.Name = "cldDecisionDate"
        Me.cldDecisionDate.Padding = New System.Windows.Forms.Padding(1)
        Me.cldDecisionDate.Size = New System.Drawing.Size(80, 20)
        Me.cldDecisionDate.TabIndex = 4
    End Sub

End Class
