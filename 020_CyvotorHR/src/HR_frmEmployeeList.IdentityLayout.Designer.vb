Imports Cyvotor.Libs
Imports Cyvotor.Dock
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar.Metro
Partial Public Class HR_frmEmployeeList
    Inherits JS_Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HR_frmEmployeeList))
        '
        'JS_Label19
        '
        Me.JS_Label19.Location = New System.Drawing.Point(217, 130)
        Me.JS_Label19.Name = "JS_Label19"
        Me.JS_Label19.Size = New System.Drawing.Size(60, 20)
        Me.JS_Label19.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.TabIndex = 20
        Me.JS_Label19.Text = "Dân tộc:"
        Me.JS_Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label19.UseGradient = False
        '
        'JS_Label18
        '
        Me.JS_Label18.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.ForeColor = System.Drawing.Color.White
        Me.JS_Label18.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label18.GradientRightToLeft = False
        Me.JS_Label18.Location = New System.Drawing.Point(217, 108)
        Me.JS_Label18.Name = "JS_Label18"
        Me.JS_Label18.Size = New System.Drawing.Size(60, 20)
        Me.JS_Label18.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.TabIndex = 18
        Me.JS_Label18.Text = "TT H.nhân:"
        Me.JS_Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label18.UseGradient = False
        '
        'cldPassportDue
        '
        '
        '
        '
        Me.cldPassportDue.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldPassportDue.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldPassportDue.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldPassportDue.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldPassportDue.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldPassportDue.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldPassportDue.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldPassportDue.ButtonCustom.Image = CType(resources.GetObject("cldPassportDue.ButtonCustom.Image"), System.Drawing.Image)
        Me.cldPassportDue.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldPassportDue.FocusHighlightEnabled = True
        Me.cldPassportDue.Format = "Short"
        Me.cldPassportDue.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldPassportDue.Location = New System.Drawing.Point(441, 59)
        Me.cldPassportDue.LockedEdit = True
        Me.cldPassportDue.Mask = "00/00/0000"
        Me.cldPassportDue.Name = "cldPassportDue"
        Me.cldPassportDue.Padding = New System.Windows.Forms.Padding(1)
        Me.cldPassportDue.Size = New System.Drawing.Size(76, 20)
        Me.cldPassportDue.TabIndex = 13
        Me.cldPassportDue.Text = "18072013"
        Me.cldPassportDue.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label17
        '
        Me.JS_Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label17.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.ForeColor = System.Drawing.Color.White
        Me.JS_Label17.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label17.GradientRightToLeft = False
        Me.JS_Label17.Location = New System.Drawing.Point(362, 59)
        Me.JS_Label17.Name = "JS_Label17"
        Me.JS_Label17.Size = New System.Drawing.Size(76, 20)
        Me.JS_Label17.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.TabIndex = 12
        Me.JS_Label17.Text = "Ngày hết hạn:"
        Me.JS_Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label17.UseGradient = False
        '
        'txtPassportPlace
        '
        Me.txtPassportPlace.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtPassportPlace.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPassportPlace.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtPassportPlace.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPassportPlace.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPassportPlace.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPassportPlace.Border.Class = "TextBoxBorder"
        Me.txtPassportPlace.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPassportPlace.FocusHighlightEnabled = True
        Me.txtPassportPlace.IsASCII = False
        Me.txtPassportPlace.Location = New System.Drawing.Point(92, 81)
        Me.txtPassportPlace.LockedEdit = True
        Me.txtPassportPlace.MaxLength = 250
        Me.txtPassportPlace.Name = "txtPassportPlace"
        Me.txtPassportPlace.PreventEnterBeep = True
        Me.txtPassportPlace.Size = New System.Drawing.Size(425, 20)
        Me.txtPassportPlace.TabIndex = 15
        '
        'JS_Label14
        '
        Me.JS_Label14.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.ForeColor = System.Drawing.Color.White
        Me.JS_Label14.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label14.GradientRightToLeft = False
        Me.JS_Label14.Location = New System.Drawing.Point(8, 81)
        Me.JS_Label14.Name = "JS_Label14"
        Me.JS_Label14.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label14.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.TabIndex = 14
        Me.JS_Label14.Text = "Nơi cấp:"
        Me.JS_Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label14.UseGradient = False
        '
        'cldPassportDate
        '
        '
        '
        '
        Me.cldPassportDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldPassportDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldPassportDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldPassportDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldPassportDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldPassportDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldPassportDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldPassportDate.ButtonCustom.Image = CType(resources.GetObject("cldPassportDate.ButtonCustom.Image"), System.Drawing.Image)
        Me.cldPassportDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldPassportDate.FocusHighlightEnabled = True
        Me.cldPassportDate.Format = "Short"
        Me.cldPassportDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldPassportDate.Location = New System.Drawing.Point(280, 59)
        Me.cldPassportDate.LockedEdit = True
        Me.cldPassportDate.Mask = "00/00/0000"
        Me.cldPassportDate.Name = "cldPassportDate"
        Me.cldPassportDate.Padding = New System.Windows.Forms.Padding(1)
        Me.cldPassportDate.Size = New System.Drawing.Size(76, 20)
        Me.cldPassportDate.TabIndex = 11
        Me.cldPassportDate.Text = "18072013"
        Me.cldPassportDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label15
        '
        Me.JS_Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label15.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.ForeColor = System.Drawing.Color.White
        Me.JS_Label15.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label15.GradientRightToLeft = False
        Me.JS_Label15.Location = New System.Drawing.Point(217, 59)
        Me.JS_Label15.Name = "JS_Label15"
        Me.JS_Label15.Size = New System.Drawing.Size(60, 20)
        Me.JS_Label15.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.TabIndex = 10
        Me.JS_Label15.Text = "Ngày cấp:"
        Me.JS_Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label15.UseGradient = False
        '
        'txtPassportNo
        '
        Me.txtPassportNo.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtPassportNo.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPassportNo.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtPassportNo.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPassportNo.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPassportNo.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPassportNo.Border.Class = "TextBoxBorder"
        Me.txtPassportNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPassportNo.FocusHighlightEnabled = True
        Me.txtPassportNo.IsASCII = False
        Me.txtPassportNo.Location = New System.Drawing.Point(92, 59)
        Me.txtPassportNo.LockedEdit = True
        Me.txtPassportNo.Name = "txtPassportNo"
        Me.txtPassportNo.PreventEnterBeep = True
        Me.txtPassportNo.Size = New System.Drawing.Size(119, 20)
        Me.txtPassportNo.TabIndex = 9
        '
        'JS_Label16
        '
        Me.JS_Label16.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.ForeColor = System.Drawing.Color.White
        Me.JS_Label16.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label16.GradientRightToLeft = False
        Me.JS_Label16.Location = New System.Drawing.Point(8, 59)
        Me.JS_Label16.Name = "JS_Label16"
        Me.JS_Label16.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label16.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.TabIndex = 8
        Me.JS_Label16.Text = "Số hộ chiếu:"
        Me.JS_Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label16.UseGradient = False
        '
        'txtIDPlace
        '
        Me.txtIDPlace.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtIDPlace.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtIDPlace.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtIDPlace.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtIDPlace.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtIDPlace.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtIDPlace.Border.Class = "TextBoxBorder"
        Me.txtIDPlace.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtIDPlace.FocusHighlightEnabled = True
        Me.txtIDPlace.IsASCII = False
        Me.txtIDPlace.Location = New System.Drawing.Point(92, 32)
        Me.txtIDPlace.LockedEdit = True
        Me.txtIDPlace.MaxLength = 250
        Me.txtIDPlace.Name = "txtIDPlace"
        Me.txtIDPlace.PreventEnterBeep = True
        Me.txtIDPlace.Size = New System.Drawing.Size(425, 20)
        Me.txtIDPlace.TabIndex = 7
        '
        'JS_Label13
        '
        Me.JS_Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label13.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.ForeColor = System.Drawing.Color.White
        Me.JS_Label13.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label13.GradientRightToLeft = False
        Me.JS_Label13.Location = New System.Drawing.Point(8, 32)
        Me.JS_Label13.Name = "JS_Label13"
        Me.JS_Label13.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label13.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.TabIndex = 6
        Me.JS_Label13.Text = "Nơi cấp:"
        Me.JS_Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label13.UseGradient = False
        '
        'cldIDDate
        '
        '
        '
        '
        Me.cldIDDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldIDDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldIDDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldIDDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldIDDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldIDDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldIDDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldIDDate.ButtonCustom.Image = CType(resources.GetObject("cldIDDate.ButtonCustom.Image"), System.Drawing.Image)
        Me.cldIDDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldIDDate.FocusHighlightEnabled = True
        Me.cldIDDate.Format = "Short"
        Me.cldIDDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldIDDate.Location = New System.Drawing.Point(280, 10)
        Me.cldIDDate.LockedEdit = True
        Me.cldIDDate.Mask = "00/00/0000"
        Me.cldIDDate.Name = "cldIDDate"
        Me.cldIDDate.Padding = New System.Windows.Forms.Padding(1)
        Me.cldIDDate.Size = New System.Drawing.Size(76, 20)
        Me.cldIDDate.TabIndex = 3
        Me.cldIDDate.Text = "18072013"
        Me.cldIDDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label12
        '
        Me.JS_Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label12.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.ForeColor = System.Drawing.Color.White
        Me.JS_Label12.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label12.GradientRightToLeft = False
        Me.JS_Label12.Location = New System.Drawing.Point(217, 10)
        Me.JS_Label12.Name = "JS_Label12"
        Me.JS_Label12.Size = New System.Drawing.Size(60, 20)
        Me.JS_Label12.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.TabIndex = 2
        Me.JS_Label12.Text = "Ngày cấp:"
        Me.JS_Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label12.UseGradient = False
        '
        'txtIDNumber
        '
        Me.txtIDNumber.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtIDNumber.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtIDNumber.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtIDNumber.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtIDNumber.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtIDNumber.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtIDNumber.Border.Class = "TextBoxBorder"
        Me.txtIDNumber.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtIDNumber.FocusHighlightEnabled = True
        Me.txtIDNumber.IsASCII = False
        Me.txtIDNumber.Location = New System.Drawing.Point(92, 10)
        Me.txtIDNumber.LockedEdit = True
        Me.txtIDNumber.MaxLength = 15
        Me.txtIDNumber.Name = "txtIDNumber"
        Me.txtIDNumber.PreventEnterBeep = True
        Me.txtIDNumber.Size = New System.Drawing.Size(119, 20)
        Me.txtIDNumber.TabIndex = 1
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(8, 10)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 0
        Me.JS_Label11.Text = "Số CMND:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(538, 74)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 23
        Me.JS_Label10.Text = "Tỉnh:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        '
        'txtNative
        '
        Me.txtNative.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtNative.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtNative.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtNative.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtNative.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtNative.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtNative.Border.Class = "TextBoxBorder"
        Me.txtNative.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNative.FocusHighlightEnabled = True
        Me.txtNative.IsASCII = False
        Me.txtNative.Location = New System.Drawing.Point(186, 74)
        Me.txtNative.LockedEdit = True
        Me.txtNative.MaxLength = 250
        Me.txtNative.Name = "txtNative"
        Me.txtNative.PreventEnterBeep = True
        Me.txtNative.Size = New System.Drawing.Size(346, 20)
        Me.txtNative.TabIndex = 8
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(102, 74)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 7
        Me.JS_Label9.Text = "Nguyên quán:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
        '
        'txtBirthPlace
        '
        Me.txtBirthPlace.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtBirthPlace.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBirthPlace.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtBirthPlace.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBirthPlace.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBirthPlace.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBirthPlace.Border.Class = "TextBoxBorder"
        Me.txtBirthPlace.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBirthPlace.FocusHighlightEnabled = True
        Me.txtBirthPlace.IsASCII = False
        Me.txtBirthPlace.Location = New System.Drawing.Point(622, 52)
        Me.txtBirthPlace.LockedEdit = True
        Me.txtBirthPlace.MaxLength = 200
        Me.txtBirthPlace.Name = "txtBirthPlace"
        Me.txtBirthPlace.PreventEnterBeep = True
        Me.txtBirthPlace.Size = New System.Drawing.Size(372, 20)
        Me.txtBirthPlace.TabIndex = 22
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(538, 52)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 21
        Me.JS_Label8.Text = "Nơi sinh:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'cldBirthDay
        '
        '
        '
        '
        Me.cldBirthDay.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldBirthDay.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldBirthDay.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldBirthDay.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldBirthDay.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldBirthDay.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldBirthDay.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldBirthDay.ButtonCustom.Image = CType(resources.GetObject("cldBirthDay.ButtonCustom.Image"), System.Drawing.Image)
        Me.cldBirthDay.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldBirthDay.FocusHighlightEnabled = True
        Me.cldBirthDay.Format = "Short"
        Me.cldBirthDay.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldBirthDay.Location = New System.Drawing.Point(448, 52)
        Me.cldBirthDay.LockedEdit = True
        Me.cldBirthDay.Mask = "00/00/0000"
        Me.cldBirthDay.Name = "cldBirthDay"
        Me.cldBirthDay.Padding = New System.Windows.Forms.Padding(1)
        Me.cldBirthDay.Size = New System.Drawing.Size(84, 20)
        Me.cldBirthDay.TabIndex = 14
        Me.cldBirthDay.Text = "18072013"
        Me.cldBirthDay.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(369, 52)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(77, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 13
        Me.JS_Label7.Text = "Ngày sinh:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(102, 52)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 4
        Me.JS_Label6.Text = "Giới tính:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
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
        Me.txtEmployeeName.Location = New System.Drawing.Point(186, 30)
        Me.txtEmployeeName.LockedEdit = True
        Me.txtEmployeeName.MaxLength = 200
        Me.txtEmployeeName.Name = "txtEmployeeName"
        Me.txtEmployeeName.PreventEnterBeep = True
        Me.txtEmployeeName.Size = New System.Drawing.Size(177, 20)
        Me.txtEmployeeName.TabIndex = 3
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(102, 30)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 2
        Me.JS_Label5.Text = "Họ và tên:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'txtBarCode
        '
        Me.txtBarCode.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtBarCode.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBarCode.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtBarCode.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBarCode.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBarCode.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBarCode.Border.Class = "TextBoxBorder"
        Me.txtBarCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBarCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBarCode.FocusHighlightEnabled = True
        Me.txtBarCode.IsASCII = False
        Me.txtBarCode.Location = New System.Drawing.Point(622, 8)
        Me.txtBarCode.LockedEdit = True
        Me.txtBarCode.MaxLength = 50
        Me.txtBarCode.Name = "txtBarCode"
        Me.txtBarCode.PreventEnterBeep = True
        Me.txtBarCode.Size = New System.Drawing.Size(128, 20)
        Me.txtBarCode.TabIndex = 16
        '
        'txtEmployeeID
        '
        Me.txtEmployeeID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtEmployeeID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtEmployeeID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtEmployeeID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtEmployeeID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtEmployeeID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtEmployeeID.Border.Class = "TextBoxBorder"
        Me.txtEmployeeID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEmployeeID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEmployeeID.FocusHighlightEnabled = True
        Me.txtEmployeeID.IsASCII = True
        Me.txtEmployeeID.Location = New System.Drawing.Point(186, 8)
        Me.txtEmployeeID.LockedEdit = True
        Me.txtEmployeeID.MaxLength = 20
        Me.txtEmployeeID.Name = "txtEmployeeID"
        Me.txtEmployeeID.PreventEnterBeep = True
        Me.txtEmployeeID.Size = New System.Drawing.Size(177, 20)
        Me.txtEmployeeID.TabIndex = 1
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(538, 8)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 15
        Me.JS_Label2.Text = "Mã chấm công:"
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
        Me.JS_Label1.Location = New System.Drawing.Point(102, 8)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Mã nhân viên:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'picPicture
        '
        Me.picPicture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPicture.Location = New System.Drawing.Point(8, 8)
        Me.picPicture.Name = "picPicture"
        Me.picPicture.Size = New System.Drawing.Size(86, 86)
        Me.picPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPicture.TabIndex = 0
        Me.picPicture.TabStop = False
        '
        'tabGeneral
        '
        Me.tabGeneral.AttachedControl = Me.SuperTabControlPanel3
        Me.tabGeneral.GlobalItem = False
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Text = "3.Thông tin chung"
        '
        'SuperTabControlPanel17
        '
        Me.SuperTabControlPanel17.Controls.Add(Me.Panel5)
        Me.SuperTabControlPanel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel17.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel17.Name = "SuperTabControlPanel17"
        Me.SuperTabControlPanel17.Size = New System.Drawing.Size(1346, 277)
        Me.SuperTabControlPanel17.TabIndex = 0
        Me.SuperTabControlPanel17.TabItem = Me.tabOther
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.JS_GroupBox8)
        Me.Panel5.Controls.Add(Me.JS_GroupBox7)
        Me.Panel5.Controls.Add(Me.JS_GroupBox6)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1346, 277)
        Me.Panel5.TabIndex = 0
        '
        'JS_GroupBox8
        '
        Me.JS_GroupBox8.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox8.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox8.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox8.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.Vertical
        Me.JS_GroupBox8.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox8.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox8.BorderThickness = 1.0!
        Me.JS_GroupBox8.BorderTitle = False
        Me.JS_GroupBox8.Controls.Add(Me.btnQUndo)
        Me.JS_GroupBox8.Controls.Add(Me.txtQuitedText)
        Me.JS_GroupBox8.Controls.Add(Me.JS_Label73)
        Me.JS_GroupBox8.Controls.Add(Me.btnQSave)
        Me.JS_GroupBox8.Controls.Add(Me.btnQEdit)
        Me.JS_GroupBox8.Controls.Add(Me.txtQuitName)
        Me.JS_GroupBox8.Controls.Add(Me.cmbQuitID)
        Me.JS_GroupBox8.Controls.Add(Me.btnQuitID)
        Me.JS_GroupBox8.Controls.Add(Me.txtQuitedNo)
        Me.JS_GroupBox8.Controls.Add(Me.JS_Label4)
        Me.JS_GroupBox8.Controls.Add(Me.cldQuitedDate)
        Me.JS_GroupBox8.Controls.Add(Me.JS_Label69)
        Me.JS_GroupBox8.Controls.Add(Me.JS_Label68)
        Me.JS_GroupBox8.Controls.Add(Me.cldQuitDate)
        Me.JS_GroupBox8.Controls.Add(Me.JS_Label67)
        Me.JS_GroupBox8.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox8.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox8.Location = New System.Drawing.Point(611, 2)
        Me.JS_GroupBox8.Name = "JS_GroupBox8"
        Me.JS_GroupBox8.PaintGroupBox = True
        Me.JS_GroupBox8.RoundCorners = 3
        Me.JS_GroupBox8.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox8.ShadowControl = False
        Me.JS_GroupBox8.ShadowThickness = 3
        Me.JS_GroupBox8.Size = New System.Drawing.Size(382, 263)
        Me.JS_GroupBox8.TabIndex = 2
        Me.JS_GroupBox8.TabStop = False
        Me.JS_GroupBox8.Text = "Thông tin nghỉ việc"
        Me.JS_GroupBox8.Value = CType(0, Byte)
        '
        'btnQUndo
        '
        Me.btnQUndo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnQUndo.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnQUndo.Image = Global.Cyvotor.HR.My.Resources.Resources.Back
        Me.btnQUndo.Location = New System.Drawing.Point(254, 87)
        Me.btnQUndo.LockedEdit = False
        Me.btnQUndo.Name = "btnQUndo"
        Me.btnQUndo.Size = New System.Drawing.Size(80, 20)
        Me.btnQUndo.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnQUndo.TabIndex = 14
        Me.btnQUndo.Tag2 = Nothing
        Me.btnQUndo.Text = "Khôi phục"
        Me.btnQUndo.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'txtQuitedText
        '
        Me.txtQuitedText.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtQuitedText.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtQuitedText.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtQuitedText.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtQuitedText.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtQuitedText.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtQuitedText.Border.Class = "TextBoxBorder"
        Me.txtQuitedText.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtQuitedText.FocusHighlightEnabled = True
        Me.txtQuitedText.IsASCII = False
        Me.txtQuitedText.Location = New System.Drawing.Point(97, 109)
        Me.txtQuitedText.LockedEdit = False
        Me.txtQuitedText.MaxLength = 1000
        Me.txtQuitedText.Multiline = True
        Me.txtQuitedText.Name = "txtQuitedText"
        Me.txtQuitedText.PreventEnterBeep = True
        Me.txtQuitedText.Size = New System.Drawing.Size(274, 140)
        Me.txtQuitedText.TabIndex = 10
        '
        'JS_Label73
        '
        Me.JS_Label73.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label73.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label73.ForeColor = System.Drawing.Color.White
        Me.JS_Label73.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label73.GradientRightToLeft = False
        Me.JS_Label73.Location = New System.Drawing.Point(12, 109)
        Me.JS_Label73.Name = "JS_Label73"
        Me.JS_Label73.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label73.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label73.TabIndex = 9
        Me.JS_Label73.Text = "Ghi chú:"
        Me.JS_Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label73.UseGradient = False
        '
        'btnQSave
        '
        Me.btnQSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnQSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnQSave.Image = Global.Cyvotor.HR.My.Resources.Resources.Save
        Me.btnQSave.Location = New System.Drawing.Point(254, 43)
        Me.btnQSave.LockedEdit = False
        Me.btnQSave.Name = "btnQSave"
        Me.btnQSave.Size = New System.Drawing.Size(80, 20)
        Me.btnQSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnQSave.TabIndex = 13
        Me.btnQSave.Tag2 = Nothing
        Me.btnQSave.Text = "Lưu"
        Me.btnQSave.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'btnQEdit
        '
        Me.btnQEdit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnQEdit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnQEdit.Image = Global.Cyvotor.HR.My.Resources.Resources.Notes2
        Me.btnQEdit.Location = New System.Drawing.Point(254, 21)
        Me.btnQEdit.LockedEdit = False
    End Sub

End Class
