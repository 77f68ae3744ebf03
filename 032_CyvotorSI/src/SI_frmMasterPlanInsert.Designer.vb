<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SI_frmMasterPlanInsert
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SI_frmMasterPlanInsert))
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.cldDate2 = New Cyvotor.Libs.JS_Date()
        Me.chkDate2 = New Cyvotor.Libs.JS_CheckBox()
        Me.cldDate1 = New Cyvotor.Libs.JS_Date()
        Me.nudDayInsert = New Cyvotor.Libs.JS_NumericUpDown()
        Me.txtMachineID = New Cyvotor.Libs.JS_TextBox()
        Me.txtBranchID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudDayInsert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.cldDate2)
        Me.JS_Panel1.Controls.Add(Me.chkDate2)
        Me.JS_Panel1.Controls.Add(Me.cldDate1)
        Me.JS_Panel1.Controls.Add(Me.nudDayInsert)
        Me.JS_Panel1.Controls.Add(Me.txtMachineID)
        Me.JS_Panel1.Controls.Add(Me.txtBranchID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(230, 263)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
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
        Me.cldDate2.Location = New System.Drawing.Point(124, 100)
        Me.cldDate2.LockedEdit = False
        Me.cldDate2.Mask = "00/00/0000"
        Me.cldDate2.Name = "cldDate2"
        Me.cldDate2.Size = New System.Drawing.Size(92, 20)
        Me.cldDate2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cldDate2.TabIndex = 9
        Me.cldDate2.Text = "15072015"
        Me.ToolTip1.SetToolTip(Me.cldDate2, "Nếu Tick: Chỉnh cho các kế hoạch có ngày bắt đầu trong khoảng Từ ngày - Đến ngày")
        Me.cldDate2.Value = New Date(2015, 7, 15, 0, 0, 0, 0)
        '
        'chkDate2
        '
        Me.chkDate2.AutoSize = True
        Me.chkDate2.Location = New System.Drawing.Point(14, 101)
        Me.chkDate2.LockedEdit = False
        Me.chkDate2.Name = "chkDate2"
        Me.chkDate2.Size = New System.Drawing.Size(104, 18)
        Me.chkDate2.TabIndex = 8
        Me.chkDate2.TabStop = False
        Me.chkDate2.Text = "Chỉnh đến ngày:"
        Me.ToolTip1.SetToolTip(Me.chkDate2, "Nếu Tick: Chỉnh cho các kế hoạch có ngày bắt đầu trong khoảng Từ ngày - Đến ngày")
        Me.chkDate2.UseVisualStyleBackColor = True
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
        Me.cldDate1.Location = New System.Drawing.Point(124, 78)
        Me.cldDate1.LockedEdit = False
        Me.cldDate1.Mask = "00/00/0000"
        Me.cldDate1.Name = "cldDate1"
        Me.cldDate1.Size = New System.Drawing.Size(92, 20)
        Me.cldDate1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cldDate1.TabIndex = 7
        Me.cldDate1.Text = "15072015"
        Me.ToolTip1.SetToolTip(Me.cldDate1, "Chỉ chỉnh các kế hoạch có Ngày bắt đầu SX sau (>=) ngày này")
        Me.cldDate1.Value = New Date(2015, 7, 15, 0, 0, 0, 0)
        '
        'nudDayInsert
        '
        Me.nudDayInsert.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudDayInsert.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudDayInsert.FocusColor = System.Drawing.Color.Yellow
        Me.nudDayInsert.Location = New System.Drawing.Point(96, 56)
        Me.nudDayInsert.LockedEdit = False
        Me.nudDayInsert.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudDayInsert.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudDayInsert.Name = "nudDayInsert"
        Me.nudDayInsert.Size = New System.Drawing.Size(120, 20)
        Me.nudDayInsert.TabIndex = 6
        Me.nudDayInsert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDayInsert.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudDayInsert, "Số ngày điều chỉnh, nhập số âm (<0) nếu chỉnh sớm hơn. số dương (>0) nếu chỉnh mu" & _
                "ộn hơn")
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
        Me.txtMachineID.Location = New System.Drawing.Point(96, 34)
        Me.txtMachineID.LockedEdit = False
        Me.txtMachineID.Name = "txtMachineID"
        Me.txtMachineID.PreventEnterBeep = True
        Me.txtMachineID.Size = New System.Drawing.Size(120, 20)
        Me.txtMachineID.TabIndex = 5
        '
        'txtBranchID
        '
        Me.txtBranchID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtBranchID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBranchID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtBranchID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBranchID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBranchID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBranchID.Border.Class = "TextBoxBorder"
        Me.txtBranchID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBranchID.Enabled = False
        Me.txtBranchID.FocusHighlightEnabled = True
        Me.txtBranchID.IsASCII = False
        Me.txtBranchID.Location = New System.Drawing.Point(96, 12)
        Me.txtBranchID.LockedEdit = False
        Me.txtBranchID.Name = "txtBranchID"
        Me.txtBranchID.PreventEnterBeep = True
        Me.txtBranchID.Size = New System.Drawing.Size(120, 20)
        Me.txtBranchID.TabIndex = 4
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(14, 78)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(108, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 3
        Me.JS_Label4.Text = "Chỉnh KH từ ngày:"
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
        Me.JS_Label3.Location = New System.Drawing.Point(14, 56)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 2
        Me.JS_Label3.Text = "Số ngày chỉnh:"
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
        Me.JS_Label2.Location = New System.Drawing.Point(14, 34)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 1
        Me.JS_Label2.Text = "Máy chạy:"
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
        Me.JS_Label1.Location = New System.Drawing.Point(14, 12)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Chi nhánh:"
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
        Me.JS_ActionBar1.EditVisible = False
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 134)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(230, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 1
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'SI_frmMasterPlanInsert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(236, 163)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Controls.Add(Me.JS_Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "SI_frmMasterPlanInsert"
        Me.Text = "Điều chỉnh kế hoạch chạy máy"
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        CType(Me.nudDayInsert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Libs.JS_Panel
    Friend WithEvents JS_ActionBar1 As Libs.JS_ActionBar
    Friend WithEvents JS_Label2 As Libs.JS_Label
    Friend WithEvents JS_Label1 As Libs.JS_Label
    Friend WithEvents JS_Label3 As Libs.JS_Label
    Friend WithEvents JS_Label4 As Libs.JS_Label
    Friend WithEvents cldDate1 As Libs.JS_Date
    Friend WithEvents nudDayInsert As Libs.JS_NumericUpDown
    Friend WithEvents txtMachineID As Libs.JS_TextBox
    Friend WithEvents txtBranchID As Libs.JS_TextBox
    Friend WithEvents cldDate2 As Libs.JS_Date
    Friend WithEvents chkDate2 As Libs.JS_CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
