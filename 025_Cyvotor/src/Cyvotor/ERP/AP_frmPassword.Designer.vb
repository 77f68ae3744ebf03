Namespace Cyvotor.ERP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AP_frmPassword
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AP_frmPassword))
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.txtPass2 = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label
        Me.txtPass1 = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label
        Me.txtPassOld = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label
        Me.txtUserName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Panel1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.JS_ActionBar1.EditText = "&OK"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 136)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.Size = New System.Drawing.Size(298, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 1
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.txtPass2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.txtPass1)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.txtPassOld)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtUserName)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(298, 127)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'txtPass2
        '
        Me.txtPass2.BackColor = System.Drawing.SystemColors.Window
        Me.txtPass2.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPass2.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtPass2.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPass2.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPass2.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPass2.Border.Class = "TextBoxBorder"
        Me.txtPass2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPass2.FocusHighlightEnabled = True
        Me.txtPass2.IsASCII = False
        Me.txtPass2.Location = New System.Drawing.Point(109, 92)
        Me.txtPass2.LockedEdit = False
        Me.txtPass2.Name = "txtPass2"
        Me.txtPass2.PreventEnterBeep = True
        Me.txtPass2.Size = New System.Drawing.Size(169, 20)
        Me.txtPass2.TabIndex = 6
        Me.txtPass2.UseSystemPasswordChar = True
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(20, 92)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 5
        Me.JS_Label4.Text = "Xác nhận lại:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'txtPass1
        '
        Me.txtPass1.BackColor = System.Drawing.SystemColors.Window
        Me.txtPass1.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPass1.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtPass1.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPass1.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPass1.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPass1.Border.Class = "TextBoxBorder"
        Me.txtPass1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPass1.FocusHighlightEnabled = True
        Me.txtPass1.IsASCII = False
        Me.txtPass1.Location = New System.Drawing.Point(109, 70)
        Me.txtPass1.LockedEdit = False
        Me.txtPass1.Name = "txtPass1"
        Me.txtPass1.PreventEnterBeep = True
        Me.txtPass1.Size = New System.Drawing.Size(169, 20)
        Me.txtPass1.TabIndex = 4
        Me.txtPass1.UseSystemPasswordChar = True
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(20, 70)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 3
        Me.JS_Label3.Text = "Mật khẩu mới:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'txtPassOld
        '
        Me.txtPassOld.BackColor = System.Drawing.SystemColors.Window
        Me.txtPassOld.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPassOld.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtPassOld.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPassOld.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPassOld.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPassOld.Border.Class = "TextBoxBorder"
        Me.txtPassOld.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPassOld.FocusHighlightEnabled = True
        Me.txtPassOld.IsASCII = False
        Me.txtPassOld.Location = New System.Drawing.Point(109, 48)
        Me.txtPassOld.LockedEdit = False
        Me.txtPassOld.Name = "txtPassOld"
        Me.txtPassOld.PreventEnterBeep = True
        Me.txtPassOld.Size = New System.Drawing.Size(169, 20)
        Me.txtPassOld.TabIndex = 2
        Me.txtPassOld.UseSystemPasswordChar = True
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(20, 48)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 1
        Me.JS_Label2.Text = "Mật khẩu cũ:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'txtUserName
        '
        Me.txtUserName.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtUserName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtUserName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtUserName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtUserName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtUserName.Border.Class = "TextBoxBorder"
        Me.txtUserName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtUserName.Enabled = False
        Me.txtUserName.FocusHighlightEnabled = True
        Me.txtUserName.IsASCII = False
        Me.txtUserName.Location = New System.Drawing.Point(20, 15)
        Me.txtUserName.LockedEdit = False
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.PreventEnterBeep = True
        Me.txtUserName.Size = New System.Drawing.Size(258, 20)
        Me.txtUserName.TabIndex = 0
        '
        'AP_frmPassword
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(304, 165)
        Me.Controls.Add(Me.JS_Panel1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AP_frmPassword"
        Me.Text = "Đổi mật khẩu"
        Me.JS_Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents txtPass2 As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtPass1 As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtPassOld As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtUserName As Cyvotor.Libs.JS_TextBox
End Class
End Namespace
