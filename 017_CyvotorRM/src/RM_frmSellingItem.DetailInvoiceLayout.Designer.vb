Partial Class RM_frmSellingItem
    Inherits Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'JS_Label1
        '
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_Label1.ForeColor = System.Drawing.Color.Black
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(621, 41)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(173, 30)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 15
        Me.JS_Label1.Text = "- Giảm giá:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'sptDetail
        '
        Me.sptDetail.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.sptDetail.ControlBox.MenuBox.Name = ""
        Me.sptDetail.ControlBox.Name = ""
        Me.sptDetail.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.sptDetail.ControlBox.MenuBox, Me.sptDetail.ControlBox.CloseBox})
        Me.sptDetail.Controls.Add(Me.SuperTabControlPanel5)
        Me.sptDetail.Controls.Add(Me.SuperTabControlPanel6)
        Me.sptDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sptDetail.Location = New System.Drawing.Point(3, 3)
        Me.sptDetail.Name = "sptDetail"
        Me.sptDetail.ReorderTabsEnabled = True
        Me.sptDetail.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptDetail.SelectedTabIndex = 1
        Me.sptDetail.Size = New System.Drawing.Size(983, 478)
        Me.sptDetail.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptDetail.TabIndex = 0
        Me.sptDetail.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem5, Me.SuperTabItem6})
        Me.sptDetail.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        '
        'SuperTabControlPanel5
        '
        Me.SuperTabControlPanel5.Controls.Add(Me.dgvDetail)
        Me.SuperTabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(983, 455)
        Me.SuperTabControlPanel5.TabIndex = 1
        Me.SuperTabControlPanel5.TabItem = Me.SuperTabItem5
        '
        'dgvDetail
        '
        Me.dgvDetail.AllowUserToDeleteRows = False
        Me.dgvDetail.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Linen
        Me.dgvDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDetail.AutoColumnsName = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDetail.ControlAutoShow = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDetail.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDetail.EnabledTop = True
        Me.dgvDetail.EnterMode = Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvDetail.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvDetail.IsFindAuto = True
        Me.dgvDetail.IsHideZero = True
        Me.dgvDetail.IsMenu = True
        Me.dgvDetail.IsSearchBarEnable = True
        Me.dgvDetail.IsShow = False
        Me.dgvDetail.IsUseAdvMenu = False
        Me.dgvDetail.IsUsedID = False
        Me.dgvDetail.IsUseSearchBar = True
        Me.dgvDetail.IsUseSummaryBar = True
        Me.dgvDetail.Location = New System.Drawing.Point(0, 0)
        Me.dgvDetail.LockedEdit = True
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.ShowRowNumber = True
        Me.dgvDetail.Size = New System.Drawing.Size(983, 455)
        Me.dgvDetail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvDetail.SQLException = ""
        Me.dgvDetail.SQLNoRow = ""
        Me.dgvDetail.SQLOrder = ""
        Me.dgvDetail.SQLResult = ""
        Me.dgvDetail.SQLSelect = ""
        Me.dgvDetail.SQLWhere = ""
        Me.dgvDetail.TabIndex = 0
        '
        'SuperTabItem5
        '
        Me.SuperTabItem5.AttachedControl = Me.SuperTabControlPanel5
        Me.SuperTabItem5.GlobalItem = False
        Me.SuperTabItem5.Name = "SuperTabItem5"
        Me.SuperTabItem5.Text = "Mặt hàng"
        '
        'SuperTabControlPanel6
        '
        Me.SuperTabControlPanel6.Controls.Add(Me.JS_Panel6)
        Me.SuperTabControlPanel6.Controls.Add(Me.JS_Panel3)
        Me.SuperTabControlPanel6.Controls.Add(Me.Label3)
        Me.SuperTabControlPanel6.Controls.Add(Me.JS_Panel5)
        Me.SuperTabControlPanel6.Controls.Add(Me.Label2)
        Me.SuperTabControlPanel6.Controls.Add(Me.JS_Panel4)
        Me.SuperTabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel6.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel6.Name = "SuperTabControlPanel6"
        Me.SuperTabControlPanel6.Size = New System.Drawing.Size(983, 455)
        Me.SuperTabControlPanel6.TabIndex = 0
        Me.SuperTabControlPanel6.TabItem = Me.SuperTabItem6
        '
        'JS_Panel6
        '
        Me.JS_Panel6.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel6.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel6.Location = New System.Drawing.Point(0, 290)
        Me.JS_Panel6.Name = "JS_Panel6"
        Me.JS_Panel6.Size = New System.Drawing.Size(983, 165)
        Me.JS_Panel6.TabIndex = 5
        Me.JS_Panel6.Value = 0
        '
        'JS_Panel3
        '
        Me.JS_Panel3.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel3.Location = New System.Drawing.Point(-29, -98)
        Me.JS_Panel3.Name = "JS_Panel3"
        Me.JS_Panel3.Size = New System.Drawing.Size(200, 100)
        Me.JS_Panel3.TabIndex = 4
        Me.JS_Panel3.Value = 0
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Location = New System.Drawing.Point(0, 285)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(983, 5)
        Me.Label3.TabIndex = 3
        '
        'JS_Panel5
        '
        Me.JS_Panel5.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel5.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel5.Controls.Add(Me.chkIsNoneVAT)
        Me.JS_Panel5.Controls.Add(Me.cldInvDate)
        Me.JS_Panel5.Controls.Add(Me.chkIsHadSV)
        Me.JS_Panel5.Controls.Add(Me.txtInvRemarks)
        Me.JS_Panel5.Controls.Add(Me.JS_Label29)
        Me.JS_Panel5.Controls.Add(Me.txtInvCode)
        Me.JS_Panel5.Controls.Add(Me.txtInvBuyer)
        Me.JS_Panel5.Controls.Add(Me.JS_Label15)
        Me.JS_Panel5.Controls.Add(Me.JS_Label27)
        Me.JS_Panel5.Controls.Add(Me.txtInvMode)
        Me.JS_Panel5.Controls.Add(Me.txtInvForm)
        Me.JS_Panel5.Controls.Add(Me.JS_Label28)
        Me.JS_Panel5.Controls.Add(Me.JS_Label16)
        Me.JS_Panel5.Controls.Add(Me.JS_Label23)
        Me.JS_Panel5.Controls.Add(Me.txtInvSeri)
        Me.JS_Panel5.Controls.Add(Me.JS_Label24)
        Me.JS_Panel5.Controls.Add(Me.nudInvValue)
        Me.JS_Panel5.Controls.Add(Me.JS_Label25)
        Me.JS_Panel5.Controls.Add(Me.JS_Label26)
        Me.JS_Panel5.Controls.Add(Me.txtInvName)
        Me.JS_Panel5.Controls.Add(Me.JS_Label48)
        Me.JS_Panel5.Controls.Add(Me.txtInvAddress)
        Me.JS_Panel5.Controls.Add(Me.txtTaxCode)
        Me.JS_Panel5.Controls.Add(Me.JS_Label49)
        Me.JS_Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel5.Location = New System.Drawing.Point(0, 134)
        Me.JS_Panel5.Name = "JS_Panel5"
        Me.JS_Panel5.Size = New System.Drawing.Size(983, 151)
        Me.JS_Panel5.TabIndex = 1
        Me.JS_Panel5.Value = 0
        '
        'chkIsNoneVAT
        '
        Me.chkIsNoneVAT.AutoSize = True
        Me.chkIsNoneVAT.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsNoneVAT.Enabled = False
        Me.chkIsNoneVAT.Location = New System.Drawing.Point(501, 11)
        Me.chkIsNoneVAT.LockedEdit = True
        Me.chkIsNoneVAT.Name = "chkIsNoneVAT"
        Me.chkIsNoneVAT.Size = New System.Drawing.Size(163, 18)
        Me.chkIsNoneVAT.TabIndex = 23
        Me.chkIsNoneVAT.TabStop = False
        Me.chkIsNoneVAT.Text = "Không hạch toán thuế GTGT"
        Me.chkIsNoneVAT.UseVisualStyleBackColor = True
        '
        'cldInvDate
        '
        Me.cldInvDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInvDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldInvDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInvDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInvDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldInvDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldInvDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldInvDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldInvDate.FocusHighlightEnabled = True
        Me.cldInvDate.Format = "dd/MM/yyyy"
        Me.cldInvDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldInvDate.Location = New System.Drawing.Point(482, 32)
        Me.cldInvDate.LockedEdit = True
        Me.cldInvDate.Mask = "00/00/0000"
        Me.cldInvDate.Name = "cldInvDate"
        Me.cldInvDate.Size = New System.Drawing.Size(80, 20)
        Me.cldInvDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.cldInvDate.TabIndex = 9
        Me.cldInvDate.Text = "22072013"
        Me.cldInvDate.Value = New Date(2013, 7, 22, 0, 0, 0, 0)
        '
        'chkIsHadSV
        '
        Me.chkIsHadSV.AutoSize = True
        Me.chkIsHadSV.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsHadSV.Enabled = False
        Me.chkIsHadSV.Location = New System.Drawing.Point(582, 33)
        Me.chkIsHadSV.LockedEdit = False
        Me.chkIsHadSV.Name = "chkIsHadSV"
        Me.chkIsHadSV.Size = New System.Drawing.Size(82, 18)
        Me.chkIsHadSV.TabIndex = 10
        Me.chkIsHadSV.TabStop = False
        Me.chkIsHadSV.Text = "Đã xuất HĐ"
        Me.chkIsHadSV.UseVisualStyleBackColor = True
        '
        'txtInvRemarks
        '
        Me.txtInvRemarks.BackColor = System.Drawing.SystemColors.Window
        Me.txtInvRemarks.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvRemarks.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvRemarks.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvRemarks.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvRemarks.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvRemarks.Border.Class = "TextBoxBorder"
        Me.txtInvRemarks.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvRemarks.FocusHighlightEnabled = True
        Me.txtInvRemarks.IsASCII = False
        Me.txtInvRemarks.Location = New System.Drawing.Point(116, 120)
        Me.txtInvRemarks.LockedEdit = True
        Me.txtInvRemarks.MaxLength = 250
        Me.txtInvRemarks.Name = "txtInvRemarks"
        Me.txtInvRemarks.PreventEnterBeep = True
        Me.txtInvRemarks.Size = New System.Drawing.Size(548, 20)
        Me.txtInvRemarks.TabIndex = 22
        '
        'JS_Label29
        '
        Me.JS_Label29.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label29.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label29.ForeColor = System.Drawing.Color.White
        Me.JS_Label29.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label29.GradientRightToLeft = False
        Me.JS_Label29.Location = New System.Drawing.Point(13, 120)
        Me.JS_Label29.Name = "JS_Label29"
        Me.JS_Label29.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label29.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label29.TabIndex = 21
        Me.JS_Label29.Text = "Nội dung hóa đơn:"
        Me.JS_Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label29.UseGradient = False
        '
        'txtInvCode
        '
        Me.txtInvCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtInvCode.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCode.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvCode.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCode.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCode.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCode.Border.Class = "TextBoxBorder"
        Me.txtInvCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvCode.FocusHighlightEnabled = True
        Me.txtInvCode.IsASCII = False
        Me.txtInvCode.Location = New System.Drawing.Point(315, 10)
        Me.txtInvCode.LockedEdit = True
        Me.txtInvCode.MaxLength = 50
        Me.txtInvCode.Name = "txtInvCode"
        Me.txtInvCode.PreventEnterBeep = True
        Me.txtInvCode.Size = New System.Drawing.Size(80, 20)
        Me.txtInvCode.TabIndex = 3
        '
        'txtInvBuyer
        '
        Me.txtInvBuyer.BackColor = System.Drawing.SystemColors.Window
        Me.txtInvBuyer.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvBuyer.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvBuyer.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvBuyer.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvBuyer.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvBuyer.Border.Class = "TextBoxBorder"
        Me.txtInvBuyer.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvBuyer.FocusHighlightEnabled = True
        Me.txtInvBuyer.IsASCII = False
        Me.txtInvBuyer.Location = New System.Drawing.Point(315, 98)
        Me.txtInvBuyer.LockedEdit = True
        Me.txtInvBuyer.MaxLength = 50
        Me.txtInvBuyer.Name = "txtInvBuyer"
        Me.txtInvBuyer.PreventEnterBeep = True
        Me.txtInvBuyer.Size = New System.Drawing.Size(349, 20)
        Me.txtInvBuyer.TabIndex = 20
        '
        'JS_Label15
        '
        Me.JS_Label15.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.ForeColor = System.Drawing.Color.White
        Me.JS_Label15.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label15.GradientRightToLeft = False
        Me.JS_Label15.Location = New System.Drawing.Point(222, 10)
        Me.JS_Label15.Name = "JS_Label15"
        Me.JS_Label15.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label15.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.TabIndex = 2
        Me.JS_Label15.Text = "Ký hiệu mẫu HĐ:"
        Me.JS_Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label15.UseGradient = False
        '
        'JS_Label27
        '
        Me.JS_Label27.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.ForeColor = System.Drawing.Color.White
        Me.JS_Label27.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label27.GradientRightToLeft = False
        Me.JS_Label27.Location = New System.Drawing.Point(222, 98)
        Me.JS_Label27.Name = "JS_Label27"
        Me.JS_Label27.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label27.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.TabIndex = 19
        Me.JS_Label27.Text = "Người mua hàng:"
        Me.JS_Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label27.UseGradient = False
        '
        'txtInvMode
        '
        Me.txtInvMode.BackColor = System.Drawing.SystemColors.Window
        Me.txtInvMode.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvMode.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvMode.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvMode.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvMode.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvMode.Border.Class = "TextBoxBorder"
        Me.txtInvMode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvMode.FocusHighlightEnabled = True
        Me.txtInvMode.IsASCII = False
        Me.txtInvMode.Location = New System.Drawing.Point(116, 98)
        Me.txtInvMode.LockedEdit = True
        Me.txtInvMode.MaxLength = 50
        Me.txtInvMode.Name = "txtInvMode"
        Me.txtInvMode.PreventEnterBeep = True
        Me.txtInvMode.Size = New System.Drawing.Size(100, 20)
        Me.txtInvMode.TabIndex = 18
        '
        'txtInvForm
        '
        Me.txtInvForm.BackColor = System.Drawing.SystemColors.Window
        Me.txtInvForm.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvForm.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvForm.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvForm.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvForm.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvForm.Border.Class = "TextBoxBorder"
        Me.txtInvForm.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvForm.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvForm.FocusHighlightEnabled = True
        Me.txtInvForm.IsASCII = False
        Me.txtInvForm.Location = New System.Drawing.Point(116, 10)
        Me.txtInvForm.LockedEdit = True
        Me.txtInvForm.MaxLength = 50
        Me.txtInvForm.Name = "txtInvForm"
        Me.txtInvForm.PreventEnterBeep = True
        Me.txtInvForm.Size = New System.Drawing.Size(100, 20)
        Me.txtInvForm.TabIndex = 1
        '
        'JS_Label28
        '
        Me.JS_Label28.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label28.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label28.ForeColor = System.Drawing.Color.White
        Me.JS_Label28.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label28.GradientRightToLeft = False
        Me.JS_Label28.Location = New System.Drawing.Point(13, 98)
        Me.JS_Label28.Name = "JS_Label28"
        Me.JS_Label28.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label28.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label28.TabIndex = 17
        Me.JS_Label28.Text = "Hình thức t.toán:"
        Me.JS_Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label28.UseGradient = False
        '
        'JS_Label16
        '
        Me.JS_Label16.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.ForeColor = System.Drawing.Color.White
        Me.JS_Label16.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label16.GradientRightToLeft = False
        Me.JS_Label16.Location = New System.Drawing.Point(13, 32)
        Me.JS_Label16.Name = "JS_Label16"
        Me.JS_Label16.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label16.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.TabIndex = 4
        Me.JS_Label16.Text = "Ký hiệu hóa đơn:"
        Me.JS_Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label16.UseGradient = False
        '
        'JS_Label23
        '
        Me.JS_Label23.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.ForeColor = System.Drawing.Color.White
        Me.JS_Label23.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label23.GradientRightToLeft = False
        Me.JS_Label23.Location = New System.Drawing.Point(13, 10)
        Me.JS_Label23.Name = "JS_Label23"
        Me.JS_Label23.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label23.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.TabIndex = 0
        Me.JS_Label23.Text = "Mẫu hóa đơn:"
        Me.JS_Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label23.UseGradient = False
        '
        'txtInvSeri
        '
        Me.txtInvSeri.BackColor = System.Drawing.SystemColors.Window
        Me.txtInvSeri.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeri.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvSeri.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeri.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeri.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeri.Border.Class = "TextBoxBorder"
        Me.txtInvSeri.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvSeri.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvSeri.FocusHighlightEnabled = True
        Me.txtInvSeri.IsASCII = False
        Me.txtInvSeri.Location = New System.Drawing.Point(116, 32)
        Me.txtInvSeri.LockedEdit = True
        Me.txtInvSeri.MaxLength = 50
        Me.txtInvSeri.Name = "txtInvSeri"
        Me.txtInvSeri.PreventEnterBeep = True
        Me.txtInvSeri.Size = New System.Drawing.Size(100, 20)
        Me.txtInvSeri.TabIndex = 5
        '
        'JS_Label24
        '
        Me.JS_Label24.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.ForeColor = System.Drawing.Color.White
        Me.JS_Label24.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label24.GradientRightToLeft = False
        Me.JS_Label24.Location = New System.Drawing.Point(222, 32)
        Me.JS_Label24.Name = "JS_Label24"
        Me.JS_Label24.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label24.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.TabIndex = 6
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
        Me.nudInvValue.TabIndex = 7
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
        Me.JS_Label25.TabIndex = 8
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
        Me.JS_Label26.TabIndex = 11
        Me.JS_Label26.Text = "Đơn vị mua hàng:"
        Me.JS_Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label26.UseGradient = False
        '
        'txtInvName
        '
        Me.txtInvName.BackColor = System.Drawing.SystemColors.Window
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
        Me.txtInvName.Size = New System.Drawing.Size(548, 20)
        Me.txtInvName.TabIndex = 12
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
        Me.JS_Label48.TabIndex = 13
        Me.JS_Label48.Text = "Mã số thuế:"
        Me.JS_Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label48.UseGradient = False
        '
        'txtInvAddress
        '
        Me.txtInvAddress.BackColor = System.Drawing.SystemColors.Window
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
        Me.txtInvAddress.Size = New System.Drawing.Size(349, 20)
        Me.txtInvAddress.TabIndex = 16
        '
        'txtTaxCode
        '
        Me.txtTaxCode.BackColor = System.Drawing.SystemColors.Window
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
        Me.txtTaxCode.TabIndex = 14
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
        Me.JS_Label49.TabIndex = 15
        Me.JS_Label49.Text = "Địa chỉ:"
        Me.JS_Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label49.UseGradient = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(0, 129)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(983, 5)
        Me.Label2.TabIndex = 2
        '
        'JS_Panel4
        '
        Me.JS_Panel4.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel4.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel4.Controls.Add(Me.cmbShiftID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label2)
        Me.JS_Panel4.Controls.Add(Me.chkIsLocked)
        Me.JS_Panel4.Controls.Add(Me.cmbVATAcctID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label36)
        Me.JS_Panel4.Controls.Add(Me.cmbDebtAcctID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label35)
        Me.JS_Panel4.Controls.Add(Me.JS_Label46)
        Me.JS_Panel4.Controls.Add(Me.cmbSalesmanID)
        Me.JS_Panel4.Controls.Add(Me.cmbProfileID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label22)
        Me.JS_Panel4.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label8)
        Me.JS_Panel4.Controls.Add(Me.txtMemoEG)
        Me.JS_Panel4.Controls.Add(Me.cmbCusObjectID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label10)
        Me.JS_Panel4.Controls.Add(Me.txtMemoVN)
        Me.JS_Panel4.Controls.Add(Me.JS_Label11)
        Me.JS_Panel4.Controls.Add(Me.cldDocumentDate)
        Me.JS_Panel4.Controls.Add(Me.JS_Label12)
        Me.JS_Panel4.Controls.Add(Me.btnID)
        Me.JS_Panel4.Controls.Add(Me.txtDocumentID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label13)
        Me.JS_Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel4.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel4.Name = "JS_Panel4"
        Me.JS_Panel4.Size = New System.Drawing.Size(983, 129)
        Me.JS_Panel4.TabIndex = 0
        Me.JS_Panel4.Value = 0
        '
        'cmbShiftID
        '
        Me.cmbShiftID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbShiftID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbShiftID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbShiftID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbShiftID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbShiftID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbShiftID.Border.Class = "TextBoxBorder"
        Me.cmbShiftID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbShiftID.Cached = Nothing
        Me.cmbShiftID.CacheID = Nothing
        Me.cmbShiftID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbShiftID.ColumnHeadersVisible = True
        Me.cmbShiftID.ColumnShow = CType(2, Byte)
        Me.cmbShiftID.FillterVisible = False
        Me.cmbShiftID.FocusHighlightEnabled = True
        Me.cmbShiftID.iAllow = CType(0, Byte)
        Me.cmbShiftID.iOption = CType(0, Byte)
        Me.cmbShiftID.IsASCII = True
        Me.cmbShiftID.IsEmbed = False
        Me.cmbShiftID.IsUseSP = False
        Me.cmbShiftID.Location = New System.Drawing.Point(498, 54)
        Me.cmbShiftID.LockedEdit = True
        Me.cmbShiftID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbShiftID.Name = "cmbShiftID"
        Me.cmbShiftID.PreventEnterBeep = True
        Me.cmbShiftID.RowHeadersVisible = True
        Me.cmbShiftID.SelectedIndex = -1
        Me.cmbShiftID.SelectedValue = ""
        Me.cmbShiftID.Size = New System.Drawing.Size(88, 20)
        Me.cmbShiftID.SQLSearchID = Nothing
        Me.cmbShiftID.SQLTableName = Nothing
        Me.cmbShiftID.SQLValueMember = Nothing
        Me.cmbShiftID.TabIndex = 18
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(426, 54)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
    End Sub
End Class
