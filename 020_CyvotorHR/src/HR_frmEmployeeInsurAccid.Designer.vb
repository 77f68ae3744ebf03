<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HR_frmEmployeeInsurAccid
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HR_frmEmployeeInsurAccid))
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.cldCreatedDate = New Cyvotor.Libs.JS_Date()
        Me.JS_Label14 = New Cyvotor.Libs.JS_Label()
        Me.txtCreatorID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label()
        Me.txtRemarks = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label()
        Me.cldDate2 = New Cyvotor.Libs.JS_Date()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.cldDate1 = New Cyvotor.Libs.JS_Date()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.txtEmployeeName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.nudInsurFee = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudInsurFee, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = False
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 157)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(361, 26)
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
        Me.JS_Panel1.Controls.Add(Me.nudInsurFee)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.cldCreatedDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label14)
        Me.JS_Panel1.Controls.Add(Me.txtCreatorID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label11)
        Me.JS_Panel1.Controls.Add(Me.txtRemarks)
        Me.JS_Panel1.Controls.Add(Me.JS_Label8)
        Me.JS_Panel1.Controls.Add(Me.cldDate2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.cldDate1)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.txtEmployeeName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(361, 144)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'cldCreatedDate
        '
        Me.cldCreatedDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldCreatedDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldCreatedDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldCreatedDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldCreatedDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldCreatedDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldCreatedDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldCreatedDate.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludeLiterals
        Me.cldCreatedDate.Enabled = False
        Me.cldCreatedDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldCreatedDate.FocusHighlightEnabled = True
        Me.cldCreatedDate.Format = "Short"
        Me.cldCreatedDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldCreatedDate.Location = New System.Drawing.Point(268, 111)
        Me.cldCreatedDate.LockedEdit = False
        Me.cldCreatedDate.Mask = "00/00/0000"
        Me.cldCreatedDate.Name = "cldCreatedDate"
        Me.cldCreatedDate.Size = New System.Drawing.Size(80, 20)
        Me.cldCreatedDate.TabIndex = 13
        Me.cldCreatedDate.Text = "18062014"
        Me.cldCreatedDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.cldCreatedDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludeLiterals
        Me.cldCreatedDate.Value = New Date(2014, 6, 18, 0, 0, 0, 0)
        '
        'JS_Label14
        '
        Me.JS_Label14.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.ForeColor = System.Drawing.Color.White
        Me.JS_Label14.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label14.GradientRightToLeft = False
        Me.JS_Label14.Location = New System.Drawing.Point(200, 111)
        Me.JS_Label14.Name = "JS_Label14"
        Me.JS_Label14.Size = New System.Drawing.Size(66, 20)
        Me.JS_Label14.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.TabIndex = 12
        Me.JS_Label14.Text = "Ngày nhập:"
        Me.JS_Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label14.UseGradient = False
        '
        'txtCreatorID
        '
        Me.txtCreatorID.BackColor = System.Drawing.SystemColors.Window
        Me.txtCreatorID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCreatorID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtCreatorID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCreatorID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCreatorID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCreatorID.Border.Class = "TextBoxBorder"
        Me.txtCreatorID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCreatorID.Enabled = False
        Me.txtCreatorID.FocusHighlightEnabled = True
        Me.txtCreatorID.IsASCII = False
        Me.txtCreatorID.Location = New System.Drawing.Point(97, 112)
        Me.txtCreatorID.LockedEdit = False
        Me.txtCreatorID.Name = "txtCreatorID"
        Me.txtCreatorID.PreventEnterBeep = True
        Me.txtCreatorID.Size = New System.Drawing.Size(97, 20)
        Me.txtCreatorID.TabIndex = 11
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(12, 112)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 10
        Me.JS_Label11.Text = "Người nhập:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
        '
        'txtRemarks
        '
        Me.txtRemarks.BackColor = System.Drawing.SystemColors.Window
        Me.txtRemarks.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtRemarks.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.Class = "TextBoxBorder"
        Me.txtRemarks.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRemarks.FocusHighlightEnabled = True
        Me.txtRemarks.IsASCII = False
        Me.txtRemarks.Location = New System.Drawing.Point(97, 83)
        Me.txtRemarks.LockedEdit = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.PreventEnterBeep = True
        Me.txtRemarks.Size = New System.Drawing.Size(251, 20)
        Me.txtRemarks.TabIndex = 9
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(12, 83)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 8
        Me.JS_Label8.Text = "Ghi chú:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'cldDate2
        '
        Me.cldDate2.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate2.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDate2.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate2.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate2.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate2.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDate2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldDate2.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludeLiterals
        Me.cldDate2.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldDate2.FocusHighlightEnabled = True
        Me.cldDate2.Format = "Short"
        Me.cldDate2.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDate2.Location = New System.Drawing.Point(268, 55)
        Me.cldDate2.LockedEdit = True
        Me.cldDate2.Mask = "00/00/0000"
        Me.cldDate2.Name = "cldDate2"
        Me.cldDate2.Size = New System.Drawing.Size(80, 20)
        Me.cldDate2.TabIndex = 7
        Me.cldDate2.Text = "18062014"
        Me.cldDate2.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.cldDate2.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludeLiterals
        Me.cldDate2.Value = New Date(2014, 6, 18, 0, 0, 0, 0)
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(183, 55)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 6
        Me.JS_Label7.Text = "Đến ngày:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'cldDate1
        '
        Me.cldDate1.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate1.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDate1.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate1.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate1.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate1.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDate1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldDate1.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludeLiterals
        Me.cldDate1.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldDate1.FocusHighlightEnabled = True
        Me.cldDate1.Format = "Short"
        Me.cldDate1.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDate1.Location = New System.Drawing.Point(97, 54)
        Me.cldDate1.LockedEdit = True
        Me.cldDate1.Mask = "00/00/0000"
        Me.cldDate1.Name = "cldDate1"
        Me.cldDate1.Size = New System.Drawing.Size(80, 20)
        Me.cldDate1.TabIndex = 5
        Me.cldDate1.Text = "18062014"
        Me.cldDate1.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.cldDate1.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludeLiterals
        Me.cldDate1.Value = New Date(2014, 6, 18, 0, 0, 0, 0)
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 4
        Me.JS_Label3.Text = "Từ ngày:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'txtEmployeeName
        '
        Me.txtEmployeeName.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployeeName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtEmployeeName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtEmployeeName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtEmployeeName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtEmployeeName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtEmployeeName.Border.Class = "TextBoxBorder"
        Me.txtEmployeeName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEmployeeName.Enabled = False
        Me.txtEmployeeName.FocusHighlightEnabled = True
        Me.txtEmployeeName.IsASCII = False
        Me.txtEmployeeName.Location = New System.Drawing.Point(97, 10)
        Me.txtEmployeeName.LockedEdit = False
        Me.txtEmployeeName.Name = "txtEmployeeName"
        Me.txtEmployeeName.PreventEnterBeep = True
        Me.txtEmployeeName.Size = New System.Drawing.Size(251, 20)
        Me.txtEmployeeName.TabIndex = 1
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Nhân viên:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 2
        Me.JS_Label2.Text = "Phí bảo hiểm:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'nudInsurFee
        '
        Me.nudInsurFee.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudInsurFee.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudInsurFee.FocusColor = System.Drawing.Color.Yellow
        Me.nudInsurFee.Location = New System.Drawing.Point(97, 32)
        Me.nudInsurFee.LockedEdit = False
        Me.nudInsurFee.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudInsurFee.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudInsurFee.Name = "nudInsurFee"
        Me.nudInsurFee.Size = New System.Drawing.Size(168, 20)
        Me.nudInsurFee.TabIndex = 3
        Me.nudInsurFee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudInsurFee.ThousandsSeparator = True
        '
        'HR_frmEmployeeInsurAccid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(367, 186)
        Me.Controls.Add(Me.JS_Panel1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HR_frmEmployeeInsurAccid"
        Me.Text = "Bảo hiểm TNLĐ"
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.nudInsurFee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_ActionBar1 As Libs.JS_ActionBar
    Friend WithEvents JS_Panel1 As Libs.JS_Panel
    Friend WithEvents cldDate1 As Libs.JS_Date
    Friend WithEvents JS_Label3 As Libs.JS_Label
    Friend WithEvents txtEmployeeName As Libs.JS_TextBox
    Friend WithEvents JS_Label1 As Libs.JS_Label
    Friend WithEvents txtRemarks As Libs.JS_TextBox
    Friend WithEvents JS_Label8 As Libs.JS_Label
    Friend WithEvents cldDate2 As Libs.JS_Date
    Friend WithEvents JS_Label7 As Libs.JS_Label
    Friend WithEvents cldCreatedDate As Libs.JS_Date
    Friend WithEvents JS_Label14 As Libs.JS_Label
    Friend WithEvents txtCreatorID As Libs.JS_TextBox
    Friend WithEvents JS_Label11 As Libs.JS_Label
    Friend WithEvents JS_Label2 As Libs.JS_Label
    Friend WithEvents nudInsurFee As Libs.JS_NumericUpDown
End Class
