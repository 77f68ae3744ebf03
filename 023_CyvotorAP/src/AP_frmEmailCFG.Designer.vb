Imports Cyvotor.Libs

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AP_frmEmailCFG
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
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.txtEmailHost = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.txtUserName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.txtEmailPass = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.txtEmailUser = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.chkIsSSL = New Cyvotor.Libs.JS_CheckBox()
        Me.nudEmailPort = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.txtEmailAddress = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.txtEmailName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudEmailPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.txtEmailHost)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.txtUserName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.txtEmailPass)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.txtEmailUser)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.chkIsSSL)
        Me.JS_Panel1.Controls.Add(Me.nudEmailPort)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.txtEmailAddress)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtEmailName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(10, 10)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(388, 194)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'txtEmailHost
        '
        Me.txtEmailHost.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtEmailHost.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtEmailHost.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtEmailHost.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtEmailHost.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtEmailHost.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtEmailHost.Border.Class = "TextBoxBorder"
        Me.txtEmailHost.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEmailHost.FocusHighlightEnabled = True
        Me.txtEmailHost.IsASCII = False
        Me.txtEmailHost.Location = New System.Drawing.Point(122, 86)
        Me.txtEmailHost.LockedEdit = True
        Me.txtEmailHost.Name = "txtEmailHost"
        Me.txtEmailHost.PreventEnterBeep = True
        Me.txtEmailHost.Size = New System.Drawing.Size(253, 20)
        Me.txtEmailHost.TabIndex = 7
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(12, 86)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(108, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 6
        Me.JS_Label7.Text = "Địa chỉ máy chủ:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'txtUserName
        '
        Me.txtUserName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtUserName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtUserName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtUserName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtUserName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtUserName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtUserName.Border.Class = "TextBoxBorder"
        Me.txtUserName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtUserName.Enabled = False
        Me.txtUserName.FocusHighlightEnabled = True
        Me.txtUserName.IsASCII = False
        Me.txtUserName.Location = New System.Drawing.Point(122, 10)
        Me.txtUserName.LockedEdit = False
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.PreventEnterBeep = True
        Me.txtUserName.Size = New System.Drawing.Size(253, 20)
        Me.txtUserName.TabIndex = 1
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(108, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 0
        Me.JS_Label6.Text = "Người dùng:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'txtEmailPass
        '
        Me.txtEmailPass.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtEmailPass.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtEmailPass.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtEmailPass.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtEmailPass.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtEmailPass.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtEmailPass.Border.Class = "TextBoxBorder"
        Me.txtEmailPass.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEmailPass.FocusHighlightEnabled = True
        Me.txtEmailPass.IsASCII = False
        Me.txtEmailPass.Location = New System.Drawing.Point(122, 162)
        Me.txtEmailPass.LockedEdit = True
        Me.txtEmailPass.Name = "txtEmailPass"
        Me.txtEmailPass.PreventEnterBeep = True
        Me.txtEmailPass.Size = New System.Drawing.Size(253, 20)
        Me.txtEmailPass.TabIndex = 14
        Me.txtEmailPass.UseSystemPasswordChar = True
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(12, 162)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(108, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 13
        Me.JS_Label4.Text = "Mật khẩu:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'txtEmailUser
        '
        Me.txtEmailUser.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtEmailUser.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtEmailUser.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtEmailUser.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtEmailUser.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtEmailUser.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtEmailUser.Border.Class = "TextBoxBorder"
        Me.txtEmailUser.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEmailUser.FocusHighlightEnabled = True
        Me.txtEmailUser.IsASCII = False
        Me.txtEmailUser.Location = New System.Drawing.Point(122, 140)
        Me.txtEmailUser.LockedEdit = True
        Me.txtEmailUser.Name = "txtEmailUser"
        Me.txtEmailUser.PreventEnterBeep = True
        Me.txtEmailUser.Size = New System.Drawing.Size(253, 20)
        Me.txtEmailUser.TabIndex = 12
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(12, 140)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(108, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 11
        Me.JS_Label5.Text = "Tài khoản đăng nhập"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'chkIsSSL
        '
        Me.chkIsSSL.AutoSize = True
        Me.chkIsSSL.Location = New System.Drawing.Point(209, 109)
        Me.chkIsSSL.LockedEdit = True
        Me.chkIsSSL.Name = "chkIsSSL"
        Me.chkIsSSL.Size = New System.Drawing.Size(136, 18)
        Me.chkIsSSL.TabIndex = 10
        Me.chkIsSSL.TabStop = False
        Me.chkIsSSL.Text = "Sử dụng xác thực SSL"
        Me.chkIsSSL.UseVisualStyleBackColor = True
        '
        'nudEmailPort
        '
        Me.nudEmailPort.Location = New System.Drawing.Point(122, 108)
        Me.nudEmailPort.LockedEdit = True
        Me.nudEmailPort.Maximum = New Decimal(New Integer() {65000, 0, 0, 0})
        Me.nudEmailPort.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudEmailPort.Name = "nudEmailPort"
        Me.nudEmailPort.Size = New System.Drawing.Size(81, 20)
        Me.nudEmailPort.TabIndex = 9
        Me.nudEmailPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudEmailPort.ThousandsSeparator = True
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 108)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(108, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 8
        Me.JS_Label3.Text = "Cổng/Port:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'txtEmailAddress
        '
        Me.txtEmailAddress.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtEmailAddress.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtEmailAddress.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtEmailAddress.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtEmailAddress.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtEmailAddress.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtEmailAddress.Border.Class = "TextBoxBorder"
        Me.txtEmailAddress.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEmailAddress.FocusHighlightEnabled = True
        Me.txtEmailAddress.IsASCII = False
        Me.txtEmailAddress.Location = New System.Drawing.Point(122, 64)
        Me.txtEmailAddress.LockedEdit = True
        Me.txtEmailAddress.Name = "txtEmailAddress"
        Me.txtEmailAddress.PreventEnterBeep = True
        Me.txtEmailAddress.Size = New System.Drawing.Size(253, 20)
        Me.txtEmailAddress.TabIndex = 5
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 64)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(108, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 4
        Me.JS_Label2.Text = "Địa chỉ email:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'txtEmailName
        '
        Me.txtEmailName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtEmailName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtEmailName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtEmailName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtEmailName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtEmailName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtEmailName.Border.Class = "TextBoxBorder"
        Me.txtEmailName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEmailName.FocusHighlightEnabled = True
        Me.txtEmailName.IsASCII = False
        Me.txtEmailName.Location = New System.Drawing.Point(122, 42)
        Me.txtEmailName.LockedEdit = True
        Me.txtEmailName.Name = "txtEmailName"
        Me.txtEmailName.PreventEnterBeep = True
        Me.txtEmailName.Size = New System.Drawing.Size(253, 20)
        Me.txtEmailName.TabIndex = 3
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(12, 42)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(108, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 2
        Me.JS_Label1.Text = "Họ và tên:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddEnable = True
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
        Me.JS_ActionBar1.Location = New System.Drawing.Point(10, 218)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(388, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 1
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'JS_Panel2
        '
        Me.JS_Panel2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.JS_ActionBar1)
        Me.JS_Panel2.Controls.Add(Me.JS_Panel1)
        Me.JS_Panel2.Location = New System.Drawing.Point(98, 106)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Padding = New System.Windows.Forms.Padding(10)
        Me.JS_Panel2.Size = New System.Drawing.Size(408, 254)
        Me.JS_Panel2.TabIndex = 2
        Me.JS_Panel2.Value = 0
        '
        'AP_frmEmailCFG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(587, 408)
        Me.ControlBox = False
        Me.Controls.Add(Me.JS_Panel2)
        Me.KeyPreview = True
        Me.Name = "AP_frmEmailCFG"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Cấu hình Email"
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        CType(Me.nudEmailPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents JS_Panel1 As JS_Panel
    Friend WithEvents JS_ActionBar1 As JS_ActionBar
    Friend WithEvents JS_Label1 As JS_Label
    Friend WithEvents txtEmailPass As JS_TextBox
    Friend WithEvents JS_Label4 As JS_Label
    Friend WithEvents txtEmailUser As JS_TextBox
    Friend WithEvents JS_Label5 As JS_Label
    Friend WithEvents chkIsSSL As JS_CheckBox
    Friend WithEvents nudEmailPort As JS_NumericUpDown
    Friend WithEvents JS_Label3 As JS_Label
    Friend WithEvents txtEmailAddress As JS_TextBox
    Friend WithEvents JS_Label2 As JS_Label
    Friend WithEvents txtEmailName As JS_TextBox
    Friend WithEvents txtUserName As JS_TextBox
    Friend WithEvents JS_Label6 As JS_Label
    Friend WithEvents txtEmailHost As JS_TextBox
    Friend WithEvents JS_Label7 As JS_Label
    Friend WithEvents JS_Panel2 As JS_Panel
End Class
