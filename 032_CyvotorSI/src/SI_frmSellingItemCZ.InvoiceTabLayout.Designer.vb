Partial Class SI_frmSellingItemCZ
    Inherits Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SI_frmSellingItemCZ))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.JS_Label24.Location = New System.Drawing.Point(222, 32)
        Me.JS_Label24.Name = "JS_Label24"
        Me.JS_Label24.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label24.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.TabIndex = 8
        Me.JS_Label24.Text = "Số hóa đơn:"
        Me.JS_Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label24.UseGradient = False
        '
        'nudInvValue
        '
        Me.nudInvValue.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudInvValue.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudInvValue.FocusColor = System.Drawing.Color.Yellow
        Me.nudInvValue.Location = New System.Drawing.Point(315, 32)
        Me.nudInvValue.LockedEdit = True
        Me.nudInvValue.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudInvValue.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudInvValue.Name = "nudInvValue"
        Me.nudInvValue.Size = New System.Drawing.Size(80, 20)
        Me.nudInvValue.TabIndex = 9
        Me.nudInvValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudInvValue.ThousandsSeparator = True
        '
        'JS_Label25
        '
        Me.JS_Label25.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.ForeColor = System.Drawing.Color.White
        Me.JS_Label25.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label25.GradientRightToLeft = False
        Me.JS_Label25.Location = New System.Drawing.Point(401, 32)
        Me.JS_Label25.Name = "JS_Label25"
        Me.JS_Label25.Size = New System.Drawing.Size(78, 20)
        Me.JS_Label25.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.TabIndex = 10
        Me.JS_Label25.Text = "Ngày hóa đơn:"
        Me.JS_Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label25.UseGradient = False
        '
        'JS_Label26
        '
        Me.JS_Label26.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.ForeColor = System.Drawing.Color.White
        Me.JS_Label26.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label26.GradientRightToLeft = False
        Me.JS_Label26.Location = New System.Drawing.Point(13, 54)
        Me.JS_Label26.Name = "JS_Label26"
        Me.JS_Label26.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label26.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.TabIndex = 12
        Me.JS_Label26.Text = "Đơn vị mua hàng:"
        Me.JS_Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label26.UseGradient = False
        '
        'txtInvName
        '
        Me.txtInvName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtInvName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvName.Border.Class = "TextBoxBorder"
        Me.txtInvName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvName.FocusHighlightEnabled = True
        Me.txtInvName.IsASCII = False
        Me.txtInvName.Location = New System.Drawing.Point(116, 54)
        Me.txtInvName.LockedEdit = True
        Me.txtInvName.MaxLength = 250
        Me.txtInvName.Name = "txtInvName"
        Me.txtInvName.PreventEnterBeep = True
        Me.txtInvName.Size = New System.Drawing.Size(528, 20)
        Me.txtInvName.TabIndex = 13
        '
        'JS_Label48
        '
        Me.JS_Label48.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label48.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label48.ForeColor = System.Drawing.Color.White
        Me.JS_Label48.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label48.GradientRightToLeft = False
        Me.JS_Label48.Location = New System.Drawing.Point(13, 76)
        Me.JS_Label48.Name = "JS_Label48"
        Me.JS_Label48.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label48.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label48.TabIndex = 14
        Me.JS_Label48.Text = "Mã số thuế:"
        Me.JS_Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label48.UseGradient = False
        '
        'txtInvAddress
        '
        Me.txtInvAddress.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtInvAddress.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvAddress.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvAddress.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvAddress.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvAddress.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvAddress.Border.Class = "TextBoxBorder"
        Me.txtInvAddress.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvAddress.FocusHighlightEnabled = True
        Me.txtInvAddress.IsASCII = False
        Me.txtInvAddress.Location = New System.Drawing.Point(315, 76)
        Me.txtInvAddress.LockedEdit = True
        Me.txtInvAddress.MaxLength = 250
        Me.txtInvAddress.Name = "txtInvAddress"
        Me.txtInvAddress.PreventEnterBeep = True
        Me.txtInvAddress.Size = New System.Drawing.Size(329, 20)
        Me.txtInvAddress.TabIndex = 17
        '
        'txtTaxCode
        '
        Me.txtTaxCode.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtTaxCode.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTaxCode.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtTaxCode.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTaxCode.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTaxCode.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTaxCode.Border.Class = "TextBoxBorder"
        Me.txtTaxCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTaxCode.FocusHighlightEnabled = True
        Me.txtTaxCode.IsASCII = False
        Me.txtTaxCode.Location = New System.Drawing.Point(116, 76)
        Me.txtTaxCode.LockedEdit = True
        Me.txtTaxCode.MaxLength = 50
        Me.txtTaxCode.Name = "txtTaxCode"
        Me.txtTaxCode.PreventEnterBeep = True
        Me.txtTaxCode.Size = New System.Drawing.Size(100, 20)
        Me.txtTaxCode.TabIndex = 15
        '
        'JS_Label49
        '
        Me.JS_Label49.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label49.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label49.ForeColor = System.Drawing.Color.White
        Me.JS_Label49.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label49.GradientRightToLeft = False
        Me.JS_Label49.Location = New System.Drawing.Point(222, 76)
        Me.JS_Label49.Name = "JS_Label49"
        Me.JS_Label49.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label49.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label49.TabIndex = 16
        Me.JS_Label49.Text = "Địa chỉ:"
        Me.JS_Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label49.UseGradient = False
        '
        'JS_GroupBox2
        '
        Me.JS_GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox2.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox2.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox2.BackgroundGradientMode = Libs.JS_GroupBox.GroupBoxGradientMode.Vertical
        Me.JS_GroupBox2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox2.BorderColorType = Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox2.BorderThickness = 1.0!
        Me.JS_GroupBox2.BorderTitle = False
        Me.JS_GroupBox2.Controls.Add(Me.cmbDevNationID)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label20)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label47)
        Me.JS_GroupBox2.Controls.Add(Me.txtCusTruck)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label33)
        Me.JS_GroupBox2.Controls.Add(Me.txtCusItem)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label32)
        Me.JS_GroupBox2.Controls.Add(Me.txtCusContract)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label31)
        Me.JS_GroupBox2.Controls.Add(Me.txtCusNumber)
        Me.JS_GroupBox2.Controls.Add(Me.cldCusDate)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label30)
        Me.JS_GroupBox2.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox2.GroupType = Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox2.Location = New System.Drawing.Point(650, 0)
        Me.JS_GroupBox2.Name = "JS_GroupBox2"
        Me.JS_GroupBox2.PaintGroupBox = True
        Me.JS_GroupBox2.RoundCorners = 3
        Me.JS_GroupBox2.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox2.ShadowControl = False
        Me.JS_GroupBox2.ShadowThickness = 3
        Me.JS_GroupBox2.Size = New System.Drawing.Size(334, 142)
        Me.JS_GroupBox2.TabIndex = 24
        Me.JS_GroupBox2.TabStop = False
        Me.JS_GroupBox2.Text = "Tờ khai hải quan"
        Me.JS_GroupBox2.Value = CType(0, Byte)
        '
        'cmbDevNationID
        '
        Me.cmbDevNationID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbDevNationID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDevNationID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbDevNationID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDevNationID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDevNationID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDevNationID.Border.Class = "TextBoxBorder"
        Me.cmbDevNationID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbDevNationID.Cached = Nothing
        Me.cmbDevNationID.CacheID = Nothing
        Me.cmbDevNationID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbDevNationID.ColumnHeadersVisible = True
        Me.cmbDevNationID.ColumnShow = CType(2, Byte)
        Me.cmbDevNationID.FillterVisible = False
        Me.cmbDevNationID.FocusHighlightEnabled = True
        Me.cmbDevNationID.iAllow = CType(0, Byte)
        Me.cmbDevNationID.iOption = CType(0, Byte)
        Me.cmbDevNationID.IsASCII = True
        Me.cmbDevNationID.IsEmbed = False
        Me.cmbDevNationID.IsUseSP = False
        Me.cmbDevNationID.Location = New System.Drawing.Point(113, 42)
        Me.cmbDevNationID.LockedEdit = True
        Me.cmbDevNationID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbDevNationID.Name = "cmbDevNationID"
        Me.cmbDevNationID.PreventEnterBeep = True
        Me.cmbDevNationID.RowHeadersVisible = True
        Me.cmbDevNationID.SelectedIndex = -1
        Me.cmbDevNationID.SelectedValue = ""
        Me.cmbDevNationID.Size = New System.Drawing.Size(60, 20)
        Me.cmbDevNationID.SQLSearchID = Nothing
        Me.cmbDevNationID.SQLTableName = ""
        Me.cmbDevNationID.SQLValueMember = Nothing
        Me.cmbDevNationID.TabIndex = 3
        '
        'JS_Label20
        '
        Me.JS_Label20.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.ForeColor = System.Drawing.Color.White
        Me.JS_Label20.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label20.GradientRightToLeft = False
        Me.JS_Label20.Location = New System.Drawing.Point(10, 42)
        Me.JS_Label20.Name = "JS_Label20"
        Me.JS_Label20.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label20.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.TabIndex = 2
        Me.JS_Label20.Text = "Nước nhập khẩu:"
        Me.JS_Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label20.UseGradient = False
        '
        'JS_Label47
        '
        Me.JS_Label47.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label47.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label47.ForeColor = System.Drawing.Color.White
        Me.JS_Label47.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label47.GradientRightToLeft = False
        Me.JS_Label47.Location = New System.Drawing.Point(10, 108)
        Me.JS_Label47.Name = "JS_Label47"
        Me.JS_Label47.Size = New System.Drawing.Size(60, 20)
        Me.JS_Label47.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label47.TabIndex = 10
        Me.JS_Label47.Text = "P.Tiện VC:"
        Me.JS_Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label47.UseGradient = False
        '
        'txtCusTruck
        '
        Me.txtCusTruck.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtCusTruck.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCusTruck.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtCusTruck.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCusTruck.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCusTruck.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCusTruck.Border.Class = "TextBoxBorder"
        Me.txtCusTruck.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCusTruck.FocusHighlightEnabled = True
        Me.txtCusTruck.IsASCII = False
        Me.txtCusTruck.Location = New System.Drawing.Point(73, 108)
        Me.txtCusTruck.LockedEdit = True
        Me.txtCusTruck.MaxLength = 250
        Me.txtCusTruck.Name = "txtCusTruck"
        Me.txtCusTruck.PreventEnterBeep = True
        Me.txtCusTruck.Size = New System.Drawing.Size(249, 20)
        Me.txtCusTruck.TabIndex = 11
        '
        'JS_Label33
        '
        Me.JS_Label33.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label33.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label33.ForeColor = System.Drawing.Color.White
        Me.JS_Label33.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label33.GradientRightToLeft = False
        Me.JS_Label33.Location = New System.Drawing.Point(10, 86)
        Me.JS_Label33.Name = "JS_Label33"
        Me.JS_Label33.Size = New System.Drawing.Size(60, 20)
        Me.JS_Label33.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label33.TabIndex = 8
        Me.JS_Label33.Text = "Hàng hóa:"
        Me.JS_Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label33.UseGradient = False
        '
        'txtCusItem
        '
        Me.txtCusItem.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtCusItem.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCusItem.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtCusItem.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCusItem.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCusItem.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCusItem.Border.Class = "TextBoxBorder"
        Me.txtCusItem.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCusItem.FocusHighlightEnabled = True
        Me.txtCusItem.IsASCII = False
        Me.txtCusItem.Location = New System.Drawing.Point(73, 86)
        Me.txtCusItem.LockedEdit = True
        Me.txtCusItem.MaxLength = 250
        Me.txtCusItem.Name = "txtCusItem"
        Me.txtCusItem.PreventEnterBeep = True
        Me.txtCusItem.Size = New System.Drawing.Size(249, 20)
        Me.txtCusItem.TabIndex = 9
        '
        'JS_Label32
        '
        Me.JS_Label32.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label32.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label32.ForeColor = System.Drawing.Color.White
        Me.JS_Label32.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label32.GradientRightToLeft = False
        Me.JS_Label32.Location = New System.Drawing.Point(10, 64)
        Me.JS_Label32.Name = "JS_Label32"
        Me.JS_Label32.Size = New System.Drawing.Size(60, 20)
        Me.JS_Label32.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label32.TabIndex = 6
        Me.JS_Label32.Text = "Tính chất:"
        Me.JS_Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label32.UseGradient = False
        '
        'txtCusContract
        '
        Me.txtCusContract.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtCusContract.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCusContract.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtCusContract.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCusContract.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCusContract.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCusContract.Border.Class = "TextBoxBorder"
        Me.txtCusContract.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCusContract.FocusHighlightEnabled = True
        Me.txtCusContract.IsASCII = False
        Me.txtCusContract.Location = New System.Drawing.Point(73, 64)
        Me.txtCusContract.LockedEdit = True
        Me.txtCusContract.MaxLength = 250
        Me.txtCusContract.Name = "txtCusContract"
        Me.txtCusContract.PreventEnterBeep = True
        Me.txtCusContract.Size = New System.Drawing.Size(249, 20)
        Me.txtCusContract.TabIndex = 7
        '
        'JS_Label31
        '
        Me.JS_Label31.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label31.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label31.ForeColor = System.Drawing.Color.White
        Me.JS_Label31.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label31.GradientRightToLeft = False
        Me.JS_Label31.Location = New System.Drawing.Point(10, 20)
        Me.JS_Label31.Name = "JS_Label31"
        Me.JS_Label31.Size = New System.Drawing.Size(60, 20)
        Me.JS_Label31.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label31.TabIndex = 0
        Me.JS_Label31.Text = "Số tờ khai:"
        Me.JS_Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label31.UseGradient = False
        '
        'txtCusNumber
        '
        Me.txtCusNumber.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtCusNumber.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCusNumber.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtCusNumber.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCusNumber.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCusNumber.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCusNumber.Border.Class = "TextBoxBorder"
        Me.txtCusNumber.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCusNumber.FocusHighlightEnabled = True
        Me.txtCusNumber.IsASCII = False
        Me.txtCusNumber.Location = New System.Drawing.Point(73, 20)
        Me.txtCusNumber.LockedEdit = True
        Me.txtCusNumber.MaxLength = 50
        Me.txtCusNumber.Name = "txtCusNumber"
        Me.txtCusNumber.PreventEnterBeep = True
        Me.txtCusNumber.Size = New System.Drawing.Size(100, 20)
        Me.txtCusNumber.TabIndex = 1
        '
        'cldCusDate
        '
        '
        '
        '
        Me.cldCusDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldCusDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldCusDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldCusDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldCusDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldCusDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldCusDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldCusDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldCusDate.FocusHighlightEnabled = True
        Me.cldCusDate.Format = "dd/MM/yyyy"
        Me.cldCusDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldCusDate.Location = New System.Drawing.Point(242, 42)
        Me.cldCusDate.LockedEdit = True
        Me.cldCusDate.Mask = "00/00/0000"
        Me.cldCusDate.Name = "cldCusDate"
        Me.cldCusDate.Size = New System.Drawing.Size(80, 20)
        Me.cldCusDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cldCusDate.TabIndex = 5
        Me.cldCusDate.Text = "22072013"
        Me.cldCusDate.Value = New Date(2013, 7, 22, 0, 0, 0, 0)
        '
        'JS_Label30
        '
        Me.JS_Label30.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label30.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label30.ForeColor = System.Drawing.Color.White
        Me.JS_Label30.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label30.GradientRightToLeft = False
        Me.JS_Label30.Location = New System.Drawing.Point(179, 42)
        Me.JS_Label30.Name = "JS_Label30"
        Me.JS_Label30.Size = New System.Drawing.Size(60, 20)
        Me.JS_Label30.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label30.TabIndex = 4
        Me.JS_Label30.Text = "Ngày:"
        Me.JS_Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label30.UseGradient = False
        '
        'tabInvoice
        '
        Me.tabInvoice.AttachedControl = Me.SuperTabControlPanel7
        Me.tabInvoice.GlobalItem = False
        Me.tabInvoice.Name = "tabInvoice"
        Me.tabInvoice.Text = "4.Thông tin hóa đơn"
        '
        'lblSOID
        '
        Me.lblSOID.Name = "lblSOID"
        Me.lblSOID.Stretch = True
        '
        'tabDoc
        '
        Me.tabDoc.AttachedControl = Me.SuperTabControlPanel2
        Me.tabDoc.GlobalItem = False
        Me.tabDoc.Name = "tabDoc"
        Me.tabDoc.Text = "2.Phiếu bán Kính"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.dgvList)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(1002, 670)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.tabList
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Linen
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvList.AutoColumnsName = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvList.ControlAutoShow = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.EnabledTop = True
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.Selected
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
        '
        'tabList
        '
        Me.tabList.AttachedControl = Me.SuperTabControlPanel1
        Me.tabList.GlobalItem = False
        Me.tabList.Name = "tabList"
        Me.tabList.Text = "1.Danh sách"
        '
        'lblMRowID
        '
        Me.lblMRowID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblMRowID.Name = "lblMRowID"
        Me.lblMRowID.Stretch = True
        Me.lblMRowID.Width = 10
        '
        'lblStampID
        '
        Me.lblStampID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblStampID.Name = "lblStampID"
        Me.lblStampID.Stretch = True
        Me.lblStampID.Width = 10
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
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.DefaultTooltipSettings = New DevComponents.DotNetBar.SuperTooltipInfo("", "", "", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray)
        '
        'SI_frmSellingItemCZ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.sptList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "SI_frmSellingItemCZ"
        Me.Text = "Phiếu bán Kính"
        CType(Me.sptList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptList.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.sptDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptDetail.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel8.ResumeLayout(False)
        CType(Me.dgvAcct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sptDocument, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptDocument.ResumeLayout(False)
        Me.SuperTabControlPanel4.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel2.ResumeLayout(False)
        CType(Me.nudiApp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOrglRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel6.ResumeLayout(False)
        Me.JS_Panel4.ResumeLayout(False)
        Me.JS_Panel4.PerformLayout()
        Me.SuperTabControlPanel5.ResumeLayout(False)
        Me.JS_Panel3.ResumeLayout(False)
        Me.SuperTabControlPanel7.ResumeLayout(False)
        Me.JS_Panel5.ResumeLayout(False)
        CType(Me.nudInvValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_GroupBox2.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
