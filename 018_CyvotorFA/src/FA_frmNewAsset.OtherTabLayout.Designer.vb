Imports Cyvotor.Libs
Imports Cyvotor.ALL
Imports System.Data.SqlClient
Imports System.Data.SqlDbType

Partial Public Class FA_frmNewAsset
    Inherits JS_Form

#Region "Begin FormID"
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()

        Me.JS_Panel4.Controls.Add(Me.cmbTAXImpAcctID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label38)
        Me.JS_Panel4.Controls.Add(Me.cmbVATAcctID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label36)
        Me.JS_Panel4.Controls.Add(Me.cmbDebtAcctID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label35)
        Me.JS_Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel4.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel4.Name = "JS_Panel4"
        Me.JS_Panel4.Size = New System.Drawing.Size(992, 173)
        Me.JS_Panel4.TabIndex = 0
        JS_Panel4.Value = 0
        '
        'chkIsNoneVAT
        '
        Me.chkIsNoneVAT.AutoSize = True
        Me.chkIsNoneVAT.Enabled = False
        Me.chkIsNoneVAT.Location = New System.Drawing.Point(485, 55)
        Me.chkIsNoneVAT.LockedEdit = True
        Me.chkIsNoneVAT.Name = "chkIsNoneVAT"
        Me.chkIsNoneVAT.Size = New System.Drawing.Size(163, 18)
        Me.chkIsNoneVAT.TabIndex = 29
        Me.chkIsNoneVAT.TabStop = False
        Me.chkIsNoneVAT.Text = "Không hạch toán thuế GTGT"
        Me.chkIsNoneVAT.UseVisualStyleBackColor = True
        '
        'cmbExciseAcctID
        '
        Me.cmbExciseAcctID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbExciseAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbExciseAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbExciseAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbExciseAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbExciseAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbExciseAcctID.Border.Class = "TextBoxBorder"
        Me.cmbExciseAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbExciseAcctID.Cached = Nothing
        Me.cmbExciseAcctID.CacheID = Nothing
        Me.cmbExciseAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbExciseAcctID.ColumnHeadersVisible = True
        Me.cmbExciseAcctID.ColumnShow = CType(2, Byte)
        Me.cmbExciseAcctID.FillterVisible = False
        Me.cmbExciseAcctID.FocusHighlightEnabled = True
        Me.cmbExciseAcctID.iAllow = CType(0, Byte)
        Me.cmbExciseAcctID.iOption = CType(0, Byte)
        Me.cmbExciseAcctID.IsASCII = True
        Me.cmbExciseAcctID.IsEmbed = False
        Me.cmbExciseAcctID.IsUseSP = False
        Me.cmbExciseAcctID.Location = New System.Drawing.Point(163, 98)
        Me.cmbExciseAcctID.LockedEdit = True
        Me.cmbExciseAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbExciseAcctID.Name = "cmbExciseAcctID"
        Me.cmbExciseAcctID.PreventEnterBeep = True
        Me.cmbExciseAcctID.RowHeadersVisible = True
        Me.cmbExciseAcctID.SelectedIndex = -1
        Me.cmbExciseAcctID.SelectedValue = ""
        Me.cmbExciseAcctID.Size = New System.Drawing.Size(100, 20)
        Me.cmbExciseAcctID.SQLSearchID = Nothing
        Me.cmbExciseAcctID.SQLTableName = ""
        Me.cmbExciseAcctID.SQLValueMember = Nothing
        Me.cmbExciseAcctID.TabIndex = 9
        '
        'JS_Label32
        '
        Me.JS_Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label32.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label32.ForeColor = System.Drawing.Color.White
        Me.JS_Label32.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label32.GradientRightToLeft = False
        Me.JS_Label32.Location = New System.Drawing.Point(12, 98)
        Me.JS_Label32.Name = "JS_Label32"
        Me.JS_Label32.Size = New System.Drawing.Size(148, 20)
        Me.JS_Label32.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label32.TabIndex = 8
        Me.JS_Label32.Text = "Tài khoản thuế TTĐB:"
        Me.JS_Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label32.UseGradient = False
        '
        'cmbVATImpAcctID
        '
        Me.cmbVATImpAcctID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbVATImpAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATImpAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbVATImpAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATImpAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATImpAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATImpAcctID.Border.Class = "TextBoxBorder"
        Me.cmbVATImpAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbVATImpAcctID.Cached = Nothing
        Me.cmbVATImpAcctID.CacheID = Nothing
        Me.cmbVATImpAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbVATImpAcctID.ColumnHeadersVisible = True
        Me.cmbVATImpAcctID.ColumnShow = CType(2, Byte)
        Me.cmbVATImpAcctID.FillterVisible = False
        Me.cmbVATImpAcctID.FocusHighlightEnabled = True
        Me.cmbVATImpAcctID.iAllow = CType(0, Byte)
        Me.cmbVATImpAcctID.iOption = CType(0, Byte)
        Me.cmbVATImpAcctID.IsASCII = True
        Me.cmbVATImpAcctID.IsEmbed = False
        Me.cmbVATImpAcctID.IsUseSP = False
        Me.cmbVATImpAcctID.Location = New System.Drawing.Point(163, 76)
        Me.cmbVATImpAcctID.LockedEdit = True
        Me.cmbVATImpAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbVATImpAcctID.Name = "cmbVATImpAcctID"
        Me.cmbVATImpAcctID.PreventEnterBeep = True
        Me.cmbVATImpAcctID.RowHeadersVisible = True
        Me.cmbVATImpAcctID.SelectedIndex = -1
        Me.cmbVATImpAcctID.SelectedValue = ""
        Me.cmbVATImpAcctID.Size = New System.Drawing.Size(100, 20)
        Me.cmbVATImpAcctID.SQLSearchID = Nothing
        Me.cmbVATImpAcctID.SQLTableName = ""
        Me.cmbVATImpAcctID.SQLValueMember = Nothing
        Me.cmbVATImpAcctID.TabIndex = 7
        '
        'JS_Label33
        '
        Me.JS_Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label33.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label33.ForeColor = System.Drawing.Color.White
        Me.JS_Label33.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label33.GradientRightToLeft = False
        Me.JS_Label33.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label33.Name = "JS_Label33"
        Me.JS_Label33.Size = New System.Drawing.Size(148, 20)
        Me.JS_Label33.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label33.TabIndex = 6
        Me.JS_Label33.Text = "Tài khoản thuế GTGT NK:"
        Me.JS_Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label33.UseGradient = False
        '
        'cldDebtDate
        '
        '
        '
        '
        Me.cldDebtDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDebtDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDebtDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDebtDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDebtDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDebtDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDebtDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldDebtDate.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludeLiterals
        Me.cldDebtDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldDebtDate.FocusHighlightEnabled = True
        Me.cldDebtDate.Format = "Short"
        Me.cldDebtDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDebtDate.Location = New System.Drawing.Point(739, 120)
        Me.cldDebtDate.LockedEdit = True
        Me.cldDebtDate.Mask = "00/00/0000"
        Me.cldDebtDate.Name = "cldDebtDate"
        Me.cldDebtDate.Size = New System.Drawing.Size(80, 20)
        Me.cldDebtDate.TabIndex = 28
        Me.cldDebtDate.Text = "18072013"
        Me.cldDebtDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.cldDebtDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludeLiterals
        Me.cldDebtDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label45
        '
        Me.JS_Label45.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label45.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label45.ForeColor = System.Drawing.Color.White
        Me.JS_Label45.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label45.GradientRightToLeft = False
        Me.JS_Label45.Location = New System.Drawing.Point(485, 120)
        Me.JS_Label45.Name = "JS_Label45"
        Me.JS_Label45.Size = New System.Drawing.Size(251, 20)
        Me.JS_Label45.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label45.TabIndex = 27
        Me.JS_Label45.Text = "Ngày nhận nợ (ngày bắt đầu tính hạn thanh toán):"
        Me.JS_Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label45.UseGradient = False
        '
        'chkIsLocked
        '
        Me.chkIsLocked.AutoSize = True
        Me.chkIsLocked.Enabled = False
        Me.chkIsLocked.Location = New System.Drawing.Point(485, 77)
        Me.chkIsLocked.LockedEdit = False
        Me.chkIsLocked.Name = "chkIsLocked"
        Me.chkIsLocked.Size = New System.Drawing.Size(113, 18)
        Me.chkIsLocked.TabIndex = 26
        Me.chkIsLocked.TabStop = False
        Me.chkIsLocked.Text = "Đã khóa chứng từ"
        Me.chkIsLocked.UseVisualStyleBackColor = True
        '
        'chkIsImport
        '
        Me.chkIsImport.AutoSize = True
        Me.chkIsImport.Location = New System.Drawing.Point(485, 11)
        Me.chkIsImport.LockedEdit = True
        Me.chkIsImport.Name = "chkIsImport"
        Me.chkIsImport.Size = New System.Drawing.Size(104, 18)
        Me.chkIsImport.TabIndex = 24
        Me.chkIsImport.TabStop = False
        Me.chkIsImport.Text = "Hàng nhập khẩu"
        Me.chkIsImport.UseVisualStyleBackColor = True
        '
        'chkIsHadVP
        '
        Me.chkIsHadVP.AutoSize = True
        Me.chkIsHadVP.Enabled = False
        Me.chkIsHadVP.Location = New System.Drawing.Point(485, 33)
        Me.chkIsHadVP.LockedEdit = False
        Me.chkIsHadVP.Name = "chkIsHadVP"
        Me.chkIsHadVP.Size = New System.Drawing.Size(129, 18)
        Me.chkIsHadVP.TabIndex = 25
        Me.chkIsHadVP.TabStop = False
        Me.chkIsHadVP.Text = "Đã có hóa đơn GTGT"
        Me.chkIsHadVP.UseVisualStyleBackColor = True
        '
        'cmbACode5ID
        '
        Me.cmbACode5ID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.cmbACode5ID.Location = New System.Drawing.Point(375, 120)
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
        Me.cmbACode5ID.TabIndex = 23
        '
        'JS_Label40
        '
        Me.JS_Label40.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label40.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label40.ForeColor = System.Drawing.Color.White
        Me.JS_Label40.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label40.GradientRightToLeft = False
        Me.JS_Label40.Location = New System.Drawing.Point(272, 120)
        Me.JS_Label40.Name = "JS_Label40"
        Me.JS_Label40.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label40.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label40.TabIndex = 22
        Me.JS_Label40.Text = "Mã phân tích 5:"
        Me.JS_Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label40.UseGradient = False
        '
        'cmbACode4ID
        '
        Me.cmbACode4ID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.cmbACode4ID.Location = New System.Drawing.Point(375, 98)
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
        Me.cmbACode4ID.TabIndex = 21
        '
        'JS_Label41
        '
        Me.JS_Label41.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label41.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label41.ForeColor = System.Drawing.Color.White
        Me.JS_Label41.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label41.GradientRightToLeft = False
        Me.JS_Label41.Location = New System.Drawing.Point(272, 98)
        Me.JS_Label41.Name = "JS_Label41"
        Me.JS_Label41.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label41.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label41.TabIndex = 20
        Me.JS_Label41.Text = "Mã phân tích 4:"
        Me.JS_Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label41.UseGradient = False
        '
        'cmbACode3ID
        '
        Me.cmbACode3ID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.cmbACode3ID.Location = New System.Drawing.Point(375, 76)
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
        Me.cmbACode3ID.TabIndex = 19
        '
        'JS_Label42
        '
        Me.JS_Label42.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label42.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label42.ForeColor = System.Drawing.Color.White
        Me.JS_Label42.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label42.GradientRightToLeft = False
        Me.JS_Label42.Location = New System.Drawing.Point(272, 76)
        Me.JS_Label42.Name = "JS_Label42"
        Me.JS_Label42.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label42.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label42.TabIndex = 18
        Me.JS_Label42.Text = "Mã phân tích 3:"
        Me.JS_Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label42.UseGradient = False
        '
        'cmbACode2ID
        '
        Me.cmbACode2ID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.cmbACode2ID.Location = New System.Drawing.Point(375, 54)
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
        Me.cmbACode2ID.TabIndex = 17
        '
        'JS_Label43
        '
        Me.JS_Label43.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label43.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label43.ForeColor = System.Drawing.Color.White
        Me.JS_Label43.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label43.GradientRightToLeft = False
        Me.JS_Label43.Location = New System.Drawing.Point(272, 54)
        Me.JS_Label43.Name = "JS_Label43"
        Me.JS_Label43.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label43.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label43.TabIndex = 16
        Me.JS_Label43.Text = "Mã phân tích 2:"
        Me.JS_Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label43.UseGradient = False
        '
        'cmbACode1ID
        '
        Me.cmbACode1ID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.cmbACode1ID.Location = New System.Drawing.Point(375, 32)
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
        Me.cmbACode1ID.TabIndex = 15
        '
        'JS_Label44
        '
        Me.JS_Label44.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label44.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label44.ForeColor = System.Drawing.Color.White
        Me.JS_Label44.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label44.GradientRightToLeft = False
        Me.JS_Label44.Location = New System.Drawing.Point(272, 32)
        Me.JS_Label44.Name = "JS_Label44"
        Me.JS_Label44.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label44.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label44.TabIndex = 14
        Me.JS_Label44.Text = "Mã phân tích 1:"
        Me.JS_Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label44.UseGradient = False
        '
        'cmbCostID
        '
        Me.cmbCostID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.cmbCostID.Location = New System.Drawing.Point(375, 10)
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
        Me.cmbCostID.TabIndex = 13
        '
        'JS_Label39
        '
        Me.JS_Label39.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label39.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label39.ForeColor = System.Drawing.Color.White
        Me.JS_Label39.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label39.GradientRightToLeft = False
        Me.JS_Label39.Location = New System.Drawing.Point(272, 10)
        Me.JS_Label39.Name = "JS_Label39"
        Me.JS_Label39.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label39.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label39.TabIndex = 12
        Me.JS_Label39.Text = "Khoản mục phí:"
        Me.JS_Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label39.UseGradient = False
        '
        'cmbJobID
        '
        Me.cmbJobID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.cmbJobID.Location = New System.Drawing.Point(163, 120)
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
        Me.cmbJobID.TabIndex = 11
        '
        'JS_Label37
        '
        Me.JS_Label37.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label37.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label37.ForeColor = System.Drawing.Color.White
        Me.JS_Label37.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label37.GradientRightToLeft = False
        Me.JS_Label37.Location = New System.Drawing.Point(12, 120)
        Me.JS_Label37.Name = "JS_Label37"
        Me.JS_Label37.Size = New System.Drawing.Size(148, 20)
        Me.JS_Label37.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label37.TabIndex = 10
        Me.JS_Label37.Text = "Trung tâm chi phí:"
        Me.JS_Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label37.UseGradient = False
        '
        'cmbTAXImpAcctID
        '
        Me.cmbTAXImpAcctID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbTAXImpAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTAXImpAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbTAXImpAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTAXImpAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTAXImpAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTAXImpAcctID.Border.Class = "TextBoxBorder"
        Me.cmbTAXImpAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbTAXImpAcctID.Cached = Nothing
        Me.cmbTAXImpAcctID.CacheID = Nothing
        Me.cmbTAXImpAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbTAXImpAcctID.ColumnHeadersVisible = True
        Me.cmbTAXImpAcctID.ColumnShow = CType(2, Byte)
        Me.cmbTAXImpAcctID.FillterVisible = False
        Me.cmbTAXImpAcctID.FocusHighlightEnabled = True
        Me.cmbTAXImpAcctID.iAllow = CType(0, Byte)
        Me.cmbTAXImpAcctID.iOption = CType(0, Byte)
        Me.cmbTAXImpAcctID.IsASCII = True
        Me.cmbTAXImpAcctID.IsEmbed = False
        Me.cmbTAXImpAcctID.IsUseSP = False
        Me.cmbTAXImpAcctID.Location = New System.Drawing.Point(163, 54)
        Me.cmbTAXImpAcctID.LockedEdit = True
        Me.cmbTAXImpAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbTAXImpAcctID.Name = "cmbTAXImpAcctID"
        Me.cmbTAXImpAcctID.PreventEnterBeep = True
        Me.cmbTAXImpAcctID.RowHeadersVisible = True
        Me.cmbTAXImpAcctID.SelectedIndex = -1
        Me.cmbTAXImpAcctID.SelectedValue = ""
        Me.cmbTAXImpAcctID.Size = New System.Drawing.Size(100, 20)
        Me.cmbTAXImpAcctID.SQLSearchID = Nothing
        Me.cmbTAXImpAcctID.SQLTableName = ""
        Me.cmbTAXImpAcctID.SQLValueMember = Nothing
        Me.cmbTAXImpAcctID.TabIndex = 5
        '
        'JS_Label38
        '
        Me.JS_Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label38.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label38.ForeColor = System.Drawing.Color.White
        Me.JS_Label38.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label38.GradientRightToLeft = False
        Me.JS_Label38.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label38.Name = "JS_Label38"
        Me.JS_Label38.Size = New System.Drawing.Size(148, 20)
        Me.JS_Label38.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label38.TabIndex = 4
        Me.JS_Label38.Text = "Tài khoản thuế nhập khẩu:"
        Me.JS_Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label38.UseGradient = False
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
        Me.JS_Label36.Size = New System.Drawing.Size(148, 20)
        Me.JS_Label36.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label36.TabIndex = 2
        Me.JS_Label36.Text = "Tài khoản thuế GTGT:"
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

    End Sub

#End Region

End Class
