<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AP_frmMenuAllowCopy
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AP_frmMenuAllowCopy))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.JS_GroupBox1 = New Cyvotor.Libs.JS_GroupBox()
        Me.txtUserName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.JS_GroupBox2 = New Cyvotor.Libs.JS_GroupBox()
        Me.dgvUser = New Cyvotor.Libs.JS_Grid()
        Me.JS_GroupBox3 = New Cyvotor.Libs.JS_GroupBox()
        Me.dgvModule = New Cyvotor.Libs.JS_Grid()
        Me.JS_GroupBox1.SuspendLayout()
        Me.JS_GroupBox2.SuspendLayout()
        CType(Me.dgvUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_GroupBox3.SuspendLayout()
        CType(Me.dgvModule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.JS_GroupBox1.Controls.Add(Me.txtUserName)
        Me.JS_GroupBox1.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_GroupBox1.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.JS_GroupBox1.Name = "JS_GroupBox1"
        Me.JS_GroupBox1.PaintGroupBox = True
        Me.JS_GroupBox1.RoundCorners = 3
        Me.JS_GroupBox1.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox1.ShadowControl = False
        Me.JS_GroupBox1.ShadowThickness = 3
        Me.JS_GroupBox1.Size = New System.Drawing.Size(613, 50)
        Me.JS_GroupBox1.TabIndex = 0
        Me.JS_GroupBox1.TabStop = False
        Me.JS_GroupBox1.Text = "Sao chép quyền từ người dùng"
        Me.JS_GroupBox1.Value = CType(0, Byte)
        '
        'txtUserName
        '
        Me.txtUserName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.txtUserName.Location = New System.Drawing.Point(10, 20)
        Me.txtUserName.LockedEdit = False
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.PreventEnterBeep = True
        Me.txtUserName.Size = New System.Drawing.Size(293, 20)
        Me.txtUserName.TabIndex = 0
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
        Me.JS_ActionBar1.EditVisible = False
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 332)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Sao chép"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(613, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 1
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(3, 327)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(613, 5)
        Me.Label1.TabIndex = 2
        '
        'JS_GroupBox2
        '
        Me.JS_GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox2.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox2.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox2.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.BackwardDiagonal
        Me.JS_GroupBox2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox2.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox2.BorderThickness = 1.0!
        Me.JS_GroupBox2.BorderTitle = False
        Me.JS_GroupBox2.Controls.Add(Me.dgvUser)
        Me.JS_GroupBox2.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox2.Dock = System.Windows.Forms.DockStyle.Left
        Me.JS_GroupBox2.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox2.Location = New System.Drawing.Point(3, 53)
        Me.JS_GroupBox2.Name = "JS_GroupBox2"
        Me.JS_GroupBox2.Padding = New System.Windows.Forms.Padding(5, 10, 5, 5)
        Me.JS_GroupBox2.PaintGroupBox = True
        Me.JS_GroupBox2.RoundCorners = 3
        Me.JS_GroupBox2.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox2.ShadowControl = False
        Me.JS_GroupBox2.ShadowThickness = 3
        Me.JS_GroupBox2.Size = New System.Drawing.Size(303, 274)
        Me.JS_GroupBox2.TabIndex = 3
        Me.JS_GroupBox2.TabStop = False
        Me.JS_GroupBox2.Text = "Cho những người dùng"
        Me.JS_GroupBox2.Value = CType(0, Byte)
        '
        'dgvUser
        '
        Me.dgvUser.AllowUserToAddRows = False
        Me.dgvUser.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Linen
        Me.dgvUser.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvUser.AutoColumnsName = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvUser.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvUser.ControlAutoShow = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvUser.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvUser.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.Selected
        Me.dgvUser.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvUser.IsHideZero = False
        Me.dgvUser.IsMenu = True
        Me.dgvUser.IsShow = False
        Me.dgvUser.IsUsedID = False
        Me.dgvUser.Location = New System.Drawing.Point(5, 23)
        Me.dgvUser.LockedEdit = False
        Me.dgvUser.Name = "dgvUser"
        Me.dgvUser.ShowRowNumber = True
        Me.dgvUser.Size = New System.Drawing.Size(293, 246)
        Me.dgvUser.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvUser.TabIndex = 0
        '
        'JS_GroupBox3
        '
        Me.JS_GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox3.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox3.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox3.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.BackwardDiagonal
        Me.JS_GroupBox3.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox3.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox3.BorderThickness = 1.0!
        Me.JS_GroupBox3.BorderTitle = False
        Me.JS_GroupBox3.Controls.Add(Me.dgvModule)
        Me.JS_GroupBox3.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox3.Dock = System.Windows.Forms.DockStyle.Right
        Me.JS_GroupBox3.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox3.Location = New System.Drawing.Point(313, 53)
        Me.JS_GroupBox3.Name = "JS_GroupBox3"
        Me.JS_GroupBox3.Padding = New System.Windows.Forms.Padding(5, 10, 5, 5)
        Me.JS_GroupBox3.PaintGroupBox = True
        Me.JS_GroupBox3.RoundCorners = 3
        Me.JS_GroupBox3.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox3.ShadowControl = False
        Me.JS_GroupBox3.ShadowThickness = 3
        Me.JS_GroupBox3.Size = New System.Drawing.Size(303, 274)
        Me.JS_GroupBox3.TabIndex = 4
        Me.JS_GroupBox3.TabStop = False
        Me.JS_GroupBox3.Text = "Áp dụng cho những phân hệ"
        Me.JS_GroupBox3.Value = CType(0, Byte)
        '
        'dgvModule
        '
        Me.dgvModule.AllowUserToAddRows = False
        Me.dgvModule.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Linen
        Me.dgvModule.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvModule.AutoColumnsName = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvModule.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvModule.ControlAutoShow = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvModule.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvModule.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvModule.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.Selected
        Me.dgvModule.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvModule.IsHideZero = False
        Me.dgvModule.IsMenu = True
        Me.dgvModule.IsShow = False
        Me.dgvModule.IsUsedID = False
        Me.dgvModule.Location = New System.Drawing.Point(5, 23)
        Me.dgvModule.LockedEdit = False
        Me.dgvModule.Name = "dgvModule"
        Me.dgvModule.ShowRowNumber = True
        Me.dgvModule.Size = New System.Drawing.Size(293, 246)
        Me.dgvModule.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvModule.TabIndex = 1
        '
        'AP_frmMenuAllowCopy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 361)
        Me.Controls.Add(Me.JS_GroupBox3)
        Me.Controls.Add(Me.JS_GroupBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Controls.Add(Me.JS_GroupBox1)
        Me.KeyPreview = True
        Me.Name = "AP_frmMenuAllowCopy"
        Me.Text = "Sao chép quyền"
        Me.JS_GroupBox1.ResumeLayout(False)
        Me.JS_GroupBox2.ResumeLayout(False)
        CType(Me.dgvUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_GroupBox3.ResumeLayout(False)
        CType(Me.dgvModule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_GroupBox1 As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents txtUserName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents JS_GroupBox2 As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents JS_GroupBox3 As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents dgvUser As Cyvotor.Libs.JS_Grid
    Friend WithEvents dgvModule As Cyvotor.Libs.JS_Grid
End Class
