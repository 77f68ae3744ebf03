Partial Class RM_frmSellingItem
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.SuperTooltip1.SetSuperTooltip(Me.JS_Label2, New DevComponents.DotNetBar.SuperTooltipInfo("", "", "Mã cấu hình là mã quy định những dữ liệu mặc định để nhập liệu cho nhanh, chính xác --> Phải chọn đúng mã cấu hình", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007, False, False, New System.Drawing.Size(0, 0)))
        Me.JS_Label2.TabIndex = 17
        Me.JS_Label2.Text = "Ca b.hàng:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'chkIsLocked
        '
        Me.chkIsLocked.AutoSize = True
        Me.chkIsLocked.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsLocked.Enabled = False
        Me.chkIsLocked.Location = New System.Drawing.Point(598, 55)
        Me.chkIsLocked.LockedEdit = False
        Me.chkIsLocked.Name = "chkIsLocked"
        Me.chkIsLocked.Size = New System.Drawing.Size(66, 18)
        Me.chkIsLocked.TabIndex = 19
        Me.chkIsLocked.TabStop = False
        Me.chkIsLocked.Text = "Đã khóa"
        Me.chkIsLocked.UseVisualStyleBackColor = True
        '
        'cmbVATAcctID
        '
        Me.cmbVATAcctID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbVATAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbVATAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATAcctID.Border.Class = "TextBoxBorder"
        Me.cmbVATAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbVATAcctID.Cached = Nothing
        Me.cmbVATAcctID.CacheID = Nothing
        Me.cmbVATAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbVATAcctID.ColumnHeadersVisible = True
        Me.cmbVATAcctID.ColumnShow = CType(2, Byte)
        Me.cmbVATAcctID.FillterVisible = False
        Me.cmbVATAcctID.FocusHighlightEnabled = True
        Me.cmbVATAcctID.iAllow = CType(0, Byte)
        Me.cmbVATAcctID.iOption = CType(0, Byte)
        Me.cmbVATAcctID.IsASCII = True
        Me.cmbVATAcctID.IsEmbed = False
        Me.cmbVATAcctID.IsUseSP = False
        Me.cmbVATAcctID.Location = New System.Drawing.Point(325, 54)
        Me.cmbVATAcctID.LockedEdit = True
        Me.cmbVATAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbVATAcctID.Name = "cmbVATAcctID"
        Me.cmbVATAcctID.PreventEnterBeep = True
        Me.cmbVATAcctID.RowHeadersVisible = True
        Me.cmbVATAcctID.SelectedIndex = -1
        Me.cmbVATAcctID.SelectedValue = ""
        Me.cmbVATAcctID.Size = New System.Drawing.Size(93, 20)
        Me.cmbVATAcctID.SQLSearchID = Nothing
        Me.cmbVATAcctID.SQLTableName = Nothing
        Me.cmbVATAcctID.SQLValueMember = Nothing
        Me.cmbVATAcctID.TabIndex = 16
        '
        'JS_Label36
        '
        Me.JS_Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label36.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label36.ForeColor = System.Drawing.Color.White
        Me.JS_Label36.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label36.GradientRightToLeft = False
        Me.JS_Label36.Location = New System.Drawing.Point(243, 54)
        Me.JS_Label36.Name = "JS_Label36"
        Me.JS_Label36.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label36.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label36.TabIndex = 15
        Me.JS_Label36.Text = "T.K thuế GTGT:"
        Me.JS_Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label36.UseGradient = False
        '
        'cmbDebtAcctID
        '
        Me.cmbDebtAcctID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbDebtAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDebtAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbDebtAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDebtAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDebtAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDebtAcctID.Border.Class = "TextBoxBorder"
        Me.cmbDebtAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbDebtAcctID.Cached = Nothing
        Me.cmbDebtAcctID.CacheID = Nothing
        Me.cmbDebtAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbDebtAcctID.ColumnHeadersVisible = True
        Me.cmbDebtAcctID.ColumnShow = CType(2, Byte)
        Me.cmbDebtAcctID.FillterVisible = False
        Me.cmbDebtAcctID.FocusHighlightEnabled = True
        Me.cmbDebtAcctID.iAllow = CType(0, Byte)
        Me.cmbDebtAcctID.iOption = CType(0, Byte)
        Me.cmbDebtAcctID.IsASCII = True
        Me.cmbDebtAcctID.IsEmbed = False
        Me.cmbDebtAcctID.IsUseSP = False
        Me.cmbDebtAcctID.Location = New System.Drawing.Point(325, 32)
        Me.cmbDebtAcctID.LockedEdit = True
        Me.cmbDebtAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbDebtAcctID.Name = "cmbDebtAcctID"
        Me.cmbDebtAcctID.PreventEnterBeep = True
        Me.cmbDebtAcctID.RowHeadersVisible = True
        Me.cmbDebtAcctID.SelectedIndex = -1
        Me.cmbDebtAcctID.SelectedValue = ""
        Me.cmbDebtAcctID.Size = New System.Drawing.Size(93, 20)
        Me.cmbDebtAcctID.SQLSearchID = Nothing
        Me.cmbDebtAcctID.SQLTableName = Nothing
        Me.cmbDebtAcctID.SQLValueMember = Nothing
        Me.cmbDebtAcctID.TabIndex = 10
        '
        'JS_Label35
        '
        Me.JS_Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label35.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label35.ForeColor = System.Drawing.Color.White
        Me.JS_Label35.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label35.GradientRightToLeft = False
        Me.JS_Label35.Location = New System.Drawing.Point(243, 32)
        Me.JS_Label35.Name = "JS_Label35"
        Me.JS_Label35.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label35.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label35.TabIndex = 9
        Me.JS_Label35.Text = "T.K công nợ:"
        Me.JS_Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label35.UseGradient = False
        '
        'JS_Label46
        '
        Me.JS_Label46.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label46.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label46.ForeColor = System.Drawing.Color.White
        Me.JS_Label46.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label46.GradientRightToLeft = False
        Me.JS_Label46.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label46.Name = "JS_Label46"
        Me.JS_Label46.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label46.StartColor = System.Drawing.Color.SteelBlue
        Me.SuperTooltip1.SetSuperTooltip(Me.JS_Label46, New DevComponents.DotNetBar.SuperTooltipInfo("", "", "Mã khách hàng xuất hóa đơn và ghi nhận công nợ." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Lưu ý: Công nợ ghi nhận" & _
                    " cho mã xuất hóa đơn, không ghi nhận cho mã giao dịch (nếu 2 mã này khác nhau)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007, False, False, New System.Drawing.Size(0, 0)))
        Me.JS_Label46.TabIndex = 13
        Me.JS_Label46.Text = "Nhân viên BH:"
        Me.JS_Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label46.UseGradient = False
        '
        'cmbSalesmanID
        '
        Me.cmbSalesmanID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbSalesmanID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalesmanID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbSalesmanID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalesmanID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalesmanID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalesmanID.Border.Class = "TextBoxBorder"
        Me.cmbSalesmanID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbSalesmanID.Cached = Nothing
        Me.cmbSalesmanID.CacheID = Nothing
        Me.cmbSalesmanID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbSalesmanID.ColumnHeadersVisible = True
        Me.cmbSalesmanID.ColumnShow = CType(2, Byte)
        Me.cmbSalesmanID.FillterVisible = False
        Me.cmbSalesmanID.FocusHighlightEnabled = True
        Me.cmbSalesmanID.iAllow = CType(0, Byte)
        Me.cmbSalesmanID.iOption = CType(0, Byte)
        Me.cmbSalesmanID.IsASCII = True
        Me.cmbSalesmanID.IsEmbed = False
        Me.cmbSalesmanID.IsUseSP = False
        Me.cmbSalesmanID.Location = New System.Drawing.Point(115, 54)
        Me.cmbSalesmanID.LockedEdit = True
        Me.cmbSalesmanID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbSalesmanID.Name = "cmbSalesmanID"
        Me.cmbSalesmanID.PreventEnterBeep = True
        Me.cmbSalesmanID.RowHeadersVisible = True
        Me.cmbSalesmanID.SelectedIndex = -1
        Me.cmbSalesmanID.SelectedValue = ""
        Me.cmbSalesmanID.Size = New System.Drawing.Size(120, 20)
        Me.cmbSalesmanID.SQLSearchID = Nothing
        Me.cmbSalesmanID.SQLTableName = Nothing
        Me.cmbSalesmanID.SQLValueMember = Nothing
        Me.cmbSalesmanID.TabIndex = 14
        '
        'cmbProfileID
        '
        Me.cmbProfileID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbProfileID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbProfileID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbProfileID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbProfileID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbProfileID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbProfileID.Border.Class = "TextBoxBorder"
        Me.cmbProfileID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbProfileID.Cached = Nothing
        Me.cmbProfileID.CacheID = Nothing
        Me.cmbProfileID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbProfileID.ColumnHeadersVisible = True
        Me.cmbProfileID.ColumnShow = CType(2, Byte)
        Me.cmbProfileID.FillterVisible = False
        Me.cmbProfileID.FocusHighlightEnabled = True
        Me.cmbProfileID.iAllow = CType(0, Byte)
        Me.cmbProfileID.iOption = CType(0, Byte)
        Me.cmbProfileID.IsASCII = True
        Me.cmbProfileID.IsEmbed = False
        Me.cmbProfileID.IsUseSP = False
        Me.cmbProfileID.Location = New System.Drawing.Point(498, 32)
        Me.cmbProfileID.LockedEdit = True
        Me.cmbProfileID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbProfileID.Name = "cmbProfileID"
        Me.cmbProfileID.PreventEnterBeep = True
        Me.cmbProfileID.RowHeadersVisible = True
        Me.cmbProfileID.SelectedIndex = -1
        Me.cmbProfileID.SelectedValue = ""
        Me.cmbProfileID.Size = New System.Drawing.Size(88, 20)
        Me.cmbProfileID.SQLSearchID = Nothing
        Me.cmbProfileID.SQLTableName = Nothing
        Me.cmbProfileID.SQLValueMember = Nothing
        Me.cmbProfileID.TabIndex = 12
        '
        'JS_Label22
        '
        Me.JS_Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label22.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.ForeColor = System.Drawing.Color.White
        Me.JS_Label22.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label22.GradientRightToLeft = False
        Me.JS_Label22.Location = New System.Drawing.Point(426, 32)
        Me.JS_Label22.Name = "JS_Label22"
        Me.JS_Label22.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label22.StartColor = System.Drawing.Color.SteelBlue
        Me.SuperTooltip1.SetSuperTooltip(Me.JS_Label22, New DevComponents.DotNetBar.SuperTooltipInfo("", "", "Mã cấu hình là mã quy định những dữ liệu mặc định để nhập liệu cho nhanh, chính xác --> Phải chọn đúng mã cấu hình", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007, False, False, New System.Drawing.Size(0, 0)))
        Me.JS_Label22.TabIndex = 11
        Me.JS_Label22.Text = "Mã cấu hình:"
        Me.JS_Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label22.UseGradient = False
        '
        'cmbBranchID
        '
        Me.cmbBranchID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbBranchID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbBranchID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.Class = "TextBoxBorder"
        Me.cmbBranchID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbBranchID.Cached = Nothing
        Me.cmbBranchID.CacheID = Nothing
        Me.cmbBranchID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbBranchID.ColumnHeadersVisible = True
        Me.cmbBranchID.ColumnShow = CType(2, Byte)
        Me.cmbBranchID.FillterVisible = False
        Me.cmbBranchID.FocusHighlightEnabled = True
        Me.cmbBranchID.iAllow = CType(0, Byte)
        Me.cmbBranchID.iOption = CType(0, Byte)
        Me.cmbBranchID.IsASCII = True
        Me.cmbBranchID.IsEmbed = False
        Me.cmbBranchID.IsUseSP = False
        Me.cmbBranchID.Location = New System.Drawing.Point(498, 10)
        Me.cmbBranchID.LockedEdit = True
        Me.cmbBranchID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.PreventEnterBeep = True
        Me.cmbBranchID.RowHeadersVisible = True
        Me.cmbBranchID.SelectedIndex = -1
        Me.cmbBranchID.SelectedValue = ""
        Me.cmbBranchID.Size = New System.Drawing.Size(88, 20)
        Me.cmbBranchID.SQLSearchID = Nothing
        Me.cmbBranchID.SQLTableName = Nothing
        Me.cmbBranchID.SQLValueMember = Nothing
        Me.cmbBranchID.TabIndex = 6
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(426, 10)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 5
        Me.JS_Label8.Text = "Chi nhánh:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'txtMemoEG
        '
        Me.txtMemoEG.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtMemoEG.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMemoEG.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.Class = "TextBoxBorder"
        Me.txtMemoEG.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMemoEG.FocusHighlightEnabled = True
        Me.txtMemoEG.IsASCII = False
        Me.txtMemoEG.Location = New System.Drawing.Point(115, 98)
        Me.txtMemoEG.LockedEdit = True
        Me.txtMemoEG.MaxLength = 250
        Me.txtMemoEG.Name = "txtMemoEG"
        Me.txtMemoEG.PreventEnterBeep = True
        Me.txtMemoEG.Size = New System.Drawing.Size(549, 20)
        Me.txtMemoEG.TabIndex = 22
        '
        'cmbCusObjectID
        '
        Me.cmbCusObjectID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbCusObjectID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCusObjectID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbCusObjectID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCusObjectID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCusObjectID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCusObjectID.Border.Class = "TextBoxBorder"
        Me.cmbCusObjectID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbCusObjectID.Cached = Nothing
        Me.cmbCusObjectID.CacheID = Nothing
        Me.cmbCusObjectID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbCusObjectID.ColumnHeadersVisible = True
        Me.cmbCusObjectID.ColumnShow = CType(2, Byte)
        Me.cmbCusObjectID.FillterVisible = False
        Me.cmbCusObjectID.FocusHighlightEnabled = True
        Me.cmbCusObjectID.iAllow = CType(0, Byte)
        Me.cmbCusObjectID.iOption = CType(0, Byte)
        Me.cmbCusObjectID.IsASCII = True
        Me.cmbCusObjectID.IsEmbed = False
        Me.cmbCusObjectID.IsUseSP = False
        Me.cmbCusObjectID.Location = New System.Drawing.Point(115, 32)
        Me.cmbCusObjectID.LockedEdit = True
        Me.cmbCusObjectID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbCusObjectID.Name = "cmbCusObjectID"
        Me.cmbCusObjectID.PreventEnterBeep = True
        Me.cmbCusObjectID.RowHeadersVisible = True
        Me.cmbCusObjectID.SelectedIndex = -1
        Me.cmbCusObjectID.SelectedValue = ""
        Me.cmbCusObjectID.Size = New System.Drawing.Size(120, 20)
        Me.cmbCusObjectID.SQLSearchID = Nothing
        Me.cmbCusObjectID.SQLTableName = Nothing
        Me.cmbCusObjectID.SQLValueMember = Nothing
        Me.cmbCusObjectID.TabIndex = 8
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.SuperTooltip1.SetSuperTooltip(Me.JS_Label10, New DevComponents.DotNetBar.SuperTooltipInfo("", "", "Khách hàng giao dịch trực tiếp", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007, False, False, New System.Drawing.Size(0, 0)))
        Me.JS_Label10.TabIndex = 7
        Me.JS_Label10.Text = "Mã khách hàng:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        '
        'txtMemoVN
        '
        Me.txtMemoVN.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtMemoVN.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMemoVN.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.Class = "TextBoxBorder"
        Me.txtMemoVN.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMemoVN.FocusHighlightEnabled = True
        Me.txtMemoVN.IsASCII = False
        Me.txtMemoVN.Location = New System.Drawing.Point(115, 76)
        Me.txtMemoVN.LockedEdit = True
        Me.txtMemoVN.MaxLength = 250
        Me.txtMemoVN.Name = "txtMemoVN"
        Me.txtMemoVN.PreventEnterBeep = True
        Me.txtMemoVN.Size = New System.Drawing.Size(549, 20)
        Me.txtMemoVN.TabIndex = 21
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 20
        Me.JS_Label11.Text = "Diễn giải:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
        '
        'cldDocumentDate
        '
        '
        '
        '
        Me.cldDocumentDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDocumentDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDocumentDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldDocumentDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldDocumentDate.FocusHighlightEnabled = True
        Me.cldDocumentDate.Format = "Short"
        Me.cldDocumentDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDocumentDate.Location = New System.Drawing.Point(315, 10)
        Me.cldDocumentDate.LockedEdit = True
        Me.cldDocumentDate.Mask = "00/00/0000"
        Me.cldDocumentDate.Name = "cldDocumentDate"
        Me.cldDocumentDate.Size = New System.Drawing.Size(103, 20)
        Me.cldDocumentDate.TabIndex = 4
        Me.cldDocumentDate.Text = "18072013"
        Me.cldDocumentDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label12
        '
        Me.JS_Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label12.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.ForeColor = System.Drawing.Color.White
        Me.JS_Label12.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label12.GradientRightToLeft = False
        Me.JS_Label12.Location = New System.Drawing.Point(243, 10)
        Me.JS_Label12.Name = "JS_Label12"
        Me.JS_Label12.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label12.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.TabIndex = 3
        Me.JS_Label12.Text = "Ngày lập:"
        Me.JS_Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label12.UseGradient = False
        '
        'btnID
        '
        Me.btnID.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnID.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnID.Location = New System.Drawing.Point(217, 12)
        Me.btnID.LockedEdit = False
        Me.btnID.Name = "btnID"
        Me.btnID.Size = New System.Drawing.Size(16, 16)
        Me.btnID.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.btnID, New DevComponents.DotNetBar.SuperTooltipInfo("", "", "- Tạo số chứng từ nếu đang thêm mới" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Đổi số chứng từ nếu đang View", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007, False, False, New System.Drawing.Size(0, 0)))
        Me.btnID.TabIndex = 2
        Me.btnID.TabStop = False
        Me.btnID.Tag2 = Nothing
        Me.btnID.Text = "..."
        '
        'txtDocumentID
        '
        Me.txtDocumentID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtDocumentID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDocumentID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.Class = "TextBoxBorder"
        Me.txtDocumentID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDocumentID.FocusHighlightEnabled = True
        Me.txtDocumentID.IsASCII = True
        Me.txtDocumentID.Location = New System.Drawing.Point(115, 10)
        Me.txtDocumentID.LockedEdit = True
        Me.txtDocumentID.MaxLength = 15
        Me.txtDocumentID.Name = "txtDocumentID"
        Me.txtDocumentID.PreventEnterBeep = True
        Me.txtDocumentID.Size = New System.Drawing.Size(120, 20)
        Me.txtDocumentID.TabIndex = 1
        '
        'JS_Label13
        '
        Me.JS_Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label13.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.ForeColor = System.Drawing.Color.White
        Me.JS_Label13.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label13.GradientRightToLeft = False
        Me.JS_Label13.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label13.Name = "JS_Label13"
        Me.JS_Label13.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label13.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.TabIndex = 0
        Me.JS_Label13.Text = "Số phiếu b.hàng:"
        Me.JS_Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label13.UseGradient = False
        '
        'SuperTabItem6
        '
        Me.SuperTabItem6.AttachedControl = Me.SuperTabControlPanel6
        Me.SuperTabItem6.GlobalItem = False
        Me.SuperTabItem6.Name = "SuperTabItem6"
        Me.SuperTabItem6.Text = "Thông tin chứng từ"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.sptBarcode, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(989, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 670.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(355, 670)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'sptBarcode
        '
        '
        '
        '
        Me.sptBarcode.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.sptBarcode.ControlBox.MenuBox.Name = ""
        Me.sptBarcode.ControlBox.Name = ""
        Me.sptBarcode.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.sptBarcode.ControlBox.MenuBox, Me.sptBarcode.ControlBox.CloseBox})
        Me.sptBarcode.Controls.Add(Me.SuperTabControlPanel3)
        Me.sptBarcode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sptBarcode.Location = New System.Drawing.Point(3, 3)
        Me.sptBarcode.Name = "sptBarcode"
        Me.sptBarcode.ReorderTabsEnabled = True
        Me.sptBarcode.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptBarcode.SelectedTabIndex = 0
        Me.sptBarcode.Size = New System.Drawing.Size(349, 664)
        Me.sptBarcode.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptBarcode.TabIndex = 0
        Me.sptBarcode.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem3, Me.lblVIPRowID})
        Me.sptBarcode.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.sptBarcode.Text = "SuperTabControl2"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.JS_Panel1)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(349, 641)
        Me.SuperTabControlPanel3.TabIndex = 1
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.btnCash)
        Me.JS_Panel1.Controls.Add(Me.btnNew)
        Me.JS_Panel1.Controls.Add(Me.btnBill2)
        Me.JS_Panel1.Controls.Add(Me.btnMultiply)
        Me.JS_Panel1.Controls.Add(Me.btnBill1)
        Me.JS_Panel1.Controls.Add(Me.btnDot)
        Me.JS_Panel1.Controls.Add(Me.btnSave)
        Me.JS_Panel1.Controls.Add(Me.btnBack)
        Me.JS_Panel1.Controls.Add(Me.btnOK)
        Me.JS_Panel1.Controls.Add(Me.btnNumbad000)
        Me.JS_Panel1.Controls.Add(Me.btnNumbad00)
        Me.JS_Panel1.Controls.Add(Me.btnNumbad0)
        Me.JS_Panel1.Controls.Add(Me.btnNumbad3)
        Me.JS_Panel1.Controls.Add(Me.btnNumbad2)
        Me.JS_Panel1.Controls.Add(Me.btnNumbad1)
        Me.JS_Panel1.Controls.Add(Me.btnNumbad6)
        Me.JS_Panel1.Controls.Add(Me.btnNumbad5)
        Me.JS_Panel1.Controls.Add(Me.btnNumbad4)
        Me.JS_Panel1.Controls.Add(Me.btnNumbad9)
        Me.JS_Panel1.Controls.Add(Me.btnNumbad8)
        Me.JS_Panel1.Controls.Add(Me.btnNumbad7)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.txtItemSeri)
        Me.JS_Panel1.Controls.Add(Me.nudInvQty)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(349, 641)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'btnCash
        '
        Me.btnCash.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCash.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCash.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCash.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.btnCash.Image = My.Resources.Resources.USD
        Me.btnCash.Location = New System.Drawing.Point(234, 522)
        Me.btnCash.LockedEdit = True
        Me.btnCash.Name = "btnCash"
        Me.btnCash.Size = New System.Drawing.Size(103, 45)
        Me.btnCash.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCash.TabIndex = 22
        Me.btnCash.Tag2 = Nothing
        Me.btnCash.Text = "Thu tiền"
        '
        'btnNew
        '
        Me.btnNew.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNew.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnNew.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.btnNew.Image = My.Resources.Resources.Add
        Me.btnNew.Location = New System.Drawing.Point(12, 522)
        Me.btnNew.LockedEdit = True
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(103, 45)
        Me.btnNew.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnNew.TabIndex = 20
        Me.btnNew.Tag2 = Nothing
        Me.btnNew.Text = "Bill mới"
        '
        'btnBill2
        '
        Me.btnBill2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBill2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBill2.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnBill2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.btnBill2.Image = My.Resources.Resources.Print2
        Me.btnBill2.Location = New System.Drawing.Point(182, 585)
        Me.btnBill2.LockedEdit = False
        Me.btnBill2.Name = "btnBill2"
        Me.btnBill2.Size = New System.Drawing.Size(155, 45)
        Me.btnBill2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnBill2.TabIndex = 24
        Me.btnBill2.Tag2 = Nothing
        Me.btnBill2.Text = "Bill bán lẻ"
        '
        'btnMultiply
        '
        Me.btnMultiply.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnMultiply.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnMultiply.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.btnMultiply.Location = New System.Drawing.Point(219, 202)
        Me.btnMultiply.LockedEdit = True
        Me.btnMultiply.Name = "btnMultiply"
        Me.btnMultiply.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlQ)
        Me.btnMultiply.Size = New System.Drawing.Size(118, 45)
        Me.btnMultiply.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnMultiply.TabIndex = 11
        Me.btnMultiply.Tag2 = Nothing
        Me.btnMultiply.Text = "Số lượng"
        '
        'btnBill1
        '
        Me.btnBill1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBill1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBill1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnBill1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.btnBill1.Image = My.Resources.Resources.Print2
        Me.btnBill1.Location = New System.Drawing.Point(12, 585)
        Me.btnBill1.LockedEdit = False
        Me.btnBill1.Name = "btnBill1"
        Me.btnBill1.Size = New System.Drawing.Size(155, 45)
        Me.btnBill1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnBill1.TabIndex = 23
        Me.btnBill1.Tag2 = Nothing
        Me.btnBill1.Text = "Phiếu bán hàng"
        '
        'btnDot
        '
        Me.btnDot.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDot.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnDot.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.btnDot.Location = New System.Drawing.Point(219, 255)
        Me.btnDot.LockedEdit = True
        Me.btnDot.Name = "btnDot"
        Me.btnDot.Size = New System.Drawing.Size(55, 98)
        Me.btnDot.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnDot.TabIndex = 15
        Me.btnDot.Tag = "."
        Me.btnDot.Tag2 = Nothing
        Me.btnDot.Text = "." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Lẻ)"
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.btnSave.Image = My.Resources.Resources.Save
        Me.btnSave.Location = New System.Drawing.Point(125, 522)
        Me.btnSave.LockedEdit = True
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 45)
        Me.btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSave.TabIndex = 21
        Me.btnSave.Tag2 = Nothing

    End Sub

End Class
