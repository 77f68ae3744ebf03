Partial Class SI_frmSellingItem
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(SI_frmSellingItem))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.JS_Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label33.UseGradient = False
        Me.txtCusItem.BackColor = System.Drawing.SystemColors.Window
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
        Me.txtCusContract.BackColor = System.Drawing.SystemColors.Window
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
        Me.txtCusNumber.BackColor = System.Drawing.SystemColors.Window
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
        Me.cldCusDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cldCusDate.TabIndex = 5
        Me.cldCusDate.Text = "22072013"
        Me.cldCusDate.Value = New Date(2013, 7, 22, 0, 0, 0, 0)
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
        Me.SuperTabItem7.AttachedControl = Me.SuperTabControlPanel7
        Me.SuperTabItem7.GlobalItem = False
        Me.SuperTabItem7.Name = "SuperTabItem7"
        Me.SuperTabItem7.Text = "4.Thông tin hóa đơn"
        Me.SuperTabControlPanel5.Controls.Add(Me.JS_Panel3)
        Me.SuperTabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        Me.SuperTabControlPanel5.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(1002, 183)
        Me.SuperTabControlPanel5.TabIndex = 0
        Me.SuperTabControlPanel5.TabItem = Me.SuperTabItem5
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
        Me.JS_Panel3.Size = New System.Drawing.Size(992, 173)
        Me.JS_Panel3.TabIndex = 0
        Me.JS_Panel3.Value = 0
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
        Me.SuperTabItem5.AttachedControl = Me.SuperTabControlPanel5
        Me.SuperTabItem5.GlobalItem = False
        Me.SuperTabItem5.Name = "SuperTabItem5"
        Me.SuperTabItem5.Text = "5.Thông tin giao nhận"
        Me.lblSOID.Name = "lblSOID"
        Me.lblSOID.Stretch = True
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "2.Phiếu bán hàng"
        Me.SuperTabControlPanel1.Controls.Add(Me.dgvList)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(1002, 670)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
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
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.None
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
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "1.Danh sách"
        Me.lblMRowID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblMRowID.Name = "lblMRowID"
        Me.lblMRowID.Stretch = True
        Me.lblMRowID.Width = 10
        Me.lblStampID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblStampID.Name = "lblStampID"
        Me.lblStampID.Stretch = True
        Me.lblStampID.Width = 10
        Me.lblIRSMRowID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblIRSMRowID.Name = "lblIRSMRowID"
        Me.lblIRSMRowID.Stretch = True
        Me.lblIRSMRowID.Width = 10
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
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.[Near]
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
        Me.SuperTooltip1.DefaultTooltipSettings = New DevComponents.DotNetBar.SuperTooltipInfo("", "", "", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 14!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.SuperTabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "SI_frmSellingItem"
        Me.Text = "Phiếu bán hàng"
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.SuperTabControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl3.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel8.ResumeLayout(False)
        CType(Me.dgvAcct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SuperTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl2.ResumeLayout(False)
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
        Me.SuperTabControlPanel7.ResumeLayout(False)
        Me.JS_Panel5.ResumeLayout(False)
        CType(Me.nudInvValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_GroupBox2.ResumeLayout(False)
        Me.SuperTabControlPanel5.ResumeLayout(False)
        Me.JS_Panel3.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
