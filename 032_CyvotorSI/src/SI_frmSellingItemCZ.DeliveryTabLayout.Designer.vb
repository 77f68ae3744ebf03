Partial Class SI_frmSellingItemCZ
    Inherits Cyvotor.Libs.JS_Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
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
        Me.cmbDebtAcctID.Location = New System.Drawing.Point(163, 10)
        Me.cmbDebtAcctID.LockedEdit = True
        Me.cmbDebtAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbDebtAcctID.Name = "cmbDebtAcctID"
        Me.cmbDebtAcctID.PreventEnterBeep = True
        Me.cmbDebtAcctID.RowHeadersVisible = True
        Me.cmbDebtAcctID.SelectedIndex = -1
        Me.cmbDebtAcctID.SelectedValue = ""
        Me.cmbDebtAcctID.Size = New System.Drawing.Size(100, 20)
        Me.cmbDebtAcctID.SQLSearchID = Nothing
        Me.cmbDebtAcctID.SQLTableName = ""
        Me.cmbDebtAcctID.SQLValueMember = Nothing
        Me.cmbDebtAcctID.TabIndex = 1
        '
        'JS_Label35
        '
        Me.JS_Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label35.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label35.ForeColor = System.Drawing.Color.White
        Me.JS_Label35.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label35.GradientRightToLeft = False
        Me.JS_Label35.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label35.Name = "JS_Label35"
        Me.JS_Label35.Size = New System.Drawing.Size(148, 20)
        Me.JS_Label35.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label35.TabIndex = 0
        Me.JS_Label35.Text = "Tài khoản công nợ:"
        Me.JS_Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label35.UseGradient = False
        '
        'tabOther
        '
        Me.tabOther.AttachedControl = Me.SuperTabControlPanel6
        Me.tabOther.GlobalItem = False
        Me.tabOther.Name = "tabOther"
        Me.tabOther.Text = "6.Thông tin khác"
        '
        'SuperTabControlPanel5
        '
        Me.SuperTabControlPanel5.Controls.Add(Me.JS_Panel3)
        Me.SuperTabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        Me.SuperTabControlPanel5.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(1002, 160)
        Me.SuperTabControlPanel5.TabIndex = 0
        Me.SuperTabControlPanel5.TabItem = Me.tabDelivery
        '
        'JS_Panel3
        '
        Me.JS_Panel3.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel3.Controls.Add(Me.txtDevDriver)
        Me.JS_Panel3.Controls.Add(Me.JS_Label7)
        Me.JS_Panel3.Controls.Add(Me.txtDevTruck)
        Me.JS_Panel3.Controls.Add(Me.JS_Label10)
        Me.JS_Panel3.Controls.Add(Me.txtDevPayment)
        Me.JS_Panel3.Controls.Add(Me.JS_Label21)
        Me.JS_Panel3.Controls.Add(Me.txtDevReceiver)
        Me.JS_Panel3.Controls.Add(Me.JS_Label19)
        Me.JS_Panel3.Controls.Add(Me.txtDevShipper)
        Me.JS_Panel3.Controls.Add(Me.JS_Label18)
        Me.JS_Panel3.Controls.Add(Me.txtDevAddress)
        Me.JS_Panel3.Controls.Add(Me.JS_Label17)
        Me.JS_Panel3.Controls.Add(Me.txtDevName)
        Me.JS_Panel3.Controls.Add(Me.JS_Label14)
        Me.JS_Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel3.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel3.Name = "JS_Panel3"
        Me.JS_Panel3.Size = New System.Drawing.Size(992, 150)
        Me.JS_Panel3.TabIndex = 0
        Me.JS_Panel3.Value = 0
        '
        'txtDevDriver
        '
        Me.txtDevDriver.BackColor = System.Drawing.SystemColors.Window
        Me.txtDevDriver.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevDriver.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDevDriver.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevDriver.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevDriver.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevDriver.Border.Class = "TextBoxBorder"
        Me.txtDevDriver.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDevDriver.FocusHighlightEnabled = True
        Me.txtDevDriver.IsASCII = False
        Me.txtDevDriver.Location = New System.Drawing.Point(425, 98)
        Me.txtDevDriver.LockedEdit = True
        Me.txtDevDriver.MaxLength = 100
        Me.txtDevDriver.Name = "txtDevDriver"
        Me.txtDevDriver.PreventEnterBeep = True
        Me.txtDevDriver.Size = New System.Drawing.Size(223, 20)
        Me.txtDevDriver.TabIndex = 13
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(319, 98)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 12
        Me.JS_Label7.Text = "Thông tin lái xe:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'txtDevTruck
        '
        Me.txtDevTruck.BackColor = System.Drawing.SystemColors.Window
        Me.txtDevTruck.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevTruck.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDevTruck.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevTruck.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevTruck.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevTruck.Border.Class = "TextBoxBorder"
        Me.txtDevTruck.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDevTruck.FocusHighlightEnabled = True
        Me.txtDevTruck.IsASCII = False
        Me.txtDevTruck.Location = New System.Drawing.Point(115, 98)
        Me.txtDevTruck.LockedEdit = True
        Me.txtDevTruck.MaxLength = 100
        Me.txtDevTruck.Name = "txtDevTruck"
        Me.txtDevTruck.PreventEnterBeep = True
        Me.txtDevTruck.Size = New System.Drawing.Size(201, 20)
        Me.txtDevTruck.TabIndex = 11
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(12, 98)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 10
        Me.JS_Label10.Text = "Xe giao nhận:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        '
        'txtDevPayment
        '
        Me.txtDevPayment.BackColor = System.Drawing.SystemColors.Window
        Me.txtDevPayment.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevPayment.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDevPayment.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevPayment.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevPayment.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevPayment.Border.Class = "TextBoxBorder"
        Me.txtDevPayment.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDevPayment.FocusHighlightEnabled = True
        Me.txtDevPayment.IsASCII = False
        Me.txtDevPayment.Location = New System.Drawing.Point(115, 120)
        Me.txtDevPayment.LockedEdit = True
        Me.txtDevPayment.MaxLength = 100
        Me.txtDevPayment.Name = "txtDevPayment"
        Me.txtDevPayment.PreventEnterBeep = True
        Me.txtDevPayment.Size = New System.Drawing.Size(533, 20)
        Me.txtDevPayment.TabIndex = 15
        '
        'JS_Label21
        '
        Me.JS_Label21.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.ForeColor = System.Drawing.Color.White
        Me.JS_Label21.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label21.GradientRightToLeft = False
        Me.JS_Label21.Location = New System.Drawing.Point(12, 120)
        Me.JS_Label21.Name = "JS_Label21"
        Me.JS_Label21.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label21.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.TabIndex = 14
        Me.JS_Label21.Text = "Đ.Kiện thanh toán:"
        Me.JS_Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label21.UseGradient = False
        '
        'txtDevReceiver
        '
        Me.txtDevReceiver.BackColor = System.Drawing.SystemColors.Window
        Me.txtDevReceiver.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevReceiver.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDevReceiver.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevReceiver.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevReceiver.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevReceiver.Border.Class = "TextBoxBorder"
        Me.txtDevReceiver.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDevReceiver.FocusHighlightEnabled = True
        Me.txtDevReceiver.IsASCII = False
        Me.txtDevReceiver.Location = New System.Drawing.Point(115, 76)
        Me.txtDevReceiver.LockedEdit = True
        Me.txtDevReceiver.MaxLength = 100
        Me.txtDevReceiver.Name = "txtDevReceiver"
        Me.txtDevReceiver.PreventEnterBeep = True
        Me.txtDevReceiver.Size = New System.Drawing.Size(533, 20)
        Me.txtDevReceiver.TabIndex = 9
        '
        'JS_Label19
        '
        Me.JS_Label19.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.ForeColor = System.Drawing.Color.White
        Me.JS_Label19.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label19.GradientRightToLeft = False
        Me.JS_Label19.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label19.Name = "JS_Label19"
        Me.JS_Label19.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label19.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.TabIndex = 8
        Me.JS_Label19.Text = "Người nhận hàng:"
        Me.JS_Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label19.UseGradient = False
        '
        'txtDevShipper
        '
        Me.txtDevShipper.BackColor = System.Drawing.SystemColors.Window
        Me.txtDevShipper.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevShipper.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDevShipper.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevShipper.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevShipper.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevShipper.Border.Class = "TextBoxBorder"
        Me.txtDevShipper.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDevShipper.FocusHighlightEnabled = True
        Me.txtDevShipper.IsASCII = False
        Me.txtDevShipper.Location = New System.Drawing.Point(115, 54)
        Me.txtDevShipper.LockedEdit = True
        Me.txtDevShipper.MaxLength = 100
        Me.txtDevShipper.Name = "txtDevShipper"
        Me.txtDevShipper.PreventEnterBeep = True
        Me.txtDevShipper.Size = New System.Drawing.Size(533, 20)
        Me.txtDevShipper.TabIndex = 7
        '
        'JS_Label18
        '
        Me.JS_Label18.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.ForeColor = System.Drawing.Color.White
        Me.JS_Label18.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label18.GradientRightToLeft = False
        Me.JS_Label18.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label18.Name = "JS_Label18"
        Me.JS_Label18.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label18.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.TabIndex = 6
        Me.JS_Label18.Text = "Người giao hàng:"
        Me.JS_Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label18.UseGradient = False
        '
        'txtDevAddress
        '
        Me.txtDevAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtDevAddress.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevAddress.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDevAddress.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevAddress.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevAddress.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevAddress.Border.Class = "TextBoxBorder"
        Me.txtDevAddress.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDevAddress.FocusHighlightEnabled = True
        Me.txtDevAddress.IsASCII = False
        Me.txtDevAddress.Location = New System.Drawing.Point(115, 32)
        Me.txtDevAddress.LockedEdit = True
        Me.txtDevAddress.MaxLength = 250
        Me.txtDevAddress.Name = "txtDevAddress"
        Me.txtDevAddress.PreventEnterBeep = True
        Me.txtDevAddress.Size = New System.Drawing.Size(533, 20)
        Me.txtDevAddress.TabIndex = 5
        '
        'JS_Label17
        '
        Me.JS_Label17.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.ForeColor = System.Drawing.Color.White
        Me.JS_Label17.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label17.GradientRightToLeft = False
        Me.JS_Label17.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label17.Name = "JS_Label17"
        Me.JS_Label17.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label17.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.TabIndex = 4
        Me.JS_Label17.Text = "Địa chỉ giao nhận:"
        Me.JS_Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label17.UseGradient = False
        '
        'txtDevName
        '
        Me.txtDevName.BackColor = System.Drawing.SystemColors.Window
        Me.txtDevName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDevName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDevName.Border.Class = "TextBoxBorder"
        Me.txtDevName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDevName.FocusHighlightEnabled = True
        Me.txtDevName.IsASCII = False
        Me.txtDevName.Location = New System.Drawing.Point(115, 10)
        Me.txtDevName.LockedEdit = True
        Me.txtDevName.MaxLength = 250
        Me.txtDevName.Name = "txtDevName"
        Me.txtDevName.PreventEnterBeep = True
        Me.txtDevName.Size = New System.Drawing.Size(533, 20)
        Me.txtDevName.TabIndex = 1
        '
        'JS_Label14
        '
        Me.JS_Label14.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.ForeColor = System.Drawing.Color.White
        Me.JS_Label14.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label14.GradientRightToLeft = False
        Me.JS_Label14.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label14.Name = "JS_Label14"
        Me.JS_Label14.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label14.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.TabIndex = 0
        Me.JS_Label14.Text = "Đơn vị nhận hàng:"
        Me.JS_Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label14.UseGradient = False
        '
        'tabDelivery
        '
        Me.tabDelivery.AttachedControl = Me.SuperTabControlPanel5
        Me.tabDelivery.GlobalItem = False
        Me.tabDelivery.Name = "tabDelivery"
        Me.tabDelivery.Text = "5.Thông tin giao nhận"
        '
        'SuperTabControlPanel7
        '
        Me.SuperTabControlPanel7.Controls.Add(Me.JS_Panel5)
        Me.SuperTabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel7.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel7.Name = "SuperTabControlPanel7"
        Me.SuperTabControlPanel7.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel7.Size = New System.Drawing.Size(1002, 160)
        Me.SuperTabControlPanel7.TabIndex = 0
        Me.SuperTabControlPanel7.TabItem = Me.tabInvoice
        '
        'JS_Panel5
        '
        Me.JS_Panel5.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel5.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel5.Controls.Add(Me.txtInvNo)
        Me.JS_Panel5.Controls.Add(Me.JS_Label50)
        Me.JS_Panel5.Controls.Add(Me.cldInvDate)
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
        Me.JS_Panel5.Controls.Add(Me.JS_GroupBox2)
        Me.JS_Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel5.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel5.Name = "JS_Panel5"
        Me.JS_Panel5.Size = New System.Drawing.Size(992, 150)
        Me.JS_Panel5.TabIndex = 0
        Me.JS_Panel5.Value = 0
        '
        'txtInvNo
        '
        Me.txtInvNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtInvNo.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvNo.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvNo.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvNo.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvNo.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvNo.Border.Class = "TextBoxBorder"
        Me.txtInvNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvNo.FocusHighlightEnabled = True
        Me.txtInvNo.IsASCII = False
        Me.txtInvNo.Location = New System.Drawing.Point(482, 10)
        Me.txtInvNo.LockedEdit = True
        Me.txtInvNo.MaxLength = 50
        Me.txtInvNo.Name = "txtInvNo"
        Me.txtInvNo.PreventEnterBeep = True
        Me.txtInvNo.Size = New System.Drawing.Size(80, 20)
        Me.txtInvNo.TabIndex = 5
        '
        'JS_Label50
        '
        Me.JS_Label50.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label50.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label50.ForeColor = System.Drawing.Color.White
        Me.JS_Label50.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label50.GradientRightToLeft = False
        Me.JS_Label50.Location = New System.Drawing.Point(401, 10)
        Me.JS_Label50.Name = "JS_Label50"
        Me.JS_Label50.Size = New System.Drawing.Size(78, 20)
        Me.JS_Label50.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label50.TabIndex = 4
        Me.JS_Label50.Text = "Số Invoice:"
        Me.JS_Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label50.UseGradient = False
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
        Me.cldInvDate.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.cldInvDate.TabIndex = 11
        Me.cldInvDate.Text = "22072013"
        Me.cldInvDate.Value = New Date(2013, 7, 22, 0, 0, 0, 0)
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
        Me.txtInvRemarks.Size = New System.Drawing.Size(528, 20)
        Me.txtInvRemarks.TabIndex = 23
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
        Me.JS_Label29.TabIndex = 22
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
        Me.txtInvBuyer.Size = New System.Drawing.Size(329, 20)
        Me.txtInvBuyer.TabIndex = 21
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
        Me.JS_Label27.TabIndex = 20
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
        Me.txtInvMode.TabIndex = 19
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
        Me.JS_Label28.TabIndex = 18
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
        Me.JS_Label16.TabIndex = 6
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
        Me.txtInvSeri.TabIndex = 7
        '
        'JS_Label24
        '
        Me.JS_Label24.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.ForeColor = System.Drawing.Color.White
        Me.JS_Label24.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label24.GradientRightToLeft = False
    End Sub

End Class
