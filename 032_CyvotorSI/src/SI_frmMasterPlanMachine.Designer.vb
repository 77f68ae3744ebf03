<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SI_frmMasterPlanMachine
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
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.btnClose = New Cyvotor.Libs.JS_Button()
        Me.nudDayHour = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label13 = New Cyvotor.Libs.JS_Label()
        Me.nudProductivity = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.txtMachineID = New Cyvotor.Libs.JS_TextBox()
        Me.btnSelect = New Cyvotor.Libs.JS_Button()
        Me.btnInsert = New DevComponents.DotNetBar.ButtonItem()
        Me.cldDate2 = New Cyvotor.Libs.JS_Date()
        Me.cldDate1 = New Cyvotor.Libs.JS_Date()
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label()
        Me.nudWorkHour = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label()
        Me.txtItemName = New Cyvotor.Libs.JS_TextBox()
        Me.nudInvQty = New Cyvotor.Libs.JS_NumericUpDown()
        Me.txtInvUMID = New Cyvotor.Libs.JS_TextBox()
        Me.txtItemID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgvPlan = New Cyvotor.Libs.JS_GridX()
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.dgvMachine = New Cyvotor.Libs.JS_GridX()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.JS_Panel4 = New Cyvotor.Libs.JS_Panel()
        Me.ChartGantt = New Braincase.GanttChart.Chart()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudDayHour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudProductivity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWorkHour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInvQty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.dgvMachine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.btnClose)
        Me.JS_Panel1.Controls.Add(Me.nudDayHour)
        Me.JS_Panel1.Controls.Add(Me.JS_Label13)
        Me.JS_Panel1.Controls.Add(Me.nudProductivity)
        Me.JS_Panel1.Controls.Add(Me.JS_Label12)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.txtMachineID)
        Me.JS_Panel1.Controls.Add(Me.btnSelect)
        Me.JS_Panel1.Controls.Add(Me.cldDate2)
        Me.JS_Panel1.Controls.Add(Me.cldDate1)
        Me.JS_Panel1.Controls.Add(Me.JS_Label10)
        Me.JS_Panel1.Controls.Add(Me.JS_Label9)
        Me.JS_Panel1.Controls.Add(Me.nudWorkHour)
        Me.JS_Panel1.Controls.Add(Me.JS_Label8)
        Me.JS_Panel1.Controls.Add(Me.txtItemName)
        Me.JS_Panel1.Controls.Add(Me.nudInvQty)
        Me.JS_Panel1.Controls.Add(Me.txtInvUMID)
        Me.JS_Panel1.Controls.Add(Me.txtItemID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(1178, 85)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'btnClose
        '
        Me.btnClose.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnClose.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnClose.Image = My.Resources.Resources.Home
        Me.btnClose.Location = New System.Drawing.Point(738, 54)
        Me.btnClose.LockedEdit = False
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(67, 20)
        Me.btnClose.Style = CType(6, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnClose.TabIndex = 22
        Me.btnClose.Tag2 = Nothing
        Me.btnClose.Text = "Đóng"
        Me.btnClose.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'nudDayHour
        '
        Me.nudDayHour.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudDayHour.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudDayHour.DecimalPlaces = 2
        Me.nudDayHour.Enabled = False
        Me.nudDayHour.FocusColor = System.Drawing.Color.Yellow
        Me.nudDayHour.Location = New System.Drawing.Point(338, 54)
        Me.nudDayHour.LockedEdit = False
        Me.nudDayHour.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudDayHour.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudDayHour.Name = "nudDayHour"
        Me.nudDayHour.Size = New System.Drawing.Size(60, 20)
        Me.nudDayHour.TabIndex = 21
        Me.nudDayHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDayHour.ThousandsSeparator = True
        '
        'JS_Label13
        '
        Me.JS_Label13.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.ForeColor = System.Drawing.Color.White
        Me.JS_Label13.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label13.GradientRightToLeft = False
        Me.JS_Label13.Location = New System.Drawing.Point(253, 54)
        Me.JS_Label13.Name = "JS_Label13"
        Me.JS_Label13.Size = New System.Drawing.Size(83, 20)
        Me.JS_Label13.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.TabIndex = 20
        Me.JS_Label13.Text = "Giờ chạy/ngày:"
        Me.JS_Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label13.UseGradient = False
        '
        'nudProductivity
        '
        Me.nudProductivity.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudProductivity.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudProductivity.DecimalPlaces = 2
        Me.nudProductivity.Enabled = False
        Me.nudProductivity.FocusColor = System.Drawing.Color.Yellow
        Me.nudProductivity.Location = New System.Drawing.Point(505, 54)
        Me.nudProductivity.LockedEdit = False
        Me.nudProductivity.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudProductivity.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudProductivity.Name = "nudProductivity"
        Me.nudProductivity.Size = New System.Drawing.Size(61, 20)
        Me.nudProductivity.TabIndex = 19
        Me.nudProductivity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudProductivity.ThousandsSeparator = True
        '
        'JS_Label12
        '
        Me.JS_Label12.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.ForeColor = System.Drawing.Color.White
        Me.JS_Label12.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label12.GradientRightToLeft = False
        Me.JS_Label12.Location = New System.Drawing.Point(404, 54)
        Me.JS_Label12.Name = "JS_Label12"
        Me.JS_Label12.Size = New System.Drawing.Size(98, 20)
        Me.JS_Label12.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.TabIndex = 18
        Me.JS_Label12.Text = "Năng suất 1 giờ:"
        Me.JS_Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label12.UseGradient = False
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(14, 54)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 17
        Me.JS_Label6.Text = "Máy chạy:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'txtMachineID
        '
        Me.txtMachineID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtMachineID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMachineID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMachineID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMachineID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMachineID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMachineID.Border.Class = "TextBoxBorder"
        Me.txtMachineID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMachineID.Enabled = False
        Me.txtMachineID.FocusHighlightEnabled = True
        Me.txtMachineID.IsASCII = False
        Me.txtMachineID.Location = New System.Drawing.Point(96, 54)
        Me.txtMachineID.LockedEdit = False
        Me.txtMachineID.Name = "txtMachineID"
        Me.txtMachineID.PreventEnterBeep = True
        Me.txtMachineID.Size = New System.Drawing.Size(150, 20)
        Me.txtMachineID.TabIndex = 16
        '
        'btnSelect
        '
        Me.btnSelect.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSelect.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnSelect.Image = My.Resources.Resources.Edit
        Me.btnSelect.Location = New System.Drawing.Point(738, 32)
        Me.btnSelect.LockedEdit = False
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(67, 20)
        Me.btnSelect.Style = CType(6, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnSelect.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnInsert})
        Me.btnSelect.TabIndex = 15
        Me.btnSelect.Tag2 = Nothing
        Me.btnSelect.Text = "Chọn"
        Me.btnSelect.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'btnInsert
        '
        Me.btnInsert.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnInsert.GlobalItem = False
        Me.btnInsert.Image = My.Resources.Resources.Tag
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Text = "Điều chỉnh KH chạy máy"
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
        Me.cldDate2.Location = New System.Drawing.Point(652, 54)
        Me.cldDate2.LockedEdit = False
        Me.cldDate2.Mask = "00/00/0000"
        Me.cldDate2.Name = "cldDate2"
        Me.cldDate2.Size = New System.Drawing.Size(80, 20)
        Me.cldDate2.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.cldDate2.TabIndex = 13
        Me.cldDate2.Text = "13072015"
        Me.cldDate2.Value = New Date(2015, 7, 13, 0, 0, 0, 0)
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
        Me.cldDate1.Location = New System.Drawing.Point(652, 32)
        Me.cldDate1.LockedEdit = False
        Me.cldDate1.Mask = "00/00/0000"
        Me.cldDate1.Name = "cldDate1"
        Me.cldDate1.Size = New System.Drawing.Size(80, 20)
        Me.cldDate1.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.cldDate1.TabIndex = 12
        Me.cldDate1.Text = "13072015"
        Me.cldDate1.Value = New Date(2015, 7, 13, 0, 0, 0, 0)
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(573, 54)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(77, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 11
        Me.JS_Label10.Text = "Ngày kết thúc:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(573, 32)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(77, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 10
        Me.JS_Label9.Text = "Ngày bắt đầu:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
        '
        'nudWorkHour
        '
        Me.nudWorkHour.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudWorkHour.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudWorkHour.DecimalPlaces = 2
        Me.nudWorkHour.Enabled = False
        Me.nudWorkHour.FocusColor = System.Drawing.Color.Yellow
        Me.nudWorkHour.Location = New System.Drawing.Point(505, 32)
        Me.nudWorkHour.LockedEdit = False
        Me.nudWorkHour.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudWorkHour.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudWorkHour.Name = "nudWorkHour"
        Me.nudWorkHour.Size = New System.Drawing.Size(61, 20)
        Me.nudWorkHour.TabIndex = 9
        Me.nudWorkHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudWorkHour.ThousandsSeparator = True
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(404, 32)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(98, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 8
        Me.JS_Label8.Text = "Thời gian SX (giờ):"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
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
        Me.txtItemName.Location = New System.Drawing.Point(96, 32)
        Me.txtItemName.LockedEdit = False
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.PreventEnterBeep = True
        Me.txtItemName.Size = New System.Drawing.Size(302, 20)
        Me.txtItemName.TabIndex = 7
        '
        'nudInvQty
        '
        Me.nudInvQty.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudInvQty.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudInvQty.DecimalPlaces = 2
        Me.nudInvQty.Enabled = False
        Me.nudInvQty.FocusColor = System.Drawing.Color.Yellow
        Me.nudInvQty.Location = New System.Drawing.Point(486, 10)
        Me.nudInvQty.LockedEdit = False
        Me.nudInvQty.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudInvQty.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudInvQty.Name = "nudInvQty"
        Me.nudInvQty.Size = New System.Drawing.Size(80, 20)
        Me.nudInvQty.TabIndex = 6
        Me.nudInvQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudInvQty.ThousandsSeparator = True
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
        Me.txtInvUMID.Location = New System.Drawing.Point(338, 10)
        Me.txtInvUMID.LockedEdit = False
        Me.txtInvUMID.Name = "txtInvUMID"
        Me.txtInvUMID.PreventEnterBeep = True
        Me.txtInvUMID.Size = New System.Drawing.Size(60, 20)
        Me.txtInvUMID.TabIndex = 5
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
        Me.txtItemID.Location = New System.Drawing.Point(96, 10)
        Me.txtItemID.LockedEdit = False
        Me.txtItemID.Name = "txtItemID"
        Me.txtItemID.PreventEnterBeep = True
        Me.txtItemID.Size = New System.Drawing.Size(150, 20)
        Me.txtItemID.TabIndex = 4
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(404, 10)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 3
        Me.JS_Label4.Text = "Số lượng:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(253, 10)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(83, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 2
        Me.JS_Label3.Text = "Đơn vị tính:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(14, 32)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 1
        Me.JS_Label2.Text = "Tên Sản phẩm:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(14, 10)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Mã Sản phẩm:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label5.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(3, 88)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(1178, 5)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 1
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.Panel1)
        Me.JS_Panel2.Controls.Add(Me.JS_Label11)
        Me.JS_Panel2.Controls.Add(Me.Panel2)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.JS_Panel2.Location = New System.Drawing.Point(3, 93)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(522, 465)
        Me.JS_Panel2.TabIndex = 2
        Me.JS_Panel2.Value = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvPlan)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 263)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(522, 202)
        Me.Panel1.TabIndex = 3
        '
        'dgvPlan
        '
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.Linen
        Me.dgvPlan.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle25
        Me.dgvPlan.AutoColumnsName = True
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPlan.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.dgvPlan.ControlAutoShow = True
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPlan.DefaultCellStyle = DataGridViewCellStyle27
        Me.dgvPlan.EnabledTop = True
        Me.dgvPlan.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvPlan.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvPlan.IsFindAuto = True
        Me.dgvPlan.IsHideZero = True
        Me.dgvPlan.IsMenu = False
        Me.dgvPlan.IsSearchBarEnable = True
        Me.dgvPlan.IsShow = False
        Me.dgvPlan.IsUseAdvMenu = False
        Me.dgvPlan.IsUsedID = False
        Me.dgvPlan.IsUseSearchBar = True
        Me.dgvPlan.IsUseSummaryBar = True
        Me.dgvPlan.Location = New System.Drawing.Point(36, 22)
        Me.dgvPlan.LockedEdit = False
        Me.dgvPlan.Name = "dgvPlan"
        Me.dgvPlan.ShowRowNumber = True
        Me.dgvPlan.Size = New System.Drawing.Size(218, 104)
        Me.dgvPlan.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvPlan.SQLException = ""
        Me.dgvPlan.SQLNoRow = ""
        Me.dgvPlan.SQLOrder = ""
        Me.dgvPlan.SQLResult = ""
        Me.dgvPlan.SQLSelect = ""
        Me.dgvPlan.SQLWhere = ""
        Me.dgvPlan.TabIndex = 1
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label11.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(0, 258)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(522, 5)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 2
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.dgvMachine)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(522, 258)
        Me.Panel2.TabIndex = 4
        '
        'dgvMachine
        '
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.Linen
        Me.dgvMachine.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle28
        Me.dgvMachine.AutoColumnsName = True
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMachine.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.dgvMachine.ControlAutoShow = True
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMachine.DefaultCellStyle = DataGridViewCellStyle30
        Me.dgvMachine.EnabledTop = True
        Me.dgvMachine.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvMachine.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvMachine.IsFindAuto = True
        Me.dgvMachine.IsHideZero = True
        Me.dgvMachine.IsMenu = False
        Me.dgvMachine.IsSearchBarEnable = True
        Me.dgvMachine.IsShow = False
        Me.dgvMachine.IsUseAdvMenu = False
        Me.dgvMachine.IsUsedID = False
        Me.dgvMachine.IsUseSearchBar = True
        Me.dgvMachine.IsUseSummaryBar = True
        Me.dgvMachine.Location = New System.Drawing.Point(26, 29)
        Me.dgvMachine.LockedEdit = False
        Me.dgvMachine.Name = "dgvMachine"
        Me.dgvMachine.ShowRowNumber = True
        Me.dgvMachine.Size = New System.Drawing.Size(217, 84)
        Me.dgvMachine.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvMachine.SQLException = ""
        Me.dgvMachine.SQLNoRow = ""
        Me.dgvMachine.SQLOrder = ""
        Me.dgvMachine.SQLResult = ""
        Me.dgvMachine.SQLSelect = ""
        Me.dgvMachine.SQLWhere = ""
        Me.dgvMachine.TabIndex = 0
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label7.Dock = System.Windows.Forms.DockStyle.Left
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(525, 93)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(5, 465)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 5
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'JS_Panel4
        '
        Me.JS_Panel4.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel4.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel4.Controls.Add(Me.ChartGantt)
        Me.JS_Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel4.Location = New System.Drawing.Point(530, 93)
        Me.JS_Panel4.Name = "JS_Panel4"
        Me.JS_Panel4.Padding = New System.Windows.Forms.Padding(5)
        Me.JS_Panel4.Size = New System.Drawing.Size(651, 465)
        Me.JS_Panel4.TabIndex = 6
        Me.JS_Panel4.Value = 0
        '
        'ChartGantt
        '
        Me.ChartGantt.AllowTaskDragDrop = False
        Me.ChartGantt.AutoScroll = True
        Me.ChartGantt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartGantt.FullDateStringFormat = Nothing
        Me.ChartGantt.Location = New System.Drawing.Point(5, 5)
        Me.ChartGantt.Margin = New System.Windows.Forms.Padding(0)
        Me.ChartGantt.Name = "ChartGantt"
        Me.ChartGantt.Size = New System.Drawing.Size(641, 455)
        Me.ChartGantt.TabIndex = 1
        Me.ChartGantt.TimeScaleDisplay = Braincase.GanttChart.TimeScaleDisplay.Day
        '
        'SI_frmMasterPlanMachine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1184, 561)
        Me.Controls.Add(Me.JS_Panel4)
        Me.Controls.Add(Me.JS_Label7)
        Me.Controls.Add(Me.JS_Panel2)
        Me.Controls.Add(Me.JS_Label5)
        Me.Controls.Add(Me.JS_Panel1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SI_frmMasterPlanMachine"
        Me.Text = "Lịch chạy máy"
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.nudDayHour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudProductivity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWorkHour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInvQty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvPlan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.dgvMachine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Panel2 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Panel4 As Cyvotor.Libs.JS_Panel
    Friend WithEvents dgvMachine As Cyvotor.Libs.JS_GridX
    Friend WithEvents dgvPlan As Cyvotor.Libs.JS_GridX
    Friend WithEvents ChartGantt As Braincase.GanttChart.Chart
    Friend WithEvents txtItemID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtItemName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents nudInvQty As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents txtInvUMID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents nudWorkHour As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label9 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label10 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldDate2 As Cyvotor.Libs.JS_Date
    Friend WithEvents cldDate1 As Cyvotor.Libs.JS_Date
    Friend WithEvents btnSelect As Cyvotor.Libs.JS_Button
    Friend WithEvents txtMachineID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label11 As Cyvotor.Libs.JS_Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents nudProductivity As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label12 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudDayHour As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label13 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnClose As Cyvotor.Libs.JS_Button
    Friend WithEvents btnInsert As DevComponents.DotNetBar.ButtonItem
End Class
