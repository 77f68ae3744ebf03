<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HP_frmAllowanceChild
    Inherits Libs.JS_Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HP_frmAllowanceChild))
        Me.JS_GroupBox1 = New Cyvotor.Libs.JS_GroupBox()
        Me.nudAmount = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudMonth2 = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.nudMonth1 = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.cldDate = New Cyvotor.Libs.JS_Date()
        Me.JS_GroupBox1.SuspendLayout()
        CType(Me.nudAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMonth2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMonth1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_GroupBox1
        '
        Me.JS_GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox1.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox1.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox1.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.None
        Me.JS_GroupBox1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox1.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox1.BorderThickness = 1.0!
        Me.JS_GroupBox1.BorderTitle = False
        Me.JS_GroupBox1.Controls.Add(Me.cldDate)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label4)
        Me.JS_GroupBox1.Controls.Add(Me.nudAmount)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label3)
        Me.JS_GroupBox1.Controls.Add(Me.Label1)
        Me.JS_GroupBox1.Controls.Add(Me.nudMonth2)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label2)
        Me.JS_GroupBox1.Controls.Add(Me.nudMonth1)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label1)
        Me.JS_GroupBox1.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox1.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox1.Location = New System.Drawing.Point(8, 4)
        Me.JS_GroupBox1.Name = "JS_GroupBox1"
        Me.JS_GroupBox1.PaintGroupBox = True
        Me.JS_GroupBox1.RoundCorners = 3
        Me.JS_GroupBox1.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox1.ShadowControl = False
        Me.JS_GroupBox1.ShadowThickness = 3
        Me.JS_GroupBox1.Size = New System.Drawing.Size(313, 144)
        Me.JS_GroupBox1.TabIndex = 0
        Me.JS_GroupBox1.TabStop = False
        Me.JS_GroupBox1.Text = "Tùy chọn"
        Me.JS_GroupBox1.Value = CType(0, Byte)
        '
        'nudAmount
        '
        Me.nudAmount.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudAmount.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudAmount.FocusColor = System.Drawing.Color.Yellow
        Me.nudAmount.Location = New System.Drawing.Point(146, 109)
        Me.nudAmount.LockedEdit = False
        Me.nudAmount.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudAmount.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudAmount.Name = "nudAmount"
        Me.nudAmount.Size = New System.Drawing.Size(102, 20)
        Me.nudAmount.TabIndex = 6
        Me.nudAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudAmount.ThousandsSeparator = True
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(74, 109)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 5
        Me.JS_Label3.Text = "Số tiền/con:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(74, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(174, 14)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Độ tuổi (tháng) của Con được tính:"
        '
        'nudMonth2
        '
        Me.nudMonth2.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudMonth2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudMonth2.FocusColor = System.Drawing.Color.Yellow
        Me.nudMonth2.Location = New System.Drawing.Point(146, 57)
        Me.nudMonth2.LockedEdit = False
        Me.nudMonth2.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudMonth2.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudMonth2.Name = "nudMonth2"
        Me.nudMonth2.Size = New System.Drawing.Size(102, 20)
        Me.nudMonth2.TabIndex = 3
        Me.nudMonth2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMonth2.ThousandsSeparator = True
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(74, 57)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 2
        Me.JS_Label2.Text = "Đến (tháng):"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'nudMonth1
        '
        Me.nudMonth1.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudMonth1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudMonth1.FocusColor = System.Drawing.Color.Yellow
        Me.nudMonth1.Location = New System.Drawing.Point(146, 35)
        Me.nudMonth1.LockedEdit = False
        Me.nudMonth1.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudMonth1.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudMonth1.Name = "nudMonth1"
        Me.nudMonth1.Size = New System.Drawing.Size(102, 20)
        Me.nudMonth1.TabIndex = 1
        Me.nudMonth1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMonth1.ThousandsSeparator = True
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(74, 35)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Từ (tháng):"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddImage = CType(resources.GetObject("JS_ActionBar1.AddImage"), System.Drawing.Image)
        Me.JS_ActionBar1.AddText = "&Tính"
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
        Me.JS_ActionBar1.DelVisible = False
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = False
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(8, 154)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.Size = New System.Drawing.Size(313, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 1
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(74, 79)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 7
        Me.JS_Label4.Text = "Ngày tính:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'cldDate
        '
        '
        '
        '
        Me.cldDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldDate.FocusHighlightEnabled = True
        Me.cldDate.Format = "dd/MM/yyyy"
        Me.cldDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDate.Location = New System.Drawing.Point(146, 79)
        Me.cldDate.LockedEdit = False
        Me.cldDate.Mask = "00/00/0000"
        Me.cldDate.Name = "cldDate"
        Me.cldDate.Size = New System.Drawing.Size(102, 20)
        Me.cldDate.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.cldDate.TabIndex = 8
        Me.cldDate.Text = "19052015"
        Me.cldDate.Value = New Date(2015, 5, 19, 0, 0, 0, 0)
        '
        'HP_frmAllowanceChild
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(330, 186)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Controls.Add(Me.JS_GroupBox1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HP_frmAllowanceChild"
        Me.Text = "Tính BL Tết thiếu nhi/Trung thu"
        Me.JS_GroupBox1.ResumeLayout(False)
        Me.JS_GroupBox1.PerformLayout()
        CType(Me.nudAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMonth2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMonth1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_GroupBox1 As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudMonth2 As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudMonth1 As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudAmount As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents cldDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
End Class
