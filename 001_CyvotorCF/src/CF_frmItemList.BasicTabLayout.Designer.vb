Partial Class CF_frmItemList
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.JS_Label9.Location = New System.Drawing.Point(418, 78)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(108, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 27
        Me.JS_Label9.Text = "Thuế GTGT đầu vào:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
        Me.cmbInvAcctID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbInvAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbInvAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbInvAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbInvAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbInvAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbInvAcctID.Border.Class = "TextBoxBorder"
        Me.cmbInvAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbInvAcctID.Cached = Nothing
        Me.cmbInvAcctID.CacheID = Nothing
        Me.cmbInvAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbInvAcctID.ColumnHeadersVisible = True
        Me.cmbInvAcctID.ColumnShow = CType(2, Byte)
        Me.cmbInvAcctID.FillterVisible = False
        Me.cmbInvAcctID.FocusHighlightEnabled = True
        Me.cmbInvAcctID.iAllow = CType(0, Byte)
        Me.cmbInvAcctID.iOption = CType(0, Byte)
        Me.cmbInvAcctID.IsASCII = True
        Me.cmbInvAcctID.IsEmbed = False
        Me.cmbInvAcctID.IsUseSP = False
        Me.cmbInvAcctID.Location = New System.Drawing.Point(288, 100)
        Me.cmbInvAcctID.LockedEdit = True
        Me.cmbInvAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbInvAcctID.Name = "cmbInvAcctID"
        Me.cmbInvAcctID.PreventEnterBeep = True
        Me.cmbInvAcctID.RowHeadersVisible = True
        Me.cmbInvAcctID.SelectedIndex = -1
        Me.cmbInvAcctID.SelectedValue = ""
        Me.cmbInvAcctID.Size = New System.Drawing.Size(118, 20)
        Me.cmbInvAcctID.SQLSearchID = Nothing
        Me.cmbInvAcctID.SQLTableName = Nothing
        Me.cmbInvAcctID.SQLValueMember = Nothing
        Me.cmbInvAcctID.TabIndex = 21
        Me.JS_Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(209, 100)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(77, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 20
        Me.JS_Label6.Text = "Tài khoản:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        Me.cmbStoreID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbStoreID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbStoreID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbStoreID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbStoreID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbStoreID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbStoreID.Border.Class = "TextBoxBorder"
        Me.cmbStoreID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbStoreID.Cached = Nothing
        Me.cmbStoreID.CacheID = Nothing
        Me.cmbStoreID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbStoreID.ColumnHeadersVisible = True
        Me.cmbStoreID.ColumnShow = CType(2, Byte)
        Me.cmbStoreID.FillterVisible = False
        Me.cmbStoreID.FocusHighlightEnabled = True
        Me.cmbStoreID.iAllow = CType(0, Byte)
        Me.cmbStoreID.iOption = CType(0, Byte)
        Me.cmbStoreID.IsASCII = True
        Me.cmbStoreID.IsEmbed = False
        Me.cmbStoreID.IsUseSP = False
        Me.cmbStoreID.Location = New System.Drawing.Point(288, 78)
        Me.cmbStoreID.LockedEdit = True
        Me.cmbStoreID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbStoreID.Name = "cmbStoreID"
        Me.cmbStoreID.PreventEnterBeep = True
        Me.cmbStoreID.RowHeadersVisible = True
        Me.cmbStoreID.SelectedIndex = -1
        Me.cmbStoreID.SelectedValue = ""
        Me.cmbStoreID.Size = New System.Drawing.Size(118, 20)
        Me.cmbStoreID.SQLSearchID = Nothing
        Me.cmbStoreID.SQLTableName = Nothing
        Me.cmbStoreID.SQLValueMember = Nothing
        Me.cmbStoreID.TabIndex = 19
        Me.JS_Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(209, 78)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(77, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 18
        Me.JS_Label7.Text = "Kho mặc định:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        Me.cmbVolUMID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbVolUMID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbVolUMID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbVolUMID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbVolUMID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbVolUMID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbVolUMID.Border.Class = "TextBoxBorder"
        Me.cmbVolUMID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbVolUMID.Cached = Nothing
        Me.cmbVolUMID.CacheID = Nothing
        Me.cmbVolUMID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbVolUMID.ColumnHeadersVisible = True
        Me.cmbVolUMID.ColumnShow = CType(2, Byte)
        Me.cmbVolUMID.FillterVisible = False
        Me.cmbVolUMID.FocusHighlightEnabled = True
        Me.cmbVolUMID.iAllow = CType(0, Byte)
        Me.cmbVolUMID.iOption = CType(0, Byte)
        Me.cmbVolUMID.IsASCII = True
        Me.cmbVolUMID.IsEmbed = False
        Me.cmbVolUMID.IsUseSP = False
        Me.cmbVolUMID.Location = New System.Drawing.Point(98, 100)
        Me.cmbVolUMID.LockedEdit = True
        Me.cmbVolUMID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbVolUMID.Name = "cmbVolUMID"
        Me.cmbVolUMID.PreventEnterBeep = True
        Me.cmbVolUMID.RowHeadersVisible = True
        Me.cmbVolUMID.SelectedIndex = -1
        Me.cmbVolUMID.SelectedValue = ""
        Me.cmbVolUMID.Size = New System.Drawing.Size(100, 20)
        Me.cmbVolUMID.SQLSearchID = Nothing
        Me.cmbVolUMID.SQLTableName = Nothing
        Me.cmbVolUMID.SQLValueMember = Nothing
        Me.cmbVolUMID.TabIndex = 13
        Me.JS_Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(12, 100)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 12
        Me.JS_Label5.Text = "ĐVT tồn kho 2:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        Me.cmbInvUMID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbInvUMID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbInvUMID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbInvUMID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbInvUMID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbInvUMID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbInvUMID.Border.Class = "TextBoxBorder"
        Me.cmbInvUMID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbInvUMID.Cached = Nothing
        Me.cmbInvUMID.CacheID = Nothing
        Me.cmbInvUMID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbInvUMID.ColumnHeadersVisible = True
        Me.cmbInvUMID.ColumnShow = CType(2, Byte)
        Me.cmbInvUMID.FillterVisible = False
        Me.cmbInvUMID.FocusHighlightEnabled = True
        Me.cmbInvUMID.iAllow = CType(0, Byte)
        Me.cmbInvUMID.iOption = CType(0, Byte)
        Me.cmbInvUMID.IsASCII = True
        Me.cmbInvUMID.IsEmbed = False
        Me.cmbInvUMID.IsUseSP = False
        Me.cmbInvUMID.Location = New System.Drawing.Point(98, 78)
        Me.cmbInvUMID.LockedEdit = True
        Me.cmbInvUMID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbInvUMID.Name = "cmbInvUMID"
        Me.cmbInvUMID.PreventEnterBeep = True
        Me.cmbInvUMID.RowHeadersVisible = True
        Me.cmbInvUMID.SelectedIndex = -1
        Me.cmbInvUMID.SelectedValue = ""
        Me.cmbInvUMID.Size = New System.Drawing.Size(100, 20)
        Me.cmbInvUMID.SQLSearchID = Nothing
        Me.cmbInvUMID.SQLTableName = Nothing
        Me.cmbInvUMID.SQLValueMember = Nothing
        Me.cmbInvUMID.TabIndex = 11
        Me.JS_Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(12, 78)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 10
        Me.JS_Label4.Text = "ĐVT tồn kho 1:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        Me.chkIsFGood.AutoSize = True
        Me.chkIsFGood.Location = New System.Drawing.Point(670, 57)
        Me.chkIsFGood.LockedEdit = True
        Me.chkIsFGood.Name = "chkIsFGood"
        Me.chkIsFGood.Size = New System.Drawing.Size(86, 18)
        Me.chkIsFGood.TabIndex = 40
        Me.chkIsFGood.TabStop = False
        Me.chkIsFGood.Text = "Hàng SX/GC"
        Me.chkIsFGood.UseVisualStyleBackColor = True
        Me.chkIsSell.AutoSize = True
        Me.chkIsSell.Location = New System.Drawing.Point(670, 35)
        Me.chkIsSell.LockedEdit = True
        Me.chkIsSell.Name = "chkIsSell"
        Me.chkIsSell.Size = New System.Drawing.Size(72, 18)
        Me.chkIsSell.TabIndex = 39
        Me.chkIsSell.TabStop = False
        Me.chkIsSell.Text = "Hàng bán"
        Me.chkIsSell.UseVisualStyleBackColor = True
        Me.cmbItemGrpID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbItemGrpID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbItemGrpID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbItemGrpID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbItemGrpID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbItemGrpID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbItemGrpID.Border.Class = "TextBoxBorder"
        Me.cmbItemGrpID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbItemGrpID.Cached = Nothing
        Me.cmbItemGrpID.CacheID = Nothing
        Me.cmbItemGrpID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbItemGrpID.ColumnHeadersVisible = True
        Me.cmbItemGrpID.ColumnShow = CType(2, Byte)
        Me.cmbItemGrpID.FillterVisible = False
        Me.cmbItemGrpID.FocusHighlightEnabled = True
        Me.cmbItemGrpID.iAllow = CType(0, Byte)
        Me.cmbItemGrpID.iOption = CType(0, Byte)
        Me.cmbItemGrpID.IsASCII = True
        Me.cmbItemGrpID.IsEmbed = False
        Me.cmbItemGrpID.IsUseSP = False
        Me.cmbItemGrpID.Location = New System.Drawing.Point(98, 12)
        Me.cmbItemGrpID.LockedEdit = True
        Me.cmbItemGrpID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbItemGrpID.Name = "cmbItemGrpID"
        Me.cmbItemGrpID.PreventEnterBeep = True
        Me.cmbItemGrpID.RowHeadersVisible = True
        Me.cmbItemGrpID.SelectedIndex = -1
        Me.cmbItemGrpID.SelectedValue = ""
        Me.cmbItemGrpID.Size = New System.Drawing.Size(100, 20)
        Me.cmbItemGrpID.SQLSearchID = Nothing
        Me.cmbItemGrpID.SQLTableName = Nothing
        Me.cmbItemGrpID.SQLValueMember = Nothing
        Me.cmbItemGrpID.TabIndex = 1
        Me.chkIsBuy.AutoSize = True
        Me.chkIsBuy.Location = New System.Drawing.Point(670, 13)
        Me.chkIsBuy.LockedEdit = True
        Me.chkIsBuy.Name = "chkIsBuy"
        Me.chkIsBuy.Size = New System.Drawing.Size(74, 18)
        Me.chkIsBuy.TabIndex = 38
        Me.chkIsBuy.TabStop = False
        Me.chkIsBuy.Text = "Hàng mua"
        Me.chkIsBuy.UseVisualStyleBackColor = True
        Me.txtItemName.BackColor = System.Drawing.SystemColors.Window
        Me.txtItemName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtItemName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtItemName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtItemName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtItemName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtItemName.Border.Class = "TextBoxBorder"
        Me.txtItemName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtItemName.FocusHighlightEnabled = True
        Me.txtItemName.IsASCII = False
        Me.txtItemName.Location = New System.Drawing.Point(98, 34)
        Me.txtItemName.LockedEdit = True
        Me.txtItemName.MaxLength = 250
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.PreventEnterBeep = True
        Me.txtItemName.Size = New System.Drawing.Size(562, 20)
        Me.txtItemName.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtItemName, "Tên chính, sử dụng trong tất cả màn hình có sử dụng danh mục hàng")
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 34)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 6
        Me.JS_Label2.Text = "Tên hàng (VN)"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        Me.txtID.BackColor = System.Drawing.SystemColors.Window
        Me.txtID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtID.Border.Class = "TextBoxBorder"
        Me.txtID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtID.FocusHighlightEnabled = True
        Me.txtID.IsASCII = True
        Me.txtID.Location = New System.Drawing.Point(288, 12)
        Me.txtID.LockedEdit = True
        Me.txtID.MaxLength = 25
        Me.txtID.Name = "txtID"
        Me.txtID.PreventEnterBeep = True
        Me.txtID.Size = New System.Drawing.Size(190, 20)
        Me.txtID.TabIndex = 3
        Me.JS_Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(209, 12)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(77, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 2
        Me.JS_Label1.Text = "Mã hàng:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 12)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 0
        Me.JS_Label3.Text = "Mã nhóm:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        Me.Panel1.Controls.Add(Me.dgvList)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(305, 259)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1039, 356)
        Me.Panel1.TabIndex = 5
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Linen
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvList.AutoColumnsName = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvList.ControlAutoShow = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.EnabledTop = True
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvList.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvList.IsFindAuto = True
        Me.dgvList.IsHideZero = False
        Me.dgvList.IsMenu = True
        Me.dgvList.IsSearchBarEnable = True
        Me.dgvList.IsShow = False
        Me.dgvList.IsUseAdvMenu = False
        Me.dgvList.IsUsedID = True
        Me.dgvList.IsUseSearchBar = True
        Me.dgvList.IsUseSummaryBar = True
        Me.dgvList.Location = New System.Drawing.Point(0, 0)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(1039, 356)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.SQLException = ""
        Me.dgvList.SQLNoRow = ""
        Me.dgvList.SQLOrder = ""
        Me.dgvList.SQLResult = ""
        Me.dgvList.SQLSelect = ""
        Me.dgvList.SQLWhere = ""
        Me.dgvList.TabIndex = 0
        Me.SuperTabControl1.ControlBox.CloseBox.Name = ""
        Me.SuperTabControl1.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl1.ControlBox.Name = ""
        Me.SuperTabControl1.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl1.ControlBox.MenuBox, Me.SuperTabControl1.ControlBox.CloseBox})
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel4)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel3)
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SuperTabControl1.Location = New System.Drawing.Point(305, 0)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.ReorderTabsEnabled = True
        Me.SuperTabControl1.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl1.SelectedTabIndex = 1
        Me.SuperTabControl1.Size = New System.Drawing.Size(1039, 223)
        Me.SuperTabControl1.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl1.TabIndex = 0
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2, Me.tabPro, Me.SuperTabItem3, Me.btnPic, Me.btnHaca, Me.btnTools})
        Me.SuperTabControl1.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.SuperTabControl1.Text = "SuperTabControl1"
        Me.SuperTabControlPanel1.Controls.Add(Me.JS_Panel1)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(1039, 199)
        Me.SuperTabControlPanel1.TabIndex = 0
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "Thông tin cơ bản"
        Me.SuperTabControlPanel2.Controls.Add(Me.JS_Panel2)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(697, 199)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.txtWeight)
        Me.JS_Panel2.Controls.Add(Me.JS_Label38)
        Me.JS_Panel2.Controls.Add(Me.txtCapacity)
        Me.JS_Panel2.Controls.Add(Me.JS_Label37)
        Me.JS_Panel2.Controls.Add(Me.txtDimension)
        Me.JS_Panel2.Controls.Add(Me.JS_Label36)
        Me.JS_Panel2.Controls.Add(Me.cmbACode5ID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label23)
        Me.JS_Panel2.Controls.Add(Me.cmbACode4ID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label27)
        Me.JS_Panel2.Controls.Add(Me.cmbACode3ID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label28)
        Me.JS_Panel2.Controls.Add(Me.cmbACode2ID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label29)
        Me.JS_Panel2.Controls.Add(Me.cmbACode1ID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label30)
        Me.JS_Panel2.Controls.Add(Me.txtBarcode)
        Me.JS_Panel2.Controls.Add(Me.JS_Label22)
        Me.JS_Panel2.Controls.Add(Me.chkIsLocked)
        Me.JS_Panel2.Controls.Add(Me.cmbMadeInID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label14)
        Me.JS_Panel2.Controls.Add(Me.cmbManuID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label12)
        Me.JS_Panel2.Controls.Add(Me.cmbSeriesID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label13)
        Me.JS_Panel2.Controls.Add(Me.cmbBrandID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label10)
        Me.JS_Panel2.Controls.Add(Me.cmbCateID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label11)
        Me.JS_Panel2.Controls.Add(Me.nudzRatio1)
        Me.JS_Panel2.Controls.Add(Me.JS_Label18)
        Me.JS_Panel2.Controls.Add(Me.nudiFLevel)
        Me.JS_Panel2.Controls.Add(Me.JS_Label19)
        Me.JS_Panel2.Controls.Add(Me.nudExcPer)
        Me.JS_Panel2.Controls.Add(Me.JS_Label17)
        Me.JS_Panel2.Controls.Add(Me.nudImpPer)
        Me.JS_Panel2.Controls.Add(Me.JS_Label16)
        Me.JS_Panel2.Controls.Add(Me.chkIsSize)
        Me.JS_Panel2.Controls.Add(Me.chkIsLot)
        Me.JS_Panel2.Controls.Add(Me.chkIsColor)
        Me.JS_Panel2.Controls.Add(Me.chkIsSeri)
        Me.JS_Panel2.Controls.Add(Me.cmbInvMetd)
        Me.JS_Panel2.Controls.Add(Me.JS_Label15)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel2.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(697, 199)
        Me.JS_Panel2.TabIndex = 0
        Me.JS_Panel2.Value = 0
        Me.txtWeight.BackColor = System.Drawing.SystemColors.Window
        Me.txtWeight.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtWeight.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtWeight.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtWeight.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtWeight.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtWeight.Border.Class = "TextBoxBorder"
        Me.txtWeight.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtWeight.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtWeight.Enabled = False
        Me.txtWeight.FocusHighlightEnabled = True
        Me.txtWeight.IsASCII = True
        Me.txtWeight.Location = New System.Drawing.Point(113, 166)
        Me.txtWeight.LockedEdit = True
        Me.txtWeight.MaxLength = 50
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.PreventEnterBeep = True
        Me.txtWeight.Size = New System.Drawing.Size(100, 20)
        Me.txtWeight.TabIndex = 42
        Me.JS_Label38.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label38.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label38.ForeColor = System.Drawing.Color.White
        Me.JS_Label38.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label38.GradientRightToLeft = False
        Me.JS_Label38.Location = New System.Drawing.Point(12, 166)
        Me.JS_Label38.Name = "JS_Label38"
        Me.JS_Label38.Size = New System.Drawing.Size(98, 20)
        Me.JS_Label38.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label38.TabIndex = 41
        Me.JS_Label38.Text = "Khối lượng:"
        Me.JS_Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label38.UseGradient = False
        Me.txtCapacity.BackColor = System.Drawing.SystemColors.Window
        Me.txtCapacity.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtCapacity.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtCapacity.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtCapacity.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtCapacity.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtCapacity.Border.Class = "TextBoxBorder"
        Me.txtCapacity.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCapacity.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCapacity.Enabled = False
        Me.txtCapacity.FocusHighlightEnabled = True
        Me.txtCapacity.IsASCII = True
        Me.txtCapacity.Location = New System.Drawing.Point(113, 144)
        Me.txtCapacity.LockedEdit = True
        Me.txtCapacity.MaxLength = 50
        Me.txtCapacity.Name = "txtCapacity"
        Me.txtCapacity.PreventEnterBeep = True
        Me.txtCapacity.Size = New System.Drawing.Size(100, 20)
        Me.txtCapacity.TabIndex = 40
        Me.JS_Label37.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label37.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label37.ForeColor = System.Drawing.Color.White
        Me.JS_Label37.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label37.GradientRightToLeft = False
        Me.JS_Label37.Location = New System.Drawing.Point(12, 144)
        Me.JS_Label37.Name = "JS_Label37"
        Me.JS_Label37.Size = New System.Drawing.Size(98, 20)
        Me.JS_Label37.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label37.TabIndex = 39
        Me.JS_Label37.Text = "Thể tích:"
        Me.JS_Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label37.UseGradient = False
        Me.txtDimension.BackColor = System.Drawing.SystemColors.Window
        Me.txtDimension.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtDimension.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDimension.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtDimension.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtDimension.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtDimension.Border.Class = "TextBoxBorder"
        Me.txtDimension.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDimension.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDimension.Enabled = False
        Me.txtDimension.FocusHighlightEnabled = True
        Me.txtDimension.IsASCII = True
        Me.txtDimension.Location = New System.Drawing.Point(113, 122)
        Me.txtDimension.LockedEdit = True
        Me.txtDimension.MaxLength = 50
        Me.txtDimension.Name = "txtDimension"
        Me.txtDimension.PreventEnterBeep = True
        Me.txtDimension.Size = New System.Drawing.Size(100, 20)
        Me.txtDimension.TabIndex = 38
        Me.JS_Label36.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label36.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label36.ForeColor = System.Drawing.Color.White
        Me.JS_Label36.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label36.GradientRightToLeft = False
        Me.JS_Label36.Location = New System.Drawing.Point(12, 122)
        Me.JS_Label36.Name = "JS_Label36"
        Me.JS_Label36.Size = New System.Drawing.Size(98, 20)
        Me.JS_Label36.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label36.TabIndex = 37
        Me.JS_Label36.Text = "Kích thước:"
        Me.JS_Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label36.UseGradient = False
        Me.cmbACode5ID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbACode5ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbACode5ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode5ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbACode5ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbACode5ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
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
        Me.cmbACode5ID.Location = New System.Drawing.Point(485, 100)
        Me.cmbACode5ID.LockedEdit = True
        Me.cmbACode5ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode5ID.Name = "cmbACode5ID"
        Me.cmbACode5ID.PreventEnterBeep = True
        Me.cmbACode5ID.RowHeadersVisible = True
        Me.cmbACode5ID.SelectedIndex = -1
        Me.cmbACode5ID.SelectedValue = ""
        Me.cmbACode5ID.Size = New System.Drawing.Size(84, 20)
        Me.cmbACode5ID.SQLSearchID = Nothing
        Me.cmbACode5ID.SQLTableName = Nothing
        Me.cmbACode5ID.SQLValueMember = Nothing
        Me.cmbACode5ID.TabIndex = 31
        Me.JS_Label23.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.ForeColor = System.Drawing.Color.White
        Me.JS_Label23.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label23.GradientRightToLeft = False
        Me.JS_Label23.Location = New System.Drawing.Point(399, 100)
        Me.JS_Label23.Name = "JS_Label23"
        Me.JS_Label23.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label23.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.TabIndex = 30
        Me.JS_Label23.Text = "Mã phân tích 5:"
        Me.JS_Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label23.UseGradient = False
        Me.cmbACode4ID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbACode4ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbACode4ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode4ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbACode4ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbACode4ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbACode4ID.Border.Class = "TextBoxBorder"
        Me.cmbACode4ID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbACode4ID.Cached = Nothing
        Me.cmbACode4ID.CacheID = Nothing
        Me.cmbACode4ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    End Sub

End Class
