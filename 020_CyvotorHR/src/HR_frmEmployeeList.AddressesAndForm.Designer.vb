Partial Class HR_frmEmployeeList
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim Dataheader1 As Global.System.Windows.Forms.DataGridViewCellStyle = New Global.System.Windows.Forms.DataGridViewCellStyle()
        Dim DataHeader2 As Global.System.Windows.Forms.DataGridViewCellStyle = New Global.System.Windows.Forms.DataGridViewCellStyle()
        Dim DataHeader3 As Global.System.Windows.Forms.DataGridViewCellStyle = New Global.System.Windows.Forms.DataGridViewCellStyle()
        '
        'cldInsurSocialDate
        '
        Me.cldInsurSocialDate.Format = "Short"
        Me.cldInsurSocialDate.InsertKeyMode = Global.System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldInsurSocialDate.Location = New Global.System.Drawing.Point(303, 20)
        Me.cldInsurSocialDate.LockedEdit = True
        Me.cldInsurSocialDate.Mask = "00/00/0000"
        Me.cldInsurSocialDate.Name = "cldInsurSocialDate"
        Me.cldInsurSocialDate.Padding = New Global.System.Windows.Forms.Padding(1)
        Me.cldInsurSocialDate.Size = New Global.System.Drawing.Size(80, 20)
        Me.cldInsurSocialDate.TabIndex = 3
        Me.cldInsurSocialDate.Text = "18072013"
        Me.cldInsurSocialDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label44
        '
        Me.JS_Label44.BackColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label44.EndColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label44.ForeColor = Global.System.Drawing.Color.White
        Me.JS_Label44.GradientMode = Global.System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label44.GradientRightToLeft = False
        Me.JS_Label44.Location = New Global.System.Drawing.Point(219, 20)
        Me.JS_Label44.Name = "JS_Label44"
        Me.JS_Label44.Size = New Global.System.Drawing.Size(82, 20)
        Me.JS_Label44.StartColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label44.TabIndex = 2
        Me.JS_Label44.Text = "Ngày cấp:"
        Me.JS_Label44.TextAlign = Global.System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label44.UseGradient = False
        '
        'JS_Label42
        '
        Me.JS_Label42.BackColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label42.EndColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label42.ForeColor = Global.System.Drawing.Color.White
        Me.JS_Label42.GradientMode = Global.System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label42.GradientRightToLeft = False
        Me.JS_Label42.Location = New Global.System.Drawing.Point(10, 42)
        Me.JS_Label42.Name = "JS_Label42"
        Me.JS_Label42.Size = New Global.System.Drawing.Size(203, 20)
        Me.JS_Label42.StartColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label42.TabIndex = 4
        Me.JS_Label42.Text = "Tham gia đóng bảo hiểm từ kỳ:"
        Me.JS_Label42.TextAlign = Global.System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label42.UseGradient = False
        '
        'txtInsurSocialNo
        '
        Me.txtInsurSocialNo.BackColor = Global.System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtInsurSocialNo.Border.BorderBottom = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInsurSocialNo.Border.BorderColor = Global.System.Drawing.Color.SteelBlue
        Me.txtInsurSocialNo.Border.BorderLeft = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInsurSocialNo.Border.BorderRight = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInsurSocialNo.Border.BorderTop = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInsurSocialNo.Border.Class = "TextBoxBorder"
        Me.txtInsurSocialNo.Border.CornerType = Global.DevComponents.DotNetBar.eCornerType.Square
        Me.txtInsurSocialNo.CharacterCasing = Global.System.Windows.Forms.CharacterCasing.Upper
        Me.txtInsurSocialNo.FocusHighlightEnabled = True
        Me.txtInsurSocialNo.IsASCII = False
        Me.txtInsurSocialNo.Location = New Global.System.Drawing.Point(94, 20)
        Me.txtInsurSocialNo.LockedEdit = True
        Me.txtInsurSocialNo.MaxLength = 50
        Me.txtInsurSocialNo.Name = "txtInsurSocialNo"
        Me.txtInsurSocialNo.PreventEnterBeep = True
        Me.txtInsurSocialNo.Size = New Global.System.Drawing.Size(119, 20)
        Me.txtInsurSocialNo.TabIndex = 1
        '
        'JS_Label43
        '
        Me.JS_Label43.BackColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label43.EndColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label43.ForeColor = Global.System.Drawing.Color.White
        Me.JS_Label43.GradientMode = Global.System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label43.GradientRightToLeft = False
        Me.JS_Label43.Location = New Global.System.Drawing.Point(10, 20)
        Me.JS_Label43.Name = "JS_Label43"
        Me.JS_Label43.Size = New Global.System.Drawing.Size(82, 20)
        Me.JS_Label43.StartColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label43.TabIndex = 0
        Me.JS_Label43.Text = "Số sổ BHXH:"
        Me.JS_Label43.TextAlign = Global.System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label43.UseGradient = False
        '
        'JS_GroupBox2
        '
        Me.JS_GroupBox2.BackColor = Global.System.Drawing.Color.Transparent
        Me.JS_GroupBox2.BackgroundColor = Global.System.Drawing.Color.Transparent
        Me.JS_GroupBox2.BackgroundGradientColor = Global.System.Drawing.SystemColors.Control
        Me.JS_GroupBox2.BackgroundGradientMode = Global.Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.Vertical
        Me.JS_GroupBox2.BorderColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_GroupBox2.BorderColorType = Global.Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox2.BorderThickness = 1.0!
        Me.JS_GroupBox2.BorderTitle = False
        Me.JS_GroupBox2.Controls.Add(Me.cmbP_ProvinceID2)
        Me.JS_GroupBox2.Controls.Add(Me.cmbP_DistrictID2)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label38)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label39)
        Me.JS_GroupBox2.Controls.Add(Me.txtP_Address2)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label40)
        Me.JS_GroupBox2.CustomGroupBoxColor = Global.System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox2.GroupType = Global.Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox2.Location = New Global.System.Drawing.Point(8, 84)
        Me.JS_GroupBox2.Name = "JS_GroupBox2"
        Me.JS_GroupBox2.PaintGroupBox = True
        Me.JS_GroupBox2.RoundCorners = 3
        Me.JS_GroupBox2.ShadowColor = Global.System.Drawing.Color.DarkGray
        Me.JS_GroupBox2.ShadowControl = False
        Me.JS_GroupBox2.ShadowThickness = 3
        Me.JS_GroupBox2.Size = New Global.System.Drawing.Size(432, 73)
        Me.JS_GroupBox2.TabIndex = 1
        Me.JS_GroupBox2.TabStop = False
        Me.JS_GroupBox2.Text = "Chỗ ở hiện tại"
        Me.JS_GroupBox2.Value = CType(0, Byte)
        '
        'cmbP_ProvinceID2
        '
        Me.cmbP_ProvinceID2.BackColor = Global.System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbP_ProvinceID2.Border.BorderBottom = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbP_ProvinceID2.Border.BorderColor = Global.System.Drawing.Color.SteelBlue
        Me.cmbP_ProvinceID2.Border.BorderLeft = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbP_ProvinceID2.Border.BorderRight = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbP_ProvinceID2.Border.BorderTop = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbP_ProvinceID2.Border.Class = "TextBoxBorder"
        Me.cmbP_ProvinceID2.Border.CornerType = Global.DevComponents.DotNetBar.eCornerType.Square
        Me.cmbP_ProvinceID2.Cached = Nothing
        Me.cmbP_ProvinceID2.CacheID = Nothing
        Me.cmbP_ProvinceID2.CharacterCasing = Global.System.Windows.Forms.CharacterCasing.Upper
        Me.cmbP_ProvinceID2.ColumnHeadersVisible = True
        Me.cmbP_ProvinceID2.ColumnShow = CType(2, Byte)
        Me.cmbP_ProvinceID2.FillterVisible = False
        Me.cmbP_ProvinceID2.FocusHighlightEnabled = True
        Me.cmbP_ProvinceID2.iAllow = CType(0, Byte)
        Me.cmbP_ProvinceID2.iOption = CType(0, Byte)
        Me.cmbP_ProvinceID2.IsASCII = True
        Me.cmbP_ProvinceID2.IsEmbed = False
        Me.cmbP_ProvinceID2.IsUseSP = False
        Me.cmbP_ProvinceID2.Location = New Global.System.Drawing.Point(303, 42)
        Me.cmbP_ProvinceID2.LockedEdit = True
        Me.cmbP_ProvinceID2.Margin = New Global.System.Windows.Forms.Padding(0)
        Me.cmbP_ProvinceID2.Name = "cmbP_ProvinceID2"
        Me.cmbP_ProvinceID2.PreventEnterBeep = True
        Me.cmbP_ProvinceID2.RowHeadersVisible = True
        Me.cmbP_ProvinceID2.SelectedIndex = -1
        Me.cmbP_ProvinceID2.SelectedValue = ""
        Me.cmbP_ProvinceID2.Size = New Global.System.Drawing.Size(119, 20)
        Me.cmbP_ProvinceID2.SQLSearchID = Nothing
        Me.cmbP_ProvinceID2.SQLTableName = ""
        Me.cmbP_ProvinceID2.SQLValueMember = Nothing
        Me.cmbP_ProvinceID2.TabIndex = 5
        '
        'cmbP_DistrictID2
        '
        Me.cmbP_DistrictID2.BackColor = Global.System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbP_DistrictID2.Border.BorderBottom = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbP_DistrictID2.Border.BorderColor = Global.System.Drawing.Color.SteelBlue
        Me.cmbP_DistrictID2.Border.BorderLeft = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbP_DistrictID2.Border.BorderRight = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbP_DistrictID2.Border.BorderTop = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbP_DistrictID2.Border.Class = "TextBoxBorder"
        Me.cmbP_DistrictID2.Border.CornerType = Global.DevComponents.DotNetBar.eCornerType.Square
        Me.cmbP_DistrictID2.Cached = Nothing
        Me.cmbP_DistrictID2.CacheID = Nothing
        Me.cmbP_DistrictID2.CharacterCasing = Global.System.Windows.Forms.CharacterCasing.Upper
        Me.cmbP_DistrictID2.ColumnHeadersVisible = True
        Me.cmbP_DistrictID2.ColumnShow = CType(2, Byte)
        Me.cmbP_DistrictID2.FillterVisible = False
        Me.cmbP_DistrictID2.FocusHighlightEnabled = True
        Me.cmbP_DistrictID2.iAllow = CType(0, Byte)
        Me.cmbP_DistrictID2.iOption = CType(0, Byte)
        Me.cmbP_DistrictID2.IsASCII = True
        Me.cmbP_DistrictID2.IsEmbed = False
        Me.cmbP_DistrictID2.IsUseSP = False
        Me.cmbP_DistrictID2.Location = New Global.System.Drawing.Point(94, 42)
        Me.cmbP_DistrictID2.LockedEdit = True
        Me.cmbP_DistrictID2.Margin = New Global.System.Windows.Forms.Padding(0)
        Me.cmbP_DistrictID2.Name = "cmbP_DistrictID2"
        Me.cmbP_DistrictID2.PreventEnterBeep = True
        Me.cmbP_DistrictID2.RowHeadersVisible = True
        Me.cmbP_DistrictID2.SelectedIndex = -1
        Me.cmbP_DistrictID2.SelectedValue = ""
        Me.cmbP_DistrictID2.Size = New Global.System.Drawing.Size(122, 20)
        Me.cmbP_DistrictID2.SQLSearchID = Nothing
        Me.cmbP_DistrictID2.SQLTableName = ""
        Me.cmbP_DistrictID2.SQLValueMember = Nothing
        Me.cmbP_DistrictID2.TabIndex = 3
        '
        'JS_Label38
        '
        Me.JS_Label38.BackColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label38.EndColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label38.ForeColor = Global.System.Drawing.Color.White
        Me.JS_Label38.GradientMode = Global.System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label38.GradientRightToLeft = False
        Me.JS_Label38.Location = New Global.System.Drawing.Point(219, 42)
        Me.JS_Label38.Name = "JS_Label38"
        Me.JS_Label38.Size = New Global.System.Drawing.Size(82, 20)
        Me.JS_Label38.StartColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label38.TabIndex = 4
        Me.JS_Label38.Text = "Tỉnh/thành phố:"
        Me.JS_Label38.TextAlign = Global.System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label38.UseGradient = False
        '
        'JS_Label39
        '
        Me.JS_Label39.BackColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label39.EndColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label39.ForeColor = Global.System.Drawing.Color.White
        Me.JS_Label39.GradientMode = Global.System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label39.GradientRightToLeft = False
        Me.JS_Label39.Location = New Global.System.Drawing.Point(10, 42)
        Me.JS_Label39.Name = "JS_Label39"
        Me.JS_Label39.Size = New Global.System.Drawing.Size(82, 20)
        Me.JS_Label39.StartColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label39.TabIndex = 2
        Me.JS_Label39.Text = "Quận/huyện:"
        Me.JS_Label39.TextAlign = Global.System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label39.UseGradient = False
        '
        'txtP_Address2
        '
        Me.txtP_Address2.BackColor = Global.System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtP_Address2.Border.BorderBottom = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Address2.Border.BorderColor = Global.System.Drawing.Color.SteelBlue
        Me.txtP_Address2.Border.BorderLeft = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Address2.Border.BorderRight = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Address2.Border.BorderTop = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Address2.Border.Class = "TextBoxBorder"
        Me.txtP_Address2.Border.CornerType = Global.DevComponents.DotNetBar.eCornerType.Square
        Me.txtP_Address2.FocusHighlightEnabled = True
        Me.txtP_Address2.IsASCII = False
        Me.txtP_Address2.Location = New Global.System.Drawing.Point(94, 20)
        Me.txtP_Address2.LockedEdit = True
        Me.txtP_Address2.MaxLength = 200
        Me.txtP_Address2.Name = "txtP_Address2"
        Me.txtP_Address2.PreventEnterBeep = True
        Me.txtP_Address2.Size = New Global.System.Drawing.Size(328, 20)
        Me.txtP_Address2.TabIndex = 1
        '
        'JS_Label40
        '
        Me.JS_Label40.BackColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label40.EndColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label40.ForeColor = Global.System.Drawing.Color.White
        Me.JS_Label40.GradientMode = Global.System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label40.GradientRightToLeft = False
        Me.JS_Label40.Location = New Global.System.Drawing.Point(10, 20)
        Me.JS_Label40.Name = "JS_Label40"
        Me.JS_Label40.Size = New Global.System.Drawing.Size(82, 20)
        Me.JS_Label40.StartColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label40.TabIndex = 0
        Me.JS_Label40.Text = "Địa chỉ:"
        Me.JS_Label40.TextAlign = Global.System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label40.UseGradient = False
        '
        'JS_GroupBox1
        '
        Me.JS_GroupBox1.BackColor = Global.System.Drawing.Color.Transparent
        Me.JS_GroupBox1.BackgroundColor = Global.System.Drawing.Color.Transparent
        Me.JS_GroupBox1.BackgroundGradientColor = Global.System.Drawing.SystemColors.Control
        Me.JS_GroupBox1.BackgroundGradientMode = Global.Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.Vertical
        Me.JS_GroupBox1.BorderColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_GroupBox1.BorderColorType = Global.Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox1.BorderThickness = 1.0!
        Me.JS_GroupBox1.BorderTitle = False
        Me.JS_GroupBox1.Controls.Add(Me.cmbP_ProvinceID1)
        Me.JS_GroupBox1.Controls.Add(Me.cmbP_DistrictID1)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label37)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label36)
        Me.JS_GroupBox1.Controls.Add(Me.txtP_Address1)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label35)
        Me.JS_GroupBox1.CustomGroupBoxColor = Global.System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox1.GroupType = Global.Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox1.Location = New Global.System.Drawing.Point(8, 6)
        Me.JS_GroupBox1.Name = "JS_GroupBox1"
        Me.JS_GroupBox1.PaintGroupBox = True
        Me.JS_GroupBox1.RoundCorners = 3
        Me.JS_GroupBox1.ShadowColor = Global.System.Drawing.Color.DarkGray
        Me.JS_GroupBox1.ShadowControl = False
        Me.JS_GroupBox1.ShadowThickness = 3
        Me.JS_GroupBox1.Size = New Global.System.Drawing.Size(432, 73)
        Me.JS_GroupBox1.TabIndex = 0
        Me.JS_GroupBox1.TabStop = False
        Me.JS_GroupBox1.Text = "Hộ khẩu thường trú"
        Me.JS_GroupBox1.Value = CType(0, Byte)
        '
        'cmbP_ProvinceID1
        '
        Me.cmbP_ProvinceID1.BackColor = Global.System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbP_ProvinceID1.Border.BorderBottom = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbP_ProvinceID1.Border.BorderColor = Global.System.Drawing.Color.SteelBlue
        Me.cmbP_ProvinceID1.Border.BorderLeft = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbP_ProvinceID1.Border.BorderRight = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbP_ProvinceID1.Border.BorderTop = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbP_ProvinceID1.Border.Class = "TextBoxBorder"
        Me.cmbP_ProvinceID1.Border.CornerType = Global.DevComponents.DotNetBar.eCornerType.Square
        Me.cmbP_ProvinceID1.Cached = Nothing
        Me.cmbP_ProvinceID1.CacheID = Nothing
        Me.cmbP_ProvinceID1.CharacterCasing = Global.System.Windows.Forms.CharacterCasing.Upper
        Me.cmbP_ProvinceID1.ColumnHeadersVisible = True
        Me.cmbP_ProvinceID1.ColumnShow = CType(2, Byte)
        Me.cmbP_ProvinceID1.FillterVisible = False
        Me.cmbP_ProvinceID1.FocusHighlightEnabled = True
        Me.cmbP_ProvinceID1.iAllow = CType(0, Byte)
        Me.cmbP_ProvinceID1.iOption = CType(0, Byte)
        Me.cmbP_ProvinceID1.IsASCII = True
        Me.cmbP_ProvinceID1.IsEmbed = False
        Me.cmbP_ProvinceID1.IsUseSP = False
        Me.cmbP_ProvinceID1.Location = New Global.System.Drawing.Point(303, 42)
        Me.cmbP_ProvinceID1.LockedEdit = True
        Me.cmbP_ProvinceID1.Margin = New Global.System.Windows.Forms.Padding(0)
        Me.cmbP_ProvinceID1.Name = "cmbP_ProvinceID1"
        Me.cmbP_ProvinceID1.PreventEnterBeep = True
        Me.cmbP_ProvinceID1.RowHeadersVisible = True
        Me.cmbP_ProvinceID1.SelectedIndex = -1
        Me.cmbP_ProvinceID1.SelectedValue = ""
        Me.cmbP_ProvinceID1.Size = New Global.System.Drawing.Size(119, 20)
        Me.cmbP_ProvinceID1.SQLSearchID = Nothing
        Me.cmbP_ProvinceID1.SQLTableName = ""
        Me.cmbP_ProvinceID1.SQLValueMember = Nothing
        Me.cmbP_ProvinceID1.TabIndex = 5
        '
        'cmbP_DistrictID1
        '
        Me.cmbP_DistrictID1.BackColor = Global.System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbP_DistrictID1.Border.BorderBottom = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbP_DistrictID1.Border.BorderColor = Global.System.Drawing.Color.SteelBlue
        Me.cmbP_DistrictID1.Border.BorderLeft = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbP_DistrictID1.Border.BorderRight = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbP_DistrictID1.Border.BorderTop = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbP_DistrictID1.Border.Class = "TextBoxBorder"
        Me.cmbP_DistrictID1.Border.CornerType = Global.DevComponents.DotNetBar.eCornerType.Square
        Me.cmbP_DistrictID1.Cached = Nothing
        Me.cmbP_DistrictID1.CacheID = Nothing
        Me.cmbP_DistrictID1.CharacterCasing = Global.System.Windows.Forms.CharacterCasing.Upper
        Me.cmbP_DistrictID1.ColumnHeadersVisible = True
        Me.cmbP_DistrictID1.ColumnShow = CType(2, Byte)
        Me.cmbP_DistrictID1.FillterVisible = False
        Me.cmbP_DistrictID1.FocusHighlightEnabled = True
        Me.cmbP_DistrictID1.iAllow = CType(0, Byte)
        Me.cmbP_DistrictID1.iOption = CType(0, Byte)
        Me.cmbP_DistrictID1.IsASCII = True
        Me.cmbP_DistrictID1.IsEmbed = False
        Me.cmbP_DistrictID1.IsUseSP = False
        Me.cmbP_DistrictID1.Location = New Global.System.Drawing.Point(94, 42)
        Me.cmbP_DistrictID1.LockedEdit = True
        Me.cmbP_DistrictID1.Margin = New Global.System.Windows.Forms.Padding(0)
        Me.cmbP_DistrictID1.Name = "cmbP_DistrictID1"
        Me.cmbP_DistrictID1.PreventEnterBeep = True
        Me.cmbP_DistrictID1.RowHeadersVisible = True
        Me.cmbP_DistrictID1.SelectedIndex = -1
        Me.cmbP_DistrictID1.SelectedValue = ""
        Me.cmbP_DistrictID1.Size = New Global.System.Drawing.Size(122, 20)
        Me.cmbP_DistrictID1.SQLSearchID = Nothing
        Me.cmbP_DistrictID1.SQLTableName = ""
        Me.cmbP_DistrictID1.SQLValueMember = Nothing
        Me.cmbP_DistrictID1.TabIndex = 3
        '
        'JS_Label37
        '
        Me.JS_Label37.BackColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label37.EndColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label37.ForeColor = Global.System.Drawing.Color.White
        Me.JS_Label37.GradientMode = Global.System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label37.GradientRightToLeft = False
        Me.JS_Label37.Location = New Global.System.Drawing.Point(219, 42)
        Me.JS_Label37.Name = "JS_Label37"
        Me.JS_Label37.Size = New Global.System.Drawing.Size(82, 20)
        Me.JS_Label37.StartColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label37.TabIndex = 4
        Me.JS_Label37.Text = "Tỉnh/thành phố:"
        Me.JS_Label37.TextAlign = Global.System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label37.UseGradient = False
        '
        'JS_Label36
        '
        Me.JS_Label36.BackColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label36.EndColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label36.ForeColor = Global.System.Drawing.Color.White
        Me.JS_Label36.GradientMode = Global.System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label36.GradientRightToLeft = False
        Me.JS_Label36.Location = New Global.System.Drawing.Point(10, 42)
        Me.JS_Label36.Name = "JS_Label36"
        Me.JS_Label36.Size = New Global.System.Drawing.Size(82, 20)
        Me.JS_Label36.StartColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label36.TabIndex = 2
        Me.JS_Label36.Text = "Quận/huyện:"
        Me.JS_Label36.TextAlign = Global.System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label36.UseGradient = False
        '
        'txtP_Address1
        '
        Me.txtP_Address1.BackColor = Global.System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtP_Address1.Border.BorderBottom = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Address1.Border.BorderColor = Global.System.Drawing.Color.SteelBlue
        Me.txtP_Address1.Border.BorderLeft = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Address1.Border.BorderRight = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Address1.Border.BorderTop = Global.DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Address1.Border.Class = "TextBoxBorder"
        Me.txtP_Address1.Border.CornerType = Global.DevComponents.DotNetBar.eCornerType.Square
        Me.txtP_Address1.FocusHighlightEnabled = True
        Me.txtP_Address1.IsASCII = False
        Me.txtP_Address1.Location = New Global.System.Drawing.Point(94, 20)
        Me.txtP_Address1.LockedEdit = True
        Me.txtP_Address1.MaxLength = 200
        Me.txtP_Address1.Name = "txtP_Address1"
        Me.txtP_Address1.PreventEnterBeep = True
        Me.txtP_Address1.Size = New Global.System.Drawing.Size(328, 20)
        Me.txtP_Address1.TabIndex = 1
        '
        'JS_Label35
        '
        Me.JS_Label35.BackColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label35.EndColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label35.ForeColor = Global.System.Drawing.Color.White
        Me.JS_Label35.GradientMode = Global.System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label35.GradientRightToLeft = False
        Me.JS_Label35.Location = New Global.System.Drawing.Point(10, 20)
        Me.JS_Label35.Name = "JS_Label35"
        Me.JS_Label35.Size = New Global.System.Drawing.Size(82, 20)
        Me.JS_Label35.StartColor = Global.System.Drawing.Color.SteelBlue
        Me.JS_Label35.TabIndex = 0
        Me.JS_Label35.Text = "Địa chỉ:"
        Me.JS_Label35.TextAlign = Global.System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label35.UseGradient = False
        '
        'tabInfo
        '
        Me.tabInfo.AttachedControl = Me.SuperTabControlPanel16
        Me.tabInfo.GlobalItem = False
        Me.tabInfo.Name = "tabInfo"
        Me.tabInfo.Text = "4.Thông tin cá nhân"
        '
        'tabEmployee
        '
        Me.tabEmployee.AttachedControl = Me.SuperTabControlPanel2
        Me.tabEmployee.GlobalItem = False
        Me.tabEmployee.Name = "tabEmployee"
        Me.tabEmployee.Shortcuts.Add(Global.DevComponents.DotNetBar.eShortcut.CtrlV)
        Me.tabEmployee.Text = "2.Nhân Viên"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.Panel1)
        Me.SuperTabControlPanel1.Dock = Global.System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New Global.System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New Global.System.Drawing.Size(1346, 670)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.tabList
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvList)
        Me.Panel1.Dock = Global.System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New Global.System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New Global.System.Drawing.Size(1346, 670)
        Me.Panel1.TabIndex = 0
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Dataheader1.BackColor = Global.System.Drawing.Color.Linen
        Me.dgvList.AlternatingRowsDefaultCellStyle = Dataheader1
        Me.dgvList.AutoColumnsName = True
        DataHeader2.Alignment = Global.System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataHeader2.BackColor = Global.System.Drawing.SystemColors.Control
        DataHeader2.Font = New Global.System.Drawing.Font("Arial", 8.25!, Global.System.Drawing.FontStyle.Regular, Global.System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataHeader2.ForeColor = Global.System.Drawing.SystemColors.WindowText
        DataHeader2.SelectionBackColor = Global.System.Drawing.SystemColors.Highlight
        DataHeader2.SelectionForeColor = Global.System.Drawing.SystemColors.HighlightText
        DataHeader2.WrapMode = Global.System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataHeader2
        Me.dgvList.ControlAutoShow = True
        DataHeader3.Alignment = Global.System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataHeader3.BackColor = Global.System.Drawing.SystemColors.Window
        DataHeader3.Font = New Global.System.Drawing.Font("Arial", 8.25!, Global.System.Drawing.FontStyle.Regular, Global.System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataHeader3.ForeColor = Global.System.Drawing.SystemColors.ControlText
        DataHeader3.SelectionBackColor = Global.System.Drawing.SystemColors.Highlight
        DataHeader3.SelectionForeColor = Global.System.Drawing.SystemColors.ControlText
        DataHeader3.WrapMode = Global.System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataHeader3
        Me.dgvList.Dock = Global.System.Windows.Forms.DockStyle.Fill
        Me.dgvList.EnabledTop = True
        Me.dgvList.EnterMode = Global.Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvList.GridColor = Global.System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvList.IsFindAuto = True
        Me.dgvList.IsHideZero = False
        Me.dgvList.IsMenu = True
        Me.dgvList.IsSearchBarEnable = True
        Me.dgvList.IsShow = False
        Me.dgvList.IsUseAdvMenu = False
        Me.dgvList.IsUsedID = True
        Me.dgvList.IsUseSearchBar = True
        Me.dgvList.IsUseSummaryBar = False
        Me.dgvList.Location = New Global.System.Drawing.Point(0, 0)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New Global.System.Drawing.Size(1346, 670)
        Me.dgvList.SortMode = Global.System.Windows.Forms.DataGridViewColumnSortMode.Automatic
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
        Me.tabList.Shortcuts.Add(Global.DevComponents.DotNetBar.eShortcut.CtrlL)
        Me.tabList.Text = "1.Danh sách"
        '
        'lblEmployeeName
        '
        Me.lblEmployeeName.Font = New Global.System.Drawing.Font("Arial", 12.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.lblEmployeeName.Name = "lblEmployeeName"
        Me.lblEmployeeName.Stretch = True
        Me.lblEmployeeName.TextAlignment = Global.System.Drawing.StringAlignment.Center
        Me.lblEmployeeName.Width = 1000
        '
        'txtEmpRowID
        '
        Me.txtEmpRowID.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtEmpRowID.Name = "txtEmpRowID"
        Me.txtEmpRowID.Stretch = True
        Me.txtEmpRowID.Text = "ABC"
        '
        'mnuPic
        '
        Me.mnuPic.Items.AddRange(New Global.System.Windows.Forms.ToolStripItem() {Me.mnuSavePic, Me.mnuDelPic, Me.mnuZoom})
        Me.mnuPic.Name = "mnuPic"
        Me.mnuPic.Size = New Global.System.Drawing.Size(131, 70)
        '
        'mnuSavePic
        '
        Me.mnuSavePic.Name = "mnuSavePic"
        Me.mnuSavePic.Size = New Global.System.Drawing.Size(130, 22)
        Me.mnuSavePic.Text = "Chọn hình"
        '
        'mnuDelPic
        '
        Me.mnuDelPic.Name = "mnuDelPic"
        Me.mnuDelPic.Size = New Global.System.Drawing.Size(130, 22)
        Me.mnuDelPic.Text = "Xóa hình"
        '
        'mnuZoom
        '
        Me.mnuZoom.Name = "mnuZoom"
        Me.mnuZoom.Size = New Global.System.Drawing.Size(130, 22)
        Me.mnuZoom.Text = "Phóng to"
        Me.mnuZoom.TextAlign = Global.System.Drawing.ContentAlignment.MiddleLeft
        '
        'HR_frmEmployeeList
        '
        Me.AutoScaleDimensions = New Global.System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = Global.System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New Global.System.Drawing.Size(1352, 730)
        Me.Controls.Add(Me.SuperTabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBarEmp)
        Me.KeyPreview = True
        Me.Name = "HR_frmEmployeeList"
        Me.Text = "Thông tin nhân viên"
        CType(Me.SuperTabControl1, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.SuperTabControl3, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl3.ResumeLayout(False)
        Me.SuperTabControlPanel9.ResumeLayout(False)
        CType(Me.dgvContract, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel15.ResumeLayout(False)
        CType(Me.dgvFile, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel19.ResumeLayout(False)
        CType(Me.dgvVL, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel14.ResumeLayout(False)
        CType(Me.dgvExp, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel13.ResumeLayout(False)
        CType(Me.dgvJob, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel12.ResumeLayout(False)
        CType(Me.dgvDegree, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel20.ResumeLayout(False)
        CType(Me.dgvPause, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel21.ResumeLayout(False)
        CType(Me.dgvAccid, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel18.ResumeLayout(False)
        CType(Me.dgvBHYT, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel10.ResumeLayout(False)
        CType(Me.dgvFamily, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel6.ResumeLayout(False)
        CType(Me.dgvPIT, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel5.ResumeLayout(False)
        CType(Me.dgvInsur, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel4.ResumeLayout(False)
        CType(Me.dgvIncome, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel11.ResumeLayout(False)
        CType(Me.dgvSalary, Global.System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SuperTabControl2, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl2.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.JS_Panel2.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.picPicture, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel17.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.JS_GroupBox8.ResumeLayout(False)
        Me.JS_GroupBox7.ResumeLayout(False)
        Me.JS_GroupBox6.ResumeLayout(False)
        Me.JS_GroupBox6.PerformLayout()
        Me.SuperTabControlPanel16.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.JS_GroupBox5.ResumeLayout(False)
        Me.JS_GroupBox4.ResumeLayout(False)
        CType(Me.nudP_Weight, Global.System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudP_Height, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_GroupBox3.ResumeLayout(False)
        Me.JS_GroupBox2.ResumeLayout(False)
        Me.JS_GroupBox1.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvList, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuPic.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
