Partial Class CF_frmItemList
    Inherits Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'cmbACode4ID
        '
        Me.cmbACode4ID.ColumnHeadersVisible = True
        Me.cmbACode4ID.ColumnShow = CType(2, Byte)
        Me.cmbACode4ID.FillterVisible = False
        Me.cmbACode4ID.FocusHighlightEnabled = True
        Me.cmbACode4ID.iAllow = CType(0, Byte)
        Me.cmbACode4ID.iOption = CType(0, Byte)
        Me.cmbACode4ID.IsASCII = True
        Me.cmbACode4ID.IsEmbed = False
        Me.cmbACode4ID.IsUseSP = False
        Me.cmbACode4ID.Location = New System.Drawing.Point(485, 78)
        Me.cmbACode4ID.LockedEdit = True
        Me.cmbACode4ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode4ID.Name = "cmbACode4ID"
        Me.cmbACode4ID.PreventEnterBeep = True
        Me.cmbACode4ID.RowHeadersVisible = True
        Me.cmbACode4ID.SelectedIndex = -1
        Me.cmbACode4ID.SelectedValue = ""
        Me.cmbACode4ID.Size = New System.Drawing.Size(84, 20)
        Me.cmbACode4ID.SQLSearchID = Nothing
        Me.cmbACode4ID.SQLTableName = Nothing
        Me.cmbACode4ID.SQLValueMember = Nothing
        Me.cmbACode4ID.TabIndex = 29
        '
        'JS_Label27
        '
        Me.JS_Label27.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.ForeColor = System.Drawing.Color.White
        Me.JS_Label27.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label27.GradientRightToLeft = False
        Me.JS_Label27.Location = New System.Drawing.Point(399, 78)
        Me.JS_Label27.Name = "JS_Label27"
        Me.JS_Label27.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label27.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.TabIndex = 28
        Me.JS_Label27.Text = "Mã phân tích 4:"
        Me.JS_Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label27.UseGradient = False
        '
        'cmbACode3ID
        '
        Me.cmbACode3ID.BackColor = System.Drawing.SystemColors.Window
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
        Me.cmbACode3ID.Location = New System.Drawing.Point(485, 56)
        Me.cmbACode3ID.LockedEdit = True
        Me.cmbACode3ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode3ID.Name = "cmbACode3ID"
        Me.cmbACode3ID.PreventEnterBeep = True
        Me.cmbACode3ID.RowHeadersVisible = True
        Me.cmbACode3ID.SelectedIndex = -1
        Me.cmbACode3ID.SelectedValue = ""
        Me.cmbACode3ID.Size = New System.Drawing.Size(84, 20)
        Me.cmbACode3ID.SQLSearchID = Nothing
        Me.cmbACode3ID.SQLTableName = Nothing
        Me.cmbACode3ID.SQLValueMember = Nothing
        Me.cmbACode3ID.TabIndex = 27
        '
        'JS_Label28
        '
        Me.JS_Label28.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label28.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label28.ForeColor = System.Drawing.Color.White
        Me.JS_Label28.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label28.GradientRightToLeft = False
        Me.JS_Label28.Location = New System.Drawing.Point(399, 56)
        Me.JS_Label28.Name = "JS_Label28"
        Me.JS_Label28.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label28.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label28.TabIndex = 26
        Me.JS_Label28.Text = "Mã phân tích 3:"
        Me.JS_Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label28.UseGradient = False
        '
        'cmbACode2ID
        '
        Me.cmbACode2ID.BackColor = System.Drawing.SystemColors.Window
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
        Me.cmbACode2ID.Location = New System.Drawing.Point(485, 34)
        Me.cmbACode2ID.LockedEdit = True
        Me.cmbACode2ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode2ID.Name = "cmbACode2ID"
        Me.cmbACode2ID.PreventEnterBeep = True
        Me.cmbACode2ID.RowHeadersVisible = True
        Me.cmbACode2ID.SelectedIndex = -1
        Me.cmbACode2ID.SelectedValue = ""
        Me.cmbACode2ID.Size = New System.Drawing.Size(84, 20)
        Me.cmbACode2ID.SQLSearchID = Nothing
        Me.cmbACode2ID.SQLTableName = Nothing
        Me.cmbACode2ID.SQLValueMember = Nothing
        Me.cmbACode2ID.TabIndex = 25
        '
        'JS_Label29
        '
        Me.JS_Label29.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label29.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label29.ForeColor = System.Drawing.Color.White
        Me.JS_Label29.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label29.GradientRightToLeft = False
        Me.JS_Label29.Location = New System.Drawing.Point(399, 34)
        Me.JS_Label29.Name = "JS_Label29"
        Me.JS_Label29.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label29.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label29.TabIndex = 24
        Me.JS_Label29.Text = "Mã phân tích 2:"
        Me.JS_Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label29.UseGradient = False
        '
        'cmbACode1ID
        '
        Me.cmbACode1ID.BackColor = System.Drawing.SystemColors.Window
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
        Me.cmbACode1ID.Location = New System.Drawing.Point(485, 12)
        Me.cmbACode1ID.LockedEdit = True
        Me.cmbACode1ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode1ID.Name = "cmbACode1ID"
        Me.cmbACode1ID.PreventEnterBeep = True
        Me.cmbACode1ID.RowHeadersVisible = True
        Me.cmbACode1ID.SelectedIndex = -1
        Me.cmbACode1ID.SelectedValue = ""
        Me.cmbACode1ID.Size = New System.Drawing.Size(84, 20)
        Me.cmbACode1ID.SQLSearchID = Nothing
        Me.cmbACode1ID.SQLTableName = Nothing
        Me.cmbACode1ID.SQLValueMember = Nothing
        Me.cmbACode1ID.TabIndex = 23
        '
        'JS_Label30
        '
        Me.JS_Label30.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label30.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label30.ForeColor = System.Drawing.Color.White
        Me.JS_Label30.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label30.GradientRightToLeft = False
        Me.JS_Label30.Location = New System.Drawing.Point(399, 12)
        Me.JS_Label30.Name = "JS_Label30"
        Me.JS_Label30.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label30.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label30.TabIndex = 22
        Me.JS_Label30.Text = "Mã phân tích 1:"
        Me.JS_Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label30.UseGradient = False
        '
        'txtBarcode
        '
        Me.txtBarcode.BackColor = System.Drawing.SystemColors.Window
        Me.txtBarcode.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBarcode.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtBarcode.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBarcode.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBarcode.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBarcode.Border.Class = "TextBoxBorder"
        Me.txtBarcode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBarcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBarcode.Enabled = False
        Me.txtBarcode.FocusHighlightEnabled = True
        Me.txtBarcode.IsASCII = True
        Me.txtBarcode.Location = New System.Drawing.Point(485, 122)
        Me.txtBarcode.LockedEdit = False
        Me.txtBarcode.MaxLength = 50
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.PreventEnterBeep = True
        Me.txtBarcode.Size = New System.Drawing.Size(201, 20)
        Me.txtBarcode.TabIndex = 11
        '
        'JS_Label22
        '
        Me.JS_Label22.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.ForeColor = System.Drawing.Color.White
        Me.JS_Label22.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label22.GradientRightToLeft = False
        Me.JS_Label22.Location = New System.Drawing.Point(399, 122)
        Me.JS_Label22.Name = "JS_Label22"
        Me.JS_Label22.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label22.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.TabIndex = 10
        Me.JS_Label22.Text = "Mã Barcode:"
        Me.JS_Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label22.UseGradient = False
        '
        'chkIsLocked
        '
        Me.chkIsLocked.AutoSize = True
        Me.chkIsLocked.ForeColor = System.Drawing.Color.Red
        Me.chkIsLocked.Location = New System.Drawing.Point(576, 101)
        Me.chkIsLocked.LockedEdit = True
        Me.chkIsLocked.Name = "chkIsLocked"
        Me.chkIsLocked.Size = New System.Drawing.Size(101, 18)
        Me.chkIsLocked.TabIndex = 36
        Me.chkIsLocked.TabStop = False
        Me.chkIsLocked.Text = "Ngưng sử dụng"
        Me.chkIsLocked.UseVisualStyleBackColor = True
        '
        'cmbMadeInID
        '
        Me.cmbMadeInID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMadeInID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbMadeInID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbMadeInID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbMadeInID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbMadeInID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbMadeInID.Border.Class = "TextBoxBorder"
        Me.cmbMadeInID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbMadeInID.Cached = Nothing
        Me.cmbMadeInID.CacheID = Nothing
        Me.cmbMadeInID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbMadeInID.ColumnHeadersVisible = True
        Me.cmbMadeInID.ColumnShow = CType(2, Byte)
        Me.cmbMadeInID.FillterVisible = False
        Me.cmbMadeInID.FocusHighlightEnabled = True
        Me.cmbMadeInID.iAllow = CType(0, Byte)
        Me.cmbMadeInID.iOption = CType(0, Byte)
        Me.cmbMadeInID.IsASCII = True
        Me.cmbMadeInID.IsEmbed = False
        Me.cmbMadeInID.IsUseSP = False
        Me.cmbMadeInID.Location = New System.Drawing.Point(306, 100)
        Me.cmbMadeInID.LockedEdit = True
        Me.cmbMadeInID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbMadeInID.Name = "cmbMadeInID"
        Me.cmbMadeInID.PreventEnterBeep = True
        Me.cmbMadeInID.RowHeadersVisible = True
        Me.cmbMadeInID.SelectedIndex = -1
        Me.cmbMadeInID.SelectedValue = ""
        Me.cmbMadeInID.Size = New System.Drawing.Size(84, 20)
        Me.cmbMadeInID.SQLSearchID = Nothing
        Me.cmbMadeInID.SQLTableName = Nothing
        Me.cmbMadeInID.SQLValueMember = Nothing
        Me.cmbMadeInID.TabIndex = 21
        '
        'JS_Label14
        '
        Me.JS_Label14.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.ForeColor = System.Drawing.Color.White
        Me.JS_Label14.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label14.GradientRightToLeft = False
        Me.JS_Label14.Location = New System.Drawing.Point(220, 100)
        Me.JS_Label14.Name = "JS_Label14"
        Me.JS_Label14.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label14.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.TabIndex = 20
        Me.JS_Label14.Text = "Xuất xứ:"
        Me.JS_Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label14.UseGradient = False
        '
        'cmbManuID
        '
        Me.cmbManuID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbManuID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbManuID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbManuID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbManuID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbManuID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbManuID.Border.Class = "TextBoxBorder"
        Me.cmbManuID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbManuID.Cached = Nothing
        Me.cmbManuID.CacheID = Nothing
        Me.cmbManuID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbManuID.ColumnHeadersVisible = True
        Me.cmbManuID.ColumnShow = CType(2, Byte)
        Me.cmbManuID.FillterVisible = False
        Me.cmbManuID.FocusHighlightEnabled = True
        Me.cmbManuID.iAllow = CType(0, Byte)
        Me.cmbManuID.iOption = CType(0, Byte)
        Me.cmbManuID.IsASCII = True
        Me.cmbManuID.IsEmbed = False
        Me.cmbManuID.IsUseSP = False
        Me.cmbManuID.Location = New System.Drawing.Point(306, 78)
        Me.cmbManuID.LockedEdit = True
        Me.cmbManuID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbManuID.Name = "cmbManuID"
        Me.cmbManuID.PreventEnterBeep = True
        Me.cmbManuID.RowHeadersVisible = True
        Me.cmbManuID.SelectedIndex = -1
        Me.cmbManuID.SelectedValue = ""
        Me.cmbManuID.Size = New System.Drawing.Size(84, 20)
        Me.cmbManuID.SQLSearchID = Nothing
        Me.cmbManuID.SQLTableName = Nothing
        Me.cmbManuID.SQLValueMember = Nothing
        Me.cmbManuID.TabIndex = 19
        '
        'JS_Label12
        '
        Me.JS_Label12.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.ForeColor = System.Drawing.Color.White
        Me.JS_Label12.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label12.GradientRightToLeft = False
        Me.JS_Label12.Location = New System.Drawing.Point(220, 78)
        Me.JS_Label12.Name = "JS_Label12"
        Me.JS_Label12.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label12.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.TabIndex = 18
        Me.JS_Label12.Text = "Nhà sản xuất:"
        Me.JS_Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label12.UseGradient = False
        '
        'cmbSeriesID
        '
        Me.cmbSeriesID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSeriesID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSeriesID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbSeriesID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSeriesID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSeriesID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSeriesID.Border.Class = "TextBoxBorder"
        Me.cmbSeriesID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbSeriesID.Cached = Nothing
        Me.cmbSeriesID.CacheID = Nothing
        Me.cmbSeriesID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbSeriesID.ColumnHeadersVisible = True
        Me.cmbSeriesID.ColumnShow = CType(2, Byte)
        Me.cmbSeriesID.FillterVisible = False
        Me.cmbSeriesID.FocusHighlightEnabled = True
        Me.cmbSeriesID.iAllow = CType(0, Byte)
        Me.cmbSeriesID.iOption = CType(0, Byte)
        Me.cmbSeriesID.IsASCII = True
        Me.cmbSeriesID.IsEmbed = False
        Me.cmbSeriesID.IsUseSP = False
        Me.cmbSeriesID.Location = New System.Drawing.Point(306, 56)
        Me.cmbSeriesID.LockedEdit = True
        Me.cmbSeriesID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbSeriesID.Name = "cmbSeriesID"
        Me.cmbSeriesID.PreventEnterBeep = True
        Me.cmbSeriesID.RowHeadersVisible = True
        Me.cmbSeriesID.SelectedIndex = -1
        Me.cmbSeriesID.SelectedValue = ""
        Me.cmbSeriesID.Size = New System.Drawing.Size(84, 20)
        Me.cmbSeriesID.SQLSearchID = Nothing
        Me.cmbSeriesID.SQLTableName = Nothing
        Me.cmbSeriesID.SQLValueMember = Nothing
        Me.cmbSeriesID.TabIndex = 17
        '
        'JS_Label13
        '
        Me.JS_Label13.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.ForeColor = System.Drawing.Color.White
        Me.JS_Label13.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label13.GradientRightToLeft = False
        Me.JS_Label13.Location = New System.Drawing.Point(220, 56)
        Me.JS_Label13.Name = "JS_Label13"
        Me.JS_Label13.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label13.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.TabIndex = 16
        Me.JS_Label13.Text = "Dòng hàng:"
        Me.JS_Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label13.UseGradient = False
        '
        'cmbBrandID
        '
        Me.cmbBrandID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBrandID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBrandID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbBrandID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBrandID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBrandID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBrandID.Border.Class = "TextBoxBorder"
        Me.cmbBrandID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbBrandID.Cached = Nothing
        Me.cmbBrandID.CacheID = Nothing
        Me.cmbBrandID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbBrandID.ColumnHeadersVisible = True
        Me.cmbBrandID.ColumnShow = CType(2, Byte)
        Me.cmbBrandID.FillterVisible = False
        Me.cmbBrandID.FocusHighlightEnabled = True
        Me.cmbBrandID.iAllow = CType(0, Byte)
        Me.cmbBrandID.iOption = CType(0, Byte)
        Me.cmbBrandID.IsASCII = True
        Me.cmbBrandID.IsEmbed = False
        Me.cmbBrandID.IsUseSP = False
        Me.cmbBrandID.Location = New System.Drawing.Point(306, 34)
        Me.cmbBrandID.LockedEdit = True
        Me.cmbBrandID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBrandID.Name = "cmbBrandID"
        Me.cmbBrandID.PreventEnterBeep = True
        Me.cmbBrandID.RowHeadersVisible = True
        Me.cmbBrandID.SelectedIndex = -1
        Me.cmbBrandID.SelectedValue = ""
        Me.cmbBrandID.Size = New System.Drawing.Size(84, 20)
        Me.cmbBrandID.SQLSearchID = Nothing
        Me.cmbBrandID.SQLTableName = Nothing
        Me.cmbBrandID.SQLValueMember = Nothing
        Me.cmbBrandID.TabIndex = 15
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(220, 34)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 14
        Me.JS_Label10.Text = "Nhãn hiệu:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        '
        'cmbCateID
        '
        Me.cmbCateID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCateID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCateID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbCateID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCateID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCateID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCateID.Border.Class = "TextBoxBorder"
        Me.cmbCateID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbCateID.Cached = Nothing
        Me.cmbCateID.CacheID = Nothing
        Me.cmbCateID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbCateID.ColumnHeadersVisible = True
        Me.cmbCateID.ColumnShow = CType(2, Byte)
        Me.cmbCateID.FillterVisible = False
        Me.cmbCateID.FocusHighlightEnabled = True
        Me.cmbCateID.iAllow = CType(0, Byte)
        Me.cmbCateID.iOption = CType(0, Byte)
        Me.cmbCateID.IsASCII = True
        Me.cmbCateID.IsEmbed = False
        Me.cmbCateID.IsUseSP = False
        Me.cmbCateID.Location = New System.Drawing.Point(306, 12)
        Me.cmbCateID.LockedEdit = True
        Me.cmbCateID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbCateID.Name = "cmbCateID"
        Me.cmbCateID.PreventEnterBeep = True
        Me.cmbCateID.RowHeadersVisible = True
        Me.cmbCateID.SelectedIndex = -1
        Me.cmbCateID.SelectedValue = ""
        Me.cmbCateID.Size = New System.Drawing.Size(84, 20)
        Me.cmbCateID.SQLSearchID = Nothing
        Me.cmbCateID.SQLTableName = Nothing
        Me.cmbCateID.SQLValueMember = Nothing
        Me.cmbCateID.TabIndex = 13
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(220, 12)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 12
        Me.JS_Label11.Text = "Ngành hàng:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
        '
        'nudzRatio1
        '
        Me.nudzRatio1.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudzRatio1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudzRatio1.FocusColor = System.Drawing.Color.Yellow
        Me.nudzRatio1.Location = New System.Drawing.Point(113, 100)
        Me.nudzRatio1.LockedEdit = True
        Me.nudzRatio1.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudzRatio1.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudzRatio1.Name = "nudzRatio1"
        Me.nudzRatio1.Size = New System.Drawing.Size(100, 20)
        Me.nudzRatio1.TabIndex = 9
        Me.nudzRatio1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudzRatio1.ThousandsSeparator = True
        '
        'JS_Label18
        '
        Me.JS_Label18.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.ForeColor = System.Drawing.Color.White
        Me.JS_Label18.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label18.GradientRightToLeft = False
        Me.JS_Label18.Location = New System.Drawing.Point(12, 100)
        Me.JS_Label18.Name = "JS_Label18"
        Me.JS_Label18.Size = New System.Drawing.Size(98, 20)
        Me.JS_Label18.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.TabIndex = 8
        Me.JS_Label18.Text = "Hệ số giá thành:"
        Me.JS_Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label18.UseGradient = False
        '
        'nudiFLevel
        '
        Me.nudiFLevel.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiFLevel.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiFLevel.FocusColor = System.Drawing.Color.Yellow
        Me.nudiFLevel.Location = New System.Drawing.Point(113, 78)
        Me.nudiFLevel.LockedEdit = True
        Me.nudiFLevel.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudiFLevel.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiFLevel.Name = "nudiFLevel"
        Me.nudiFLevel.Size = New System.Drawing.Size(100, 20)
        Me.nudiFLevel.TabIndex = 7
        Me.nudiFLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiFLevel.ThousandsSeparator = True
        '
        'JS_Label19
        '
        Me.JS_Label19.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.ForeColor = System.Drawing.Color.White
        Me.JS_Label19.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label19.GradientRightToLeft = False
        Me.JS_Label19.Location = New System.Drawing.Point(12, 78)
        Me.JS_Label19.Name = "JS_Label19"
        Me.JS_Label19.Size = New System.Drawing.Size(98, 20)
        Me.JS_Label19.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.TabIndex = 6
        Me.JS_Label19.Text = "Bậc thành phẩm:"
        Me.JS_Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label19.UseGradient = False
        '
        'nudExcPer
        '
        Me.nudExcPer.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudExcPer.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudExcPer.FocusColor = System.Drawing.Color.Yellow
        Me.nudExcPer.Location = New System.Drawing.Point(113, 56)
        Me.nudExcPer.LockedEdit = True
        Me.nudExcPer.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudExcPer.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudExcPer.Name = "nudExcPer"
        Me.nudExcPer.Size = New System.Drawing.Size(100, 20)
        Me.nudExcPer.TabIndex = 5
        Me.nudExcPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudExcPer.ThousandsSeparator = True
        '
        'JS_Label17
        '
        Me.JS_Label17.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.ForeColor = System.Drawing.Color.White
        Me.JS_Label17.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label17.GradientRightToLeft = False
        Me.JS_Label17.Location = New System.Drawing.Point(12, 56)
        Me.JS_Label17.Name = "JS_Label17"
        Me.JS_Label17.Size = New System.Drawing.Size(98, 20)
        Me.JS_Label17.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.TabIndex = 4
        Me.JS_Label17.Text = "% thuế tiêu thụ đb:"
        Me.JS_Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label17.UseGradient = False
        '
        'nudImpPer
        '
        Me.nudImpPer.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudImpPer.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudImpPer.FocusColor = System.Drawing.Color.Yellow
        Me.nudImpPer.Location = New System.Drawing.Point(113, 34)
        Me.nudImpPer.LockedEdit = True
        Me.nudImpPer.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudImpPer.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudImpPer.Name = "nudImpPer"
        Me.nudImpPer.Size = New System.Drawing.Size(100, 20)
        Me.nudImpPer.TabIndex = 3
        Me.nudImpPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudImpPer.ThousandsSeparator = True
        '
        'JS_Label16
        '
        Me.JS_Label16.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.ForeColor = System.Drawing.Color.White
        Me.JS_Label16.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label16.GradientRightToLeft = False
        Me.JS_Label16.Location = New System.Drawing.Point(12, 34)
        Me.JS_Label16.Name = "JS_Label16"
        Me.JS_Label16.Size = New System.Drawing.Size(98, 20)
        Me.JS_Label16.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.TabIndex = 2
        Me.JS_Label16.Text = "% thuế nhập khẩu:"
        Me.JS_Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label16.UseGradient = False
        '
        'chkIsSize
        '
        Me.chkIsSize.AutoSize = True
        Me.chkIsSize.Location = New System.Drawing.Point(576, 79)
        Me.chkIsSize.LockedEdit = True
        Me.chkIsSize.Name = "chkIsSize"
        Me.chkIsSize.Size = New System.Drawing.Size(87, 18)
        Me.chkIsSize.TabIndex = 35
        Me.chkIsSize.TabStop = False
        Me.chkIsSize.Text = "Quản lý Size"
        Me.chkIsSize.UseVisualStyleBackColor = True
        '
        'chkIsLot
        '
        Me.chkIsLot.AutoSize = True
        Me.chkIsLot.Location = New System.Drawing.Point(576, 57)
        Me.chkIsLot.LockedEdit = True
        Me.chkIsLot.Name = "chkIsLot"
        Me.chkIsLot.Size = New System.Drawing.Size(78, 18)
        Me.chkIsLot.TabIndex = 34
        Me.chkIsLot.TabStop = False
        Me.chkIsLot.Text = "Quản lý Lô"
        Me.chkIsLot.UseVisualStyleBackColor = True
        '
        'chkIsColor
        '
        Me.chkIsColor.AutoSize = True
        Me.chkIsColor.Location = New System.Drawing.Point(576, 35)
        Me.chkIsColor.LockedEdit = True
        Me.chkIsColor.Name = "chkIsColor"
        Me.chkIsColor.Size = New System.Drawing.Size(86, 18)
        Me.chkIsColor.TabIndex = 33
        Me.chkIsColor.TabStop = False
        Me.chkIsColor.Text = "Quản lý màu"
        Me.chkIsColor.UseVisualStyleBackColor = True
        '
        'chkIsSeri
        '
        Me.chkIsSeri.AutoSize = True
        Me.chkIsSeri.Location = New System.Drawing.Point(576, 13)
        Me.chkIsSeri.LockedEdit = True
        Me.chkIsSeri.Name = "chkIsSeri"
        Me.chkIsSeri.Size = New System.Drawing.Size(106, 18)
        Me.chkIsSeri.TabIndex = 32
        Me.chkIsSeri.TabStop = False
        Me.chkIsSeri.Text = "Quản lý Seri/Imei"
        Me.chkIsSeri.UseVisualStyleBackColor = True
        '
        'cmbInvMetd
        '
        Me.cmbInvMetd.BackColor = System.Drawing.SystemColors.Window
        Me.cmbInvMetd.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvMetd.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbInvMetd.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvMetd.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvMetd.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvMetd.Border.Class = "TextBoxBorder"
        Me.cmbInvMetd.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbInvMetd.Cached = Nothing
        Me.cmbInvMetd.CacheID = Nothing
        Me.cmbInvMetd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbInvMetd.ColumnHeadersVisible = True
        Me.cmbInvMetd.ColumnShow = CType(2, Byte)
        Me.cmbInvMetd.FillterVisible = False
        Me.cmbInvMetd.FocusHighlightEnabled = True
        Me.cmbInvMetd.iAllow = CType(0, Byte)
        Me.cmbInvMetd.iOption = CType(0, Byte)
        Me.cmbInvMetd.IsASCII = True
        Me.cmbInvMetd.IsEmbed = False
        Me.cmbInvMetd.IsUseSP = False
        Me.cmbInvMetd.Location = New System.Drawing.Point(113, 12)
        Me.cmbInvMetd.LockedEdit = True
        Me.cmbInvMetd.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbInvMetd.Name = "cmbInvMetd"
        Me.cmbInvMetd.PreventEnterBeep = True
        Me.cmbInvMetd.RowHeadersVisible = True
        Me.cmbInvMetd.SelectedIndex = -1
        Me.cmbInvMetd.SelectedValue = ""
        Me.cmbInvMetd.Size = New System.Drawing.Size(100, 20)
        Me.cmbInvMetd.SQLSearchID = Nothing
        Me.cmbInvMetd.SQLTableName = Nothing
        Me.cmbInvMetd.SQLValueMember = Nothing
        Me.cmbInvMetd.TabIndex = 1
        '
        'JS_Label15
        '
        Me.JS_Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label15.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.ForeColor = System.Drawing.Color.White
        Me.JS_Label15.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label15.GradientRightToLeft = False
        Me.JS_Label15.Location = New System.Drawing.Point(12, 12)
        Me.JS_Label15.Name = "JS_Label15"
        Me.JS_Label15.Size = New System.Drawing.Size(98, 20)
        Me.JS_Label15.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.TabIndex = 0
        Me.JS_Label15.Text = "PP tính giá tồn kho:"
        Me.JS_Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label15.UseGradient = False
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "Thông tin khác"
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.Controls.Add(Me.dgvPro)
        Me.SuperTabControlPanel4.Controls.Add(Me.Label4)
        Me.SuperTabControlPanel4.Controls.Add(Me.JS_Panel3)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(697, 199)
        Me.SuperTabControlPanel4.TabIndex = 0
        Me.SuperTabControlPanel4.TabItem = Me.tabPro
        '
        'dgvPro
        '
        Me.dgvPro.AllowUserToAddRows = False
        Me.dgvPro.AllowUserToDeleteRows = False
        DataGridViewCellStyle59.BackColor = System.Drawing.Color.Linen
        Me.dgvPro.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle59
        Me.dgvPro.AutoColumnsName = True
    End Sub

End Class
