<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SI_frmScheduleSIDetail
    Inherits Cyvotor.Libs.JS_Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SI_frmScheduleSIDetail))
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.cldSODate = New Cyvotor.Libs.JS_Date()
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label()
        Me.txtVolUMID = New Cyvotor.Libs.JS_TextBox()
        Me.txtInvUMID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label()
        Me.nudVolQty = New Cyvotor.Libs.JS_NumericUpDown()
        Me.nudInvQty = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.cldDate2 = New Cyvotor.Libs.JS_Date()
        Me.cldDate1 = New Cyvotor.Libs.JS_Date()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.txtItemName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.txtItemID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.txtSOID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudVolQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInvQty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.cldSODate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label9)
        Me.JS_Panel1.Controls.Add(Me.txtVolUMID)
        Me.JS_Panel1.Controls.Add(Me.txtInvUMID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label8)
        Me.JS_Panel1.Controls.Add(Me.nudVolQty)
        Me.JS_Panel1.Controls.Add(Me.nudInvQty)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.cldDate2)
        Me.JS_Panel1.Controls.Add(Me.cldDate1)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.txtItemName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.txtItemID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtSOID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(399, 148)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'cldSODate
        '
        '
        '
        '
        Me.cldSODate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldSODate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldSODate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldSODate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldSODate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldSODate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldSODate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldSODate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldSODate.FocusHighlightEnabled = True
        Me.cldSODate.Format = "dd/MM/yyyy"
        Me.cldSODate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldSODate.Location = New System.Drawing.Point(278, 14)
        Me.cldSODate.LockedEdit = True
        Me.cldSODate.Mask = "00/00/0000"
        Me.cldSODate.Name = "cldSODate"
        Me.cldSODate.Size = New System.Drawing.Size(104, 20)
        Me.cldSODate.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.cldSODate.TabIndex = 3
        Me.cldSODate.Text = "06052015"
        Me.cldSODate.Value = New Date(2015, 5, 6, 0, 0, 0, 0)
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(219, 14)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(57, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 2
        Me.JS_Label9.Text = "Ngày SO:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
        '
        'txtVolUMID
        '
        Me.txtVolUMID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtVolUMID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVolUMID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtVolUMID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVolUMID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVolUMID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVolUMID.Border.Class = "TextBoxBorder"
        Me.txtVolUMID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVolUMID.Enabled = False
        Me.txtVolUMID.FocusHighlightEnabled = True
        Me.txtVolUMID.IsASCII = False
        Me.txtVolUMID.Location = New System.Drawing.Point(331, 48)
        Me.txtVolUMID.LockedEdit = False
        Me.txtVolUMID.Name = "txtVolUMID"
        Me.txtVolUMID.PreventEnterBeep = True
        Me.txtVolUMID.Size = New System.Drawing.Size(51, 20)
        Me.txtVolUMID.TabIndex = 8
        '
        'txtInvUMID
        '
        Me.txtInvUMID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtInvUMID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvUMID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvUMID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvUMID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvUMID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvUMID.Border.Class = "TextBoxBorder"
        Me.txtInvUMID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvUMID.Enabled = False
        Me.txtInvUMID.FocusHighlightEnabled = True
        Me.txtInvUMID.IsASCII = False
        Me.txtInvUMID.Location = New System.Drawing.Point(278, 48)
        Me.txtInvUMID.LockedEdit = False
        Me.txtInvUMID.Name = "txtInvUMID"
        Me.txtInvUMID.PreventEnterBeep = True
        Me.txtInvUMID.Size = New System.Drawing.Size(51, 20)
        Me.txtInvUMID.TabIndex = 7
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(219, 48)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(57, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 6
        Me.JS_Label8.Text = "ĐVT:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'nudVolQty
        '
        Me.nudVolQty.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudVolQty.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudVolQty.DecimalPlaces = 2
        Me.nudVolQty.Enabled = False
        Me.nudVolQty.FocusColor = System.Drawing.Color.Yellow
        Me.nudVolQty.Location = New System.Drawing.Point(278, 114)
        Me.nudVolQty.LockedEdit = False
        Me.nudVolQty.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudVolQty.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudVolQty.Name = "nudVolQty"
        Me.nudVolQty.Size = New System.Drawing.Size(104, 20)
        Me.nudVolQty.TabIndex = 18
        Me.nudVolQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudVolQty.ThousandsSeparator = True
        '
        'nudInvQty
        '
        Me.nudInvQty.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudInvQty.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudInvQty.DecimalPlaces = 2
        Me.nudInvQty.Enabled = False
        Me.nudInvQty.FocusColor = System.Drawing.Color.Yellow
        Me.nudInvQty.Location = New System.Drawing.Point(278, 92)
        Me.nudInvQty.LockedEdit = False
        Me.nudInvQty.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudInvQty.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudInvQty.Name = "nudInvQty"
        Me.nudInvQty.Size = New System.Drawing.Size(104, 20)
        Me.nudInvQty.TabIndex = 16
        Me.nudInvQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudInvQty.ThousandsSeparator = True
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(179, 114)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(97, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 17
        Me.JS_Label6.Text = "Số lượng (ĐVT 2):"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(179, 92)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(97, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 15
        Me.JS_Label7.Text = "Số lượng (ĐVT 1):"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'cldDate2
        '
        '
        '
        '
        Me.cldDate2.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate2.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDate2.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate2.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate2.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate2.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDate2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldDate2.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldDate2.FocusHighlightEnabled = True
        Me.cldDate2.Format = "dd/MM/yyyy"
        Me.cldDate2.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDate2.Location = New System.Drawing.Point(93, 114)
        Me.cldDate2.LockedEdit = True
        Me.cldDate2.Mask = "00/00/0000"
        Me.cldDate2.Name = "cldDate2"
        Me.cldDate2.Size = New System.Drawing.Size(80, 20)
        Me.cldDate2.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.cldDate2.TabIndex = 14
        Me.cldDate2.Text = "06052015"
        Me.cldDate2.Value = New Date(2015, 5, 6, 0, 0, 0, 0)
        '
        'cldDate1
        '
        '
        '
        '
        Me.cldDate1.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate1.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDate1.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate1.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate1.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate1.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDate1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldDate1.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldDate1.FocusHighlightEnabled = True
        Me.cldDate1.Format = "dd/MM/yyyy"
        Me.cldDate1.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDate1.Location = New System.Drawing.Point(93, 92)
        Me.cldDate1.LockedEdit = True
        Me.cldDate1.Mask = "00/00/0000"
        Me.cldDate1.Name = "cldDate1"
        Me.cldDate1.Size = New System.Drawing.Size(80, 20)
        Me.cldDate1.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.cldDate1.TabIndex = 12
        Me.cldDate1.Text = "06052015"
        Me.cldDate1.Value = New Date(2015, 5, 6, 0, 0, 0, 0)
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(16, 114)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(75, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 13
        Me.JS_Label5.Text = "Đến ngày:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(16, 92)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(75, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 11
        Me.JS_Label4.Text = "Từ ngày:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'txtItemName
        '
        Me.txtItemName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtItemName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtItemName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemName.Border.Class = "TextBoxBorder"
        Me.txtItemName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtItemName.Enabled = False
        Me.txtItemName.FocusHighlightEnabled = True
        Me.txtItemName.IsASCII = False
        Me.txtItemName.Location = New System.Drawing.Point(93, 70)
        Me.txtItemName.LockedEdit = False
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.PreventEnterBeep = True
        Me.txtItemName.Size = New System.Drawing.Size(289, 20)
        Me.txtItemName.TabIndex = 10
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(16, 70)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(75, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 9
        Me.JS_Label3.Text = "Tên hàng:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'txtItemID
        '
        Me.txtItemID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtItemID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtItemID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemID.Border.Class = "TextBoxBorder"
        Me.txtItemID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtItemID.Enabled = False
        Me.txtItemID.FocusHighlightEnabled = True
        Me.txtItemID.IsASCII = False
        Me.txtItemID.Location = New System.Drawing.Point(93, 48)
        Me.txtItemID.LockedEdit = False
        Me.txtItemID.Name = "txtItemID"
        Me.txtItemID.PreventEnterBeep = True
        Me.txtItemID.Size = New System.Drawing.Size(120, 20)
        Me.txtItemID.TabIndex = 5
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(16, 48)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(75, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 4
        Me.JS_Label2.Text = "Mã hàng:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'txtSOID
        '
        Me.txtSOID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtSOID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSOID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtSOID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSOID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSOID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSOID.Border.Class = "TextBoxBorder"
        Me.txtSOID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSOID.Enabled = False
        Me.txtSOID.FocusHighlightEnabled = True
        Me.txtSOID.IsASCII = False
        Me.txtSOID.Location = New System.Drawing.Point(93, 14)
        Me.txtSOID.LockedEdit = False
        Me.txtSOID.Name = "txtSOID"
        Me.txtSOID.PreventEnterBeep = True
        Me.txtSOID.Size = New System.Drawing.Size(120, 20)
        Me.txtSOID.TabIndex = 1
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(16, 14)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(75, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Đơn hàng:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddImage = CType(resources.GetObject("JS_ActionBar1.AddImage"), System.Drawing.Image)
        Me.JS_ActionBar1.AddText = "&Thêm"
        Me.JS_ActionBar1.AddVisible = False
        Me.JS_ActionBar1.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBar1.BarVisible = False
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
        Me.JS_ActionBar1.DelVisible = False
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 159)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(399, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 1
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'SI_frmScheduleSIDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(405, 188)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Controls.Add(Me.JS_Panel1)
        Me.KeyPreview = True
        Me.Name = "SI_frmScheduleSIDetail"
        Me.Text = "Thay đổi lịch"
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.nudVolQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInvQty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents txtItemName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtItemID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtSOID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtVolUMID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtInvUMID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudVolQty As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudInvQty As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldDate2 As Cyvotor.Libs.JS_Date
    Friend WithEvents cldDate1 As Cyvotor.Libs.JS_Date
    Friend WithEvents cldSODate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label9 As Cyvotor.Libs.JS_Label
End Class
