<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PM_frmProductionNormCopy2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PM_frmProductionNormCopy2))
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.nudSize2 = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label
        Me.nudSize1 = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label
        Me.nudFItemSize = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label
        Me.txtFColorID = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label
        Me.txtFItemID = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudSize2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSize1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFItemSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.nudSize2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.nudSize1)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.nudFItemSize)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.txtFColorID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtFItemID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(341, 86)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'nudSize2
        '
        Me.nudSize2.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudSize2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudSize2.FocusColor = System.Drawing.Color.Yellow
        Me.nudSize2.Location = New System.Drawing.Point(265, 54)
        Me.nudSize2.LockedEdit = False
        Me.nudSize2.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudSize2.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudSize2.Name = "nudSize2"
        Me.nudSize2.Size = New System.Drawing.Size(65, 20)
        Me.nudSize2.TabIndex = 9
        Me.nudSize2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudSize2.ThousandsSeparator = True
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(207, 54)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(55, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 8
        Me.JS_Label5.Text = "Đến Size:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'nudSize1
        '
        Me.nudSize1.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudSize1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudSize1.FocusColor = System.Drawing.Color.Yellow
        Me.nudSize1.Location = New System.Drawing.Point(136, 54)
        Me.nudSize1.LockedEdit = False
        Me.nudSize1.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudSize1.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudSize1.Name = "nudSize1"
        Me.nudSize1.Size = New System.Drawing.Size(65, 20)
        Me.nudSize1.TabIndex = 7
        Me.nudSize1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudSize1.ThousandsSeparator = True
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(121, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 6
        Me.JS_Label4.Text = "Sao chép cho Size từ:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'nudFItemSize
        '
        Me.nudFItemSize.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudFItemSize.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudFItemSize.Enabled = False
        Me.nudFItemSize.FocusColor = System.Drawing.Color.Yellow
        Me.nudFItemSize.Location = New System.Drawing.Point(265, 10)
        Me.nudFItemSize.LockedEdit = False
        Me.nudFItemSize.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudFItemSize.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudFItemSize.Name = "nudFItemSize"
        Me.nudFItemSize.Size = New System.Drawing.Size(65, 20)
        Me.nudFItemSize.TabIndex = 5
        Me.nudFItemSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFItemSize.ThousandsSeparator = True
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(207, 10)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(55, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 4
        Me.JS_Label3.Text = "Size:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'txtFColorID
        '
        Me.txtFColorID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtFColorID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Single
        Me.txtFColorID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtFColorID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Single
        Me.txtFColorID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Single
        Me.txtFColorID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Single
        Me.txtFColorID.Border.Class = "TextBoxBorder"
        Me.txtFColorID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFColorID.Enabled = False
        Me.txtFColorID.FocusHighlightEnabled = True
        Me.txtFColorID.IsASCII = False
        Me.txtFColorID.Location = New System.Drawing.Point(80, 32)
        Me.txtFColorID.LockedEdit = False
        Me.txtFColorID.Name = "txtFColorID"
        Me.txtFColorID.PreventEnterBeep = True
        Me.txtFColorID.Size = New System.Drawing.Size(250, 20)
        Me.txtFColorID.TabIndex = 3
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(65, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 2
        Me.JS_Label2.Text = "Mã Màu:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'txtFItemID
        '
        Me.txtFItemID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtFItemID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Single
        Me.txtFItemID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtFItemID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Single
        Me.txtFItemID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Single
        Me.txtFItemID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Single
        Me.txtFItemID.Border.Class = "TextBoxBorder"
        Me.txtFItemID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFItemID.Enabled = False
        Me.txtFItemID.FocusHighlightEnabled = True
        Me.txtFItemID.IsASCII = False
        Me.txtFItemID.Location = New System.Drawing.Point(80, 10)
        Me.txtFItemID.LockedEdit = False
        Me.txtFItemID.Name = "txtFItemID"
        Me.txtFItemID.PreventEnterBeep = True
        Me.txtFItemID.Size = New System.Drawing.Size(121, 20)
        Me.txtFItemID.TabIndex = 1
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(65, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Sản phẩm:"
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
        Me.JS_ActionBar1.EditText = "&OK"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 100)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.Size = New System.Drawing.Size(341, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 1
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'PM_frmProductionNormCopy2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(347, 129)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Controls.Add(Me.JS_Panel1)
        Me.KeyPreview = True
        Me.Name = "PM_frmProductionNormCopy2"
        Me.Text = "Copy định mức theo Size"
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.nudSize2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSize1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFItemSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents txtFItemID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudFItemSize As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtFColorID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudSize2 As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudSize1 As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
End Class
