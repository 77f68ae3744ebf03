<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Config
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Config))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.JS_GroupBox1 = New Cyvotor.Libs.JS_GroupBox()
        Me.txtSQLLAN = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.txtSQLPass = New Cyvotor.Libs.JS_TextBox()
        Me.txtSQLLogin = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.txtSQLData = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.txtSQLServer = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.txtPass = New Cyvotor.Libs.JS_TextBox()
        Me.dgvList = New Cyvotor.Libs.JS_Grid()
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.btnSys = New DevComponents.DotNetBar.ButtonItem()
        Me.btnMaint = New DevComponents.DotNetBar.ButtonItem()
        Me.btnReg = New DevComponents.DotNetBar.ButtonItem()
        Me.lblRowID = New DevComponents.DotNetBar.LabelItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.JS_GroupBox1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddImage = CType(resources.GetObject("JS_ActionBar1.AddImage"), System.Drawing.Image)
        Me.JS_ActionBar1.AddText = "&Thêm"
        Me.JS_ActionBar1.AddVisible = True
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
        Me.JS_ActionBar1.DelVisible = True
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 331)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(451, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 2
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'JS_GroupBox1
        '
        Me.JS_GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox1.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox1.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox1.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.BackwardDiagonal
        Me.JS_GroupBox1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox1.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox1.BorderThickness = 1.0!
        Me.JS_GroupBox1.BorderTitle = False
        Me.JS_GroupBox1.Controls.Add(Me.txtSQLLAN)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label5)
        Me.JS_GroupBox1.Controls.Add(Me.txtSQLPass)
        Me.JS_GroupBox1.Controls.Add(Me.txtSQLLogin)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label4)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label3)
        Me.JS_GroupBox1.Controls.Add(Me.txtSQLData)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label2)
        Me.JS_GroupBox1.Controls.Add(Me.txtSQLServer)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label1)
        Me.JS_GroupBox1.Controls.Add(Me.txtPass)
        Me.JS_GroupBox1.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_GroupBox1.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox1.Location = New System.Drawing.Point(3, 28)
        Me.JS_GroupBox1.Name = "JS_GroupBox1"
        Me.JS_GroupBox1.PaintGroupBox = True
        Me.JS_GroupBox1.RoundCorners = 3
        Me.JS_GroupBox1.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox1.ShadowControl = False
        Me.JS_GroupBox1.ShadowThickness = 3
        Me.JS_GroupBox1.Size = New System.Drawing.Size(451, 120)
        Me.JS_GroupBox1.TabIndex = 0
        Me.JS_GroupBox1.TabStop = False
        Me.JS_GroupBox1.Text = "Thông số kết nối"
        Me.JS_GroupBox1.Value = CType(0, Byte)
        '
        'txtSQLLAN
        '
        Me.txtSQLLAN.BackColor = System.Drawing.SystemColors.Window
        Me.txtSQLLAN.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQLLAN.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtSQLLAN.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQLLAN.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQLLAN.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQLLAN.Border.Class = "TextBoxBorder"
        Me.txtSQLLAN.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSQLLAN.FocusHighlightEnabled = True
        Me.txtSQLLAN.IsASCII = False
        Me.txtSQLLAN.Location = New System.Drawing.Point(125, 21)
        Me.txtSQLLAN.LockedEdit = True
        Me.txtSQLLAN.Name = "txtSQLLAN"
        Me.txtSQLLAN.PreventEnterBeep = True
        Me.txtSQLLAN.Size = New System.Drawing.Size(313, 20)
        Me.txtSQLLAN.TabIndex = 1
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(12, 21)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(111, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 0
        Me.JS_Label5.Text = "Địa chỉ Server LAN:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'txtSQLPass
        '
        Me.txtSQLPass.BackColor = System.Drawing.SystemColors.Window
        Me.txtSQLPass.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQLPass.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtSQLPass.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQLPass.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQLPass.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQLPass.Border.Class = "TextBoxBorder"
        Me.txtSQLPass.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSQLPass.FocusHighlightEnabled = True
        Me.txtSQLPass.IsASCII = False
        Me.txtSQLPass.Location = New System.Drawing.Point(263, 87)
        Me.txtSQLPass.LockedEdit = True
        Me.txtSQLPass.Name = "txtSQLPass"
        Me.txtSQLPass.PreventEnterBeep = True
        Me.txtSQLPass.Size = New System.Drawing.Size(175, 20)
        Me.txtSQLPass.TabIndex = 13
        Me.txtSQLPass.UseSystemPasswordChar = True
        '
        'txtSQLLogin
        '
        Me.txtSQLLogin.BackColor = System.Drawing.SystemColors.Window
        Me.txtSQLLogin.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQLLogin.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtSQLLogin.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQLLogin.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQLLogin.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQLLogin.Border.Class = "TextBoxBorder"
        Me.txtSQLLogin.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSQLLogin.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtSQLLogin.FocusHighlightEnabled = True
        Me.txtSQLLogin.IsASCII = False
        Me.txtSQLLogin.Location = New System.Drawing.Point(125, 87)
        Me.txtSQLLogin.LockedEdit = True
        Me.txtSQLLogin.Name = "txtSQLLogin"
        Me.txtSQLLogin.PreventEnterBeep = True
        Me.txtSQLLogin.Size = New System.Drawing.Size(73, 20)
        Me.txtSQLLogin.TabIndex = 11
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(204, 87)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(57, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 12
        Me.JS_Label4.Text = "Mật khẩu:"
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
        Me.JS_Label3.Location = New System.Drawing.Point(12, 87)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(111, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 10
        Me.JS_Label3.Text = "Tài khoản truy cập:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'txtSQLData
        '
        Me.txtSQLData.BackColor = System.Drawing.SystemColors.Window
        Me.txtSQLData.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQLData.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtSQLData.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQLData.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQLData.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQLData.Border.Class = "TextBoxBorder"
        Me.txtSQLData.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSQLData.FocusHighlightEnabled = True
        Me.txtSQLData.IsASCII = False
        Me.txtSQLData.Location = New System.Drawing.Point(125, 65)
        Me.txtSQLData.LockedEdit = True
        Me.txtSQLData.Name = "txtSQLData"
        Me.txtSQLData.PreventEnterBeep = True
        Me.txtSQLData.Size = New System.Drawing.Size(313, 20)
        Me.txtSQLData.TabIndex = 9
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 65)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(111, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 8
        Me.JS_Label2.Text = "Cơ sở dữ liệu:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'txtSQLServer
        '
        Me.txtSQLServer.BackColor = System.Drawing.SystemColors.Window
        Me.txtSQLServer.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQLServer.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtSQLServer.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQLServer.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQLServer.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQLServer.Border.Class = "TextBoxBorder"
        Me.txtSQLServer.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSQLServer.FocusHighlightEnabled = True
        Me.txtSQLServer.IsASCII = False
        Me.txtSQLServer.Location = New System.Drawing.Point(125, 43)
        Me.txtSQLServer.LockedEdit = True
        Me.txtSQLServer.Name = "txtSQLServer"
        Me.txtSQLServer.PreventEnterBeep = True
        Me.txtSQLServer.Size = New System.Drawing.Size(313, 20)
        Me.txtSQLServer.TabIndex = 7
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(12, 43)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(111, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 6
        Me.JS_Label1.Text = "Địa chỉ Server WAN:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'txtPass
        '
        Me.txtPass.BackColor = System.Drawing.SystemColors.Window
        Me.txtPass.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPass.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtPass.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPass.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPass.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPass.Border.Class = "TextBoxBorder"
        Me.txtPass.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPass.Enabled = False
        Me.txtPass.FocusHighlightEnabled = True
        Me.txtPass.IsASCII = False
        Me.txtPass.Location = New System.Drawing.Point(263, 87)
        Me.txtPass.LockedEdit = True
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass.PreventEnterBeep = True
        Me.txtPass.ReadOnly = True
        Me.txtPass.Size = New System.Drawing.Size(175, 20)
        Me.txtPass.TabIndex = 15
        Me.txtPass.UseSystemPasswordChar = True
        '
        'dgvList
        '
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
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvList.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvList.IsFindAuto = True
        Me.dgvList.IsHideZero = False
        Me.dgvList.IsMenu = True
        Me.dgvList.IsShow = False
        Me.dgvList.IsUsedID = False
        Me.dgvList.Location = New System.Drawing.Point(3, 153)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(451, 173)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.TabIndex = 1
        '
        'Bar1
        '
        Me.Bar1.AntiAlias = True
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnSys, Me.lblRowID})
        Me.Bar1.Location = New System.Drawing.Point(3, 3)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(451, 25)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.Bar1.TabIndex = 3
        Me.Bar1.TabStop = False
        '
        'btnSys
        '
        Me.btnSys.AutoExpandOnClick = True
        Me.btnSys.Name = "btnSys"
        Me.btnSys.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnMaint, Me.btnReg})
        Me.btnSys.Text = "System"
        '
        'btnMaint
        '
        Me.btnMaint.Image = My.Resources.Resources.ssmsee_10002
        Me.btnMaint.Name = "btnMaint"
        Me.btnMaint.Text = "Cấu hình Data maint"
        '
        'btnReg
        '
        Me.btnReg.Image = My.Resources.Resources.Key16
        Me.btnReg.Name = "btnReg"
        Me.btnReg.Text = "Đăng ký máy trạm"
        '
        'lblRowID
        '
        Me.lblRowID.Name = "lblRowID"
        Me.lblRowID.Text = "RowID"
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(3, 326)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(451, 5)
        Me.Label1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(3, 148)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(451, 5)
        Me.Label2.TabIndex = 5
        '
        'Config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(457, 360)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_GroupBox1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Controls.Add(Me.Bar1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Config"
        Me.ShowInTaskbar = True
        Me.Text = "WelvoTro ERP Config"
        Me.JS_GroupBox1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents JS_GroupBox1 As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents txtSQLServer As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtSQLPass As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtSQLLogin As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtSQLData As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents dgvList As Cyvotor.Libs.JS_Grid
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents btnSys As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnMaint As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnReg As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtSQLLAN As Cyvotor.Libs.JS_TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPass As Cyvotor.Libs.JS_TextBox
    Friend WithEvents lblRowID As DevComponents.DotNetBar.LabelItem

End Class
