Partial Public Class SI_frmSellingItemCZ
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.cmbPaymentID.Size = New System.Drawing.Size(50, 20)
        Me.cmbPaymentID.SQLSearchID = Nothing
        Me.cmbPaymentID.SQLTableName = ""
        Me.cmbPaymentID.SQLValueMember = Nothing
        Me.cmbPaymentID.TabIndex = 15
        Me.JS_Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 9
        Me.JS_Label11.Text = "Nguyên tệ:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
        Me.cmbOrglID.BackColor = System.Drawing.SystemColors.Window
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
        Me.cmbOrglID.Location = New System.Drawing.Point(102, 76)
        Me.cmbOrglID.LockedEdit = True
        Me.cmbOrglID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbOrglID.Name = "cmbOrglID"
        Me.cmbOrglID.PreventEnterBeep = True
        Me.cmbOrglID.RowHeadersVisible = True
        Me.cmbOrglID.SelectedIndex = -1
        Me.cmbOrglID.SelectedValue = ""
        Me.cmbOrglID.Size = New System.Drawing.Size(50, 20)
        Me.cmbOrglID.SQLSearchID = Nothing
        Me.cmbOrglID.SQLTableName = ""
        Me.cmbOrglID.SQLValueMember = Nothing
        Me.cmbOrglID.TabIndex = 10
        Me.JS_Label8.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(12, 120)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 14
        Me.JS_Label8.Text = "Điều khoản TT:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        Me.txtiStatusName.BackColor = System.Drawing.SystemColors.Window
        Me.txtiStatusName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiStatusName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtiStatusName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiStatusName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiStatusName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiStatusName.Border.Class = "TextBoxBorder"
        Me.txtiStatusName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtiStatusName.Enabled = False
        Me.txtiStatusName.FocusHighlightEnabled = True
        Me.txtiStatusName.IsASCII = True
        Me.txtiStatusName.Location = New System.Drawing.Point(155, 32)
        Me.txtiStatusName.LockedEdit = False
        Me.txtiStatusName.Name = "txtiStatusName"
        Me.txtiStatusName.PreventEnterBeep = True
        Me.txtiStatusName.Size = New System.Drawing.Size(112, 20)
        Me.txtiStatusName.TabIndex = 5
        Me.JS_Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 3
        Me.JS_Label5.Text = "Tình trạng PBH:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'tabCommon
        '
        Me.tabCommon.AttachedControl = Me.SuperTabControlPanel4
        Me.tabCommon.GlobalItem = False
        Me.tabCommon.Name = "tabCommon"
        Me.tabCommon.Text = "3.Thông tin chung"
        '
        'SuperTabControlPanel6
        '
        Me.SuperTabControlPanel6.Controls.Add(Me.JS_Panel4)
        Me.SuperTabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel6.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel6.Name = "SuperTabControlPanel6"
        Me.SuperTabControlPanel6.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel6.Size = New System.Drawing.Size(1002, 160)
        Me.SuperTabControlPanel6.TabIndex = 0
        Me.SuperTabControlPanel6.TabItem = Me.tabOther
        '
        'JS_Panel4
        '
        Me.JS_Panel4.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel4.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel4.Controls.Add(Me.cldDebtDate)
        Me.JS_Panel4.Controls.Add(Me.JS_Label45)
        Me.JS_Panel4.Controls.Add(Me.chkIsLocked)
        Me.JS_Panel4.Controls.Add(Me.chkIsFixedCost)
        Me.JS_Panel4.Controls.Add(Me.chkIsVATCost)
        Me.JS_Panel4.Controls.Add(Me.chkIsNoneVAT)
        Me.JS_Panel4.Controls.Add(Me.chkIsHadSV)
        Me.JS_Panel4.Controls.Add(Me.cmbACode5ID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label40)
        Me.JS_Panel4.Controls.Add(Me.cmbACode4ID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label41)
        Me.JS_Panel4.Controls.Add(Me.cmbACode3ID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label42)
        Me.JS_Panel4.Controls.Add(Me.cmbACode2ID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label43)
        Me.JS_Panel4.Controls.Add(Me.cmbACode1ID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label44)
        Me.JS_Panel4.Controls.Add(Me.cmbCostID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label39)
        Me.JS_Panel4.Controls.Add(Me.cmbJobID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label37)
        Me.JS_Panel4.Controls.Add(Me.cmbVATCostAcctID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label38)
        Me.JS_Panel4.Controls.Add(Me.cmbVATAcctID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label36)
        Me.JS_Panel4.Controls.Add(Me.cmbDebtAcctID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label35)
        Me.JS_Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel4.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel4.Name = "JS_Panel4"
        Me.JS_Panel4.Size = New System.Drawing.Size(992, 150)
        Me.JS_Panel4.TabIndex = 0
        Me.JS_Panel4.Value = 0
        '
        'cldDebtDate
        '
        Me.cldDebtDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDebtDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDebtDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDebtDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDebtDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDebtDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDebtDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldDebtDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldDebtDate.FocusHighlightEnabled = True
        Me.cldDebtDate.Format = "Short"
        Me.cldDebtDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDebtDate.Location = New System.Drawing.Point(271, 120)
        Me.cldDebtDate.LockedEdit = True
        Me.cldDebtDate.Mask = "00/00/0000"
        Me.cldDebtDate.Name = "cldDebtDate"
        Me.cldDebtDate.Size = New System.Drawing.Size(100, 20)
        Me.cldDebtDate.TabIndex = 21
        Me.cldDebtDate.Text = "18072013"
        Me.cldDebtDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label45
        '
        Me.JS_Label45.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label45.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label45.ForeColor = System.Drawing.Color.White
        Me.JS_Label45.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label45.GradientRightToLeft = False
        Me.JS_Label45.Location = New System.Drawing.Point(12, 120)
        Me.JS_Label45.Name = "JS_Label45"
        Me.JS_Label45.Size = New System.Drawing.Size(251, 20)
        Me.JS_Label45.StartColor = System.Drawing.Color.SteelBlue
        SuperTooltip1.SetSuperTooltip(Me.JS_Label45, New DevComponents.DotNetBar.SuperTooltipInfo("", "", "Là ngày tính thời hạn thanh toán công nợ theo chứng từ: Công nợ đến hạn, quá hạn" & _
                ", dự báo công nợ, hạn chiết khấu,...", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow, False, False, New System.Drawing.Size(0, 0)))
        Me.JS_Label45.TabIndex = 10
        Me.JS_Label45.Text = "Ngày nhận nợ (ngày bắt đầu tính hạn thanh toán):"
        Me.JS_Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label45.UseGradient = False
        '
        'chkIsLocked
        '
        Me.chkIsLocked.AutoSize = True
        Me.chkIsLocked.Enabled = False
        Me.chkIsLocked.Location = New System.Drawing.Point(485, 99)
        Me.chkIsLocked.LockedEdit = False
        Me.chkIsLocked.Name = "chkIsLocked"
        Me.chkIsLocked.Size = New System.Drawing.Size(113, 18)
        Me.chkIsLocked.TabIndex = 26
        Me.chkIsLocked.TabStop = False
        Me.chkIsLocked.Text = "Đã khóa chứng từ"
        Me.chkIsLocked.UseVisualStyleBackColor = True
        '
        'chkIsFixedCost
        '
        Me.chkIsFixedCost.AutoSize = True
        Me.chkIsFixedCost.Location = New System.Drawing.Point(485, 77)
        Me.chkIsFixedCost.LockedEdit = True
        Me.chkIsFixedCost.Name = "chkIsFixedCost"
        Me.chkIsFixedCost.Size = New System.Drawing.Size(100, 18)
        Me.chkIsFixedCost.TabIndex = 25
        Me.chkIsFixedCost.TabStop = False
        Me.chkIsFixedCost.Text = "Cố định giá vốn"
        Me.chkIsFixedCost.UseVisualStyleBackColor = True
        '
        'chkIsVATCost
        '
        Me.chkIsVATCost.AutoSize = True
        Me.chkIsVATCost.Location = New System.Drawing.Point(485, 55)
        Me.chkIsVATCost.LockedEdit = True
        Me.chkIsVATCost.Name = "chkIsVATCost"
        Me.chkIsVATCost.Size = New System.Drawing.Size(185, 18)
        Me.chkIsVATCost.TabIndex = 24
        Me.chkIsVATCost.TabStop = False
        Me.chkIsVATCost.Text = "Hạch toán thuế GTGT vào chi phí"
        Me.chkIsVATCost.UseVisualStyleBackColor = True
        '
        'chkIsNoneVAT
        '
        Me.chkIsNoneVAT.AutoSize = True
        Me.chkIsNoneVAT.Enabled = False
        Me.chkIsNoneVAT.Location = New System.Drawing.Point(485, 33)
        Me.chkIsNoneVAT.LockedEdit = True
        Me.chkIsNoneVAT.Name = "chkIsNoneVAT"
        Me.chkIsNoneVAT.Size = New System.Drawing.Size(163, 18)
        Me.chkIsNoneVAT.TabIndex = 23
        Me.chkIsNoneVAT.TabStop = False
        Me.chkIsNoneVAT.Text = "Không hạch toán thuế GTGT"
        Me.chkIsNoneVAT.UseVisualStyleBackColor = True
        '
        'chkIsHadSV
        '
        Me.chkIsHadSV.AutoSize = True
        Me.chkIsHadSV.Enabled = False
        Me.chkIsHadSV.Location = New System.Drawing.Point(485, 11)
        Me.chkIsHadSV.LockedEdit = False
        Me.chkIsHadSV.Name = "chkIsHadSV"
        Me.chkIsHadSV.Size = New System.Drawing.Size(138, 18)
        Me.chkIsHadSV.TabIndex = 22
        Me.chkIsHadSV.TabStop = False
        Me.chkIsHadSV.Text = "Đã xuất hóa đơn GTGT"
        Me.chkIsHadSV.UseVisualStyleBackColor = True
        '
        'cmbACode5ID
        '
        Me.cmbACode5ID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbACode5ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode5ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode5ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode5ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode5ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode5ID.Border.Class = "TextBoxBorder"
        Me.cmbACode5ID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbACode5ID.Cached = Nothing
        Me.cmbACode5ID.CacheID = Nothing
        Me.cmbACode5ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbACode5ID.ColumnHeadersVisible = True
        Me.cmbACode5ID.ColumnShow = CType(2, Byte)
        Me.cmbACode5ID.FillterVisible = False
        Me.cmbACode5ID.FocusHighlightEnabled = True
        Me.cmbACode5ID.iAllow = CType(0, Byte)
        Me.cmbACode5ID.iOption = CType(0, Byte)
        Me.cmbACode5ID.IsASCII = True
        Me.cmbACode5ID.IsEmbed = False
        Me.cmbACode5ID.IsUseSP = False
        Me.cmbACode5ID.Location = New System.Drawing.Point(374, 98)
        Me.cmbACode5ID.LockedEdit = True
        Me.cmbACode5ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode5ID.Name = "cmbACode5ID"
        Me.cmbACode5ID.PreventEnterBeep = True
        Me.cmbACode5ID.RowHeadersVisible = True
        Me.cmbACode5ID.SelectedIndex = -1
        Me.cmbACode5ID.SelectedValue = ""
        Me.cmbACode5ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode5ID.SQLSearchID = Nothing
        Me.cmbACode5ID.SQLTableName = ""
        Me.cmbACode5ID.SQLValueMember = Nothing
        Me.cmbACode5ID.TabIndex = 20
        '
        'JS_Label40
        '
        Me.JS_Label40.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label40.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label40.ForeColor = System.Drawing.Color.White
        Me.JS_Label40.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label40.GradientRightToLeft = False
        Me.JS_Label40.Location = New System.Drawing.Point(271, 98)
        Me.JS_Label40.Name = "JS_Label40"
        Me.JS_Label40.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label40.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label40.TabIndex = 19
        Me.JS_Label40.Text = "Mã phân tích 5:"
        Me.JS_Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label40.UseGradient = False
        '
        'cmbACode4ID
        '
        Me.cmbACode4ID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbACode4ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode4ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode4ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode4ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode4ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode4ID.Border.Class = "TextBoxBorder"
        Me.cmbACode4ID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbACode4ID.Cached = Nothing
        Me.cmbACode4ID.CacheID = Nothing
        Me.cmbACode4ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbACode4ID.ColumnHeadersVisible = True
        Me.cmbACode4ID.ColumnShow = CType(2, Byte)
        Me.cmbACode4ID.FillterVisible = False
        Me.cmbACode4ID.FocusHighlightEnabled = True
        Me.cmbACode4ID.iAllow = CType(0, Byte)
        Me.cmbACode4ID.iOption = CType(0, Byte)
        Me.cmbACode4ID.IsASCII = True
        Me.cmbACode4ID.IsEmbed = False
        Me.cmbACode4ID.IsUseSP = False
        Me.cmbACode4ID.Location = New System.Drawing.Point(374, 76)
        Me.cmbACode4ID.LockedEdit = True
        Me.cmbACode4ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode4ID.Name = "cmbACode4ID"
        Me.cmbACode4ID.PreventEnterBeep = True
        Me.cmbACode4ID.RowHeadersVisible = True
        Me.cmbACode4ID.SelectedIndex = -1
        Me.cmbACode4ID.SelectedValue = ""
        Me.cmbACode4ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode4ID.SQLSearchID = Nothing
        Me.cmbACode4ID.SQLTableName = ""
        Me.cmbACode4ID.SQLValueMember = Nothing
        Me.cmbACode4ID.TabIndex = 18
        '
        'JS_Label41
        '
        Me.JS_Label41.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label41.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label41.ForeColor = System.Drawing.Color.White
        Me.JS_Label41.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label41.GradientRightToLeft = False
        Me.JS_Label41.Location = New System.Drawing.Point(271, 76)
        Me.JS_Label41.Name = "JS_Label41"
        Me.JS_Label41.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label41.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label41.TabIndex = 17
        Me.JS_Label41.Text = "Mã phân tích 4:"
        Me.JS_Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label41.UseGradient = False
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
        Me.cmbACode3ID.Location = New System.Drawing.Point(374, 54)
        Me.cmbACode3ID.LockedEdit = True
        Me.cmbACode3ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode3ID.Name = "cmbACode3ID"
        Me.cmbACode3ID.PreventEnterBeep = True
        Me.cmbACode3ID.RowHeadersVisible = True
        Me.cmbACode3ID.SelectedIndex = -1
        Me.cmbACode3ID.SelectedValue = ""
        Me.cmbACode3ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode3ID.SQLSearchID = Nothing
        Me.cmbACode3ID.SQLTableName = ""
        Me.cmbACode3ID.SQLValueMember = Nothing
        Me.cmbACode3ID.TabIndex = 16
        '
        'JS_Label42
        '
        Me.JS_Label42.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label42.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label42.ForeColor = System.Drawing.Color.White
        Me.JS_Label42.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label42.GradientRightToLeft = False
        Me.JS_Label42.Location = New System.Drawing.Point(271, 54)
        Me.JS_Label42.Name = "JS_Label42"
        Me.JS_Label42.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label42.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label42.TabIndex = 15
        Me.JS_Label42.Text = "Mã phân tích 3:"
        Me.JS_Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label42.UseGradient = False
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
        Me.cmbACode2ID.Location = New System.Drawing.Point(374, 32)
        Me.cmbACode2ID.LockedEdit = True
        Me.cmbACode2ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode2ID.Name = "cmbACode2ID"
        Me.cmbACode2ID.PreventEnterBeep = True
        Me.cmbACode2ID.RowHeadersVisible = True
        Me.cmbACode2ID.SelectedIndex = -1
        Me.cmbACode2ID.SelectedValue = ""
        Me.cmbACode2ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode2ID.SQLSearchID = Nothing
        Me.cmbACode2ID.SQLTableName = ""
        Me.cmbACode2ID.SQLValueMember = Nothing
        Me.cmbACode2ID.TabIndex = 14
        '
        'JS_Label43
        '
        Me.JS_Label43.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label43.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label43.ForeColor = System.Drawing.Color.White
        Me.JS_Label43.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label43.GradientRightToLeft = False
        Me.JS_Label43.Location = New System.Drawing.Point(271, 32)
        Me.JS_Label43.Name = "JS_Label43"
        Me.JS_Label43.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label43.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label43.TabIndex = 13
        Me.JS_Label43.Text = "Mã phân tích 2:"
        Me.JS_Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label43.UseGradient = False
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
        Me.cmbACode1ID.Location = New System.Drawing.Point(374, 10)
        Me.cmbACode1ID.LockedEdit = True
        Me.cmbACode1ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode1ID.Name = "cmbACode1ID"
        Me.cmbACode1ID.PreventEnterBeep = True
        Me.cmbACode1ID.RowHeadersVisible = True
        Me.cmbACode1ID.SelectedIndex = -1
        Me.cmbACode1ID.SelectedValue = ""
        Me.cmbACode1ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode1ID.SQLSearchID = Nothing
        Me.cmbACode1ID.SQLTableName = ""
        Me.cmbACode1ID.SQLValueMember = Nothing
        Me.cmbACode1ID.TabIndex = 12
        '
        'JS_Label44
        '
        Me.JS_Label44.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label44.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label44.ForeColor = System.Drawing.Color.White
        Me.JS_Label44.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label44.GradientRightToLeft = False
        Me.JS_Label44.Location = New System.Drawing.Point(271, 10)
        Me.JS_Label44.Name = "JS_Label44"
        Me.JS_Label44.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label44.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label44.TabIndex = 11
        Me.JS_Label44.Text = "Mã phân tích 1:"
        Me.JS_Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label44.UseGradient = False
        '
        'cmbCostID
        '
        Me.cmbCostID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCostID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCostID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbCostID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCostID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCostID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCostID.Border.Class = "TextBoxBorder"
        Me.cmbCostID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbCostID.Cached = Nothing
        Me.cmbCostID.CacheID = Nothing
        Me.cmbCostID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbCostID.ColumnHeadersVisible = True
        Me.cmbCostID.ColumnShow = CType(2, Byte)
        Me.cmbCostID.FillterVisible = False
        Me.cmbCostID.FocusHighlightEnabled = True
        Me.cmbCostID.iAllow = CType(0, Byte)
        Me.cmbCostID.iOption = CType(0, Byte)
        Me.cmbCostID.IsASCII = True
        Me.cmbCostID.IsEmbed = False
        Me.cmbCostID.IsUseSP = False
        Me.cmbCostID.Location = New System.Drawing.Point(163, 98)
        Me.cmbCostID.LockedEdit = True
        Me.cmbCostID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbCostID.Name = "cmbCostID"
        Me.cmbCostID.PreventEnterBeep = True
        Me.cmbCostID.RowHeadersVisible = True
        Me.cmbCostID.SelectedIndex = -1
        Me.cmbCostID.SelectedValue = ""
        Me.cmbCostID.Size = New System.Drawing.Size(100, 20)
        Me.cmbCostID.SQLSearchID = Nothing
        Me.cmbCostID.SQLTableName = ""
        Me.cmbCostID.SQLValueMember = Nothing
        Me.cmbCostID.TabIndex = 9
        '
        'JS_Label39
        '
        Me.JS_Label39.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label39.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label39.ForeColor = System.Drawing.Color.White
        Me.JS_Label39.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label39.GradientRightToLeft = False
        Me.JS_Label39.Location = New System.Drawing.Point(12, 98)
        Me.JS_Label39.Name = "JS_Label39"
        Me.JS_Label39.Size = New System.Drawing.Size(148, 20)
        Me.JS_Label39.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label39.TabIndex = 8
        Me.JS_Label39.Text = "Khoản mục phí:"
        Me.JS_Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label39.UseGradient = False
        '
        'cmbJobID
        '
        Me.cmbJobID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbJobID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbJobID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobID.Border.Class = "TextBoxBorder"
        Me.cmbJobID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbJobID.Cached = Nothing
        Me.cmbJobID.CacheID = Nothing
        Me.cmbJobID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbJobID.ColumnHeadersVisible = True
        Me.cmbJobID.ColumnShow = CType(2, Byte)
        Me.cmbJobID.FillterVisible = False
        Me.cmbJobID.FocusHighlightEnabled = True
        Me.cmbJobID.iAllow = CType(0, Byte)
        Me.cmbJobID.iOption = CType(0, Byte)
        Me.cmbJobID.IsASCII = True
        Me.cmbJobID.IsEmbed = False
        Me.cmbJobID.IsUseSP = False
        Me.cmbJobID.Location = New System.Drawing.Point(163, 76)
        Me.cmbJobID.LockedEdit = True
        Me.cmbJobID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbJobID.Name = "cmbJobID"
        Me.cmbJobID.PreventEnterBeep = True
        Me.cmbJobID.RowHeadersVisible = True
        Me.cmbJobID.SelectedIndex = -1
        Me.cmbJobID.SelectedValue = ""
        Me.cmbJobID.Size = New System.Drawing.Size(100, 20)
        Me.cmbJobID.SQLSearchID = Nothing
        Me.cmbJobID.SQLTableName = ""
        Me.cmbJobID.SQLValueMember = Nothing
        Me.cmbJobID.TabIndex = 7
        '
        'JS_Label37
        '
        Me.JS_Label37.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label37.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label37.ForeColor = System.Drawing.Color.White
        Me.JS_Label37.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label37.GradientRightToLeft = False
        Me.JS_Label37.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label37.Name = "JS_Label37"
        Me.JS_Label37.Size = New System.Drawing.Size(148, 20)
        Me.JS_Label37.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label37.TabIndex = 6
        Me.JS_Label37.Text = "Trung tâm chi phí:"
        Me.JS_Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label37.UseGradient = False
        '
        'cmbVATCostAcctID
        '
        Me.cmbVATCostAcctID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbVATCostAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATCostAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbVATCostAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATCostAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATCostAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATCostAcctID.Border.Class = "TextBoxBorder"
        Me.cmbVATCostAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbVATCostAcctID.Cached = Nothing
        Me.cmbVATCostAcctID.CacheID = Nothing
        Me.cmbVATCostAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbVATCostAcctID.ColumnHeadersVisible = True
        Me.cmbVATCostAcctID.ColumnShow = CType(2, Byte)
        Me.cmbVATCostAcctID.FillterVisible = False
        Me.cmbVATCostAcctID.FocusHighlightEnabled = True
        Me.cmbVATCostAcctID.iAllow = CType(0, Byte)
        Me.cmbVATCostAcctID.iOption = CType(0, Byte)
        Me.cmbVATCostAcctID.IsASCII = True
        Me.cmbVATCostAcctID.IsEmbed = False
        Me.cmbVATCostAcctID.IsUseSP = False
        Me.cmbVATCostAcctID.Location = New System.Drawing.Point(163, 54)
        Me.cmbVATCostAcctID.LockedEdit = True
        Me.cmbVATCostAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbVATCostAcctID.Name = "cmbVATCostAcctID"
        Me.cmbVATCostAcctID.PreventEnterBeep = True
        Me.cmbVATCostAcctID.RowHeadersVisible = True
        Me.cmbVATCostAcctID.SelectedIndex = -1
        Me.cmbVATCostAcctID.SelectedValue = ""
        Me.cmbVATCostAcctID.Size = New System.Drawing.Size(100, 20)
        Me.cmbVATCostAcctID.SQLSearchID = Nothing
        Me.cmbVATCostAcctID.SQLTableName = ""
        Me.cmbVATCostAcctID.SQLValueMember = Nothing
        Me.cmbVATCostAcctID.TabIndex = 5
        '
        'JS_Label38
        '
        Me.JS_Label38.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label38.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label38.ForeColor = System.Drawing.Color.White
        Me.JS_Label38.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label38.GradientRightToLeft = False
        Me.JS_Label38.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label38.Name = "JS_Label38"
        Me.JS_Label38.Size = New System.Drawing.Size(148, 20)
        Me.JS_Label38.StartColor = System.Drawing.Color.SteelBlue
        SuperTooltip1.SetSuperTooltip(Me.JS_Label38, New DevComponents.DotNetBar.SuperTooltipInfo("", "", "Hạch toán khoản thuế đầu ra vào chi phí, do xuất hóa đơn nhưng lại không tính vào" & _
                " công nợ phải thu khách hàng", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow, False, False, New System.Drawing.Size(0, 0)))
        Me.JS_Label38.TabIndex = 4
        Me.JS_Label38.Text = "Ttài khoản chi phí thuế GTGT:"
        Me.JS_Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label38.UseGradient = False
        '
        'cmbVATAcctID
        '
        Me.cmbVATAcctID.BackColor = System.Drawing.SystemColors.Window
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
        Me.cmbVATAcctID.Location = New System.Drawing.Point(163, 32)
        Me.cmbVATAcctID.LockedEdit = True
        Me.cmbVATAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbVATAcctID.Name = "cmbVATAcctID"
        Me.cmbVATAcctID.PreventEnterBeep = True
        Me.cmbVATAcctID.RowHeadersVisible = True
        Me.cmbVATAcctID.SelectedIndex = -1
        Me.cmbVATAcctID.SelectedValue = ""
        Me.cmbVATAcctID.Size = New System.Drawing.Size(100, 20)
        Me.cmbVATAcctID.SQLSearchID = Nothing
        Me.cmbVATAcctID.SQLTableName = ""
        Me.cmbVATAcctID.SQLValueMember = Nothing
        Me.cmbVATAcctID.TabIndex = 3
        '
        'JS_Label36
        '
        Me.JS_Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label36.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label36.ForeColor = System.Drawing.Color.White
        Me.JS_Label36.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label36.GradientRightToLeft = False
        Me.JS_Label36.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label36.Name = "JS_Label36"
    End Sub

End Class
