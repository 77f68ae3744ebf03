<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HT_frmTimeMaster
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HT_frmTimeMaster))
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.AP_DepartmentList1 = New Cyvotor.ALL.AP_DepartmentList()
        Me.AP_BranchList1 = New Cyvotor.ALL.AP_BranchList()
        Me.JS_GroupBox1 = New Cyvotor.Libs.JS_GroupBox()
        Me.chkIsPriceUpdate = New Cyvotor.Libs.JS_CheckBox()
        Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate()
        Me.chkIsRateUpdate = New Cyvotor.Libs.JS_CheckBox()
        Me.Panel1.SuspendLayout()
        Me.JS_GroupBox1.SuspendLayout()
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
        Me.JS_ActionBar1.EditText = "&Thực Hiện"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 264)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.Size = New System.Drawing.Size(500, 26)
        Me.JS_ActionBar1.Status = CType(1, Byte)
        Me.JS_ActionBar1.TabIndex = 4
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.AutoSize = True
        Me.Panel1.Controls.Add(Me.AP_DepartmentList1)
        Me.Panel1.Controls.Add(Me.AP_BranchList1)
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Controls.Add(Me.JS_GroupBox1)
        Me.Panel1.Controls.Add(Me.AP_PeriodDate1)
        Me.Panel1.Location = New System.Drawing.Point(134, 21)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 290)
        Me.Panel1.TabIndex = 0
        '
        'AP_DepartmentList1
        '
        Me.AP_DepartmentList1.BackColor = System.Drawing.Color.Transparent
        Me.AP_DepartmentList1.BorderColor = System.Drawing.Color.SteelBlue
        Me.AP_DepartmentList1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.AP_DepartmentList1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_DepartmentList1.Enable1 = "True"
        Me.AP_DepartmentList1.Enable2 = "True"
        Me.AP_DepartmentList1.Enable3 = "True"
        Me.AP_DepartmentList1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AP_DepartmentList1.Location = New System.Drawing.Point(0, 184)
        Me.AP_DepartmentList1.Name = "AP_DepartmentList1"
        Me.AP_DepartmentList1.Size = New System.Drawing.Size(500, 75)
        Me.AP_DepartmentList1.TabIndex = 3
        Me.AP_DepartmentList1.Text1 = "Tất cả bộ phận"
        Me.AP_DepartmentList1.Text2 = "Mã nhóm ký tự (*):"
        Me.AP_DepartmentList1.Text3 = "Mã bộ phận:"
        Me.AP_DepartmentList1.TextTitle = "Bộ phận"
        Me.AP_DepartmentList1.Value = CType(1, Byte)
        '
        'AP_BranchList1
        '
        Me.AP_BranchList1.BackColor = System.Drawing.Color.Transparent
        Me.AP_BranchList1.BorderColor = System.Drawing.Color.SteelBlue
        Me.AP_BranchList1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.AP_BranchList1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_BranchList1.Enable1 = "True"
        Me.AP_BranchList1.Enable2 = "True"
        Me.AP_BranchList1.Enable3 = "True"
        Me.AP_BranchList1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AP_BranchList1.Location = New System.Drawing.Point(0, 109)
        Me.AP_BranchList1.Name = "AP_BranchList1"
        Me.AP_BranchList1.Size = New System.Drawing.Size(500, 75)
        Me.AP_BranchList1.TabIndex = 2
        Me.AP_BranchList1.Text1 = "Tất cả chi nhánh"
        Me.AP_BranchList1.Text2 = "Mã nhóm ký tự (*):"
        Me.AP_BranchList1.Text3 = "Mã chi nhánh:"
        Me.AP_BranchList1.TextTitle = "Chi nhánh"
        Me.AP_BranchList1.Value = CType(1, Byte)
        '
        'JS_GroupBox1
        '
        Me.JS_GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox1.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox1.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox1.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.Horizontal
        Me.JS_GroupBox1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox1.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox1.BorderThickness = 1.0!
        Me.JS_GroupBox1.BorderTitle = False
        Me.JS_GroupBox1.Controls.Add(Me.chkIsRateUpdate)
        Me.JS_GroupBox1.Controls.Add(Me.chkIsPriceUpdate)
        Me.JS_GroupBox1.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_GroupBox1.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox1.Location = New System.Drawing.Point(0, 36)
        Me.JS_GroupBox1.Name = "JS_GroupBox1"
        Me.JS_GroupBox1.PaintGroupBox = True
        Me.JS_GroupBox1.RoundCorners = 3
        Me.JS_GroupBox1.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox1.ShadowControl = False
        Me.JS_GroupBox1.ShadowThickness = 3
        Me.JS_GroupBox1.Size = New System.Drawing.Size(500, 73)
        Me.JS_GroupBox1.TabIndex = 1
        Me.JS_GroupBox1.TabStop = False
        Me.JS_GroupBox1.Text = "Tùy chọn"
        Me.JS_GroupBox1.Value = CType(0, Byte)
        '
        'chkIsPriceUpdate
        '
        Me.chkIsPriceUpdate.AutoSize = True
        Me.chkIsPriceUpdate.Checked = True
        Me.chkIsPriceUpdate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsPriceUpdate.Location = New System.Drawing.Point(12, 20)
        Me.chkIsPriceUpdate.LockedEdit = False
        Me.chkIsPriceUpdate.Name = "chkIsPriceUpdate"
        Me.chkIsPriceUpdate.Size = New System.Drawing.Size(306, 18)
        Me.chkIsPriceUpdate.TabIndex = 0
        Me.chkIsPriceUpdate.TabStop = False
        Me.chkIsPriceUpdate.Text = "Cập nhật lại đơn giá lương sản phẩm vào bảng chấm công"
        Me.chkIsPriceUpdate.UseVisualStyleBackColor = True
        '
        'AP_PeriodDate1
        '
        Me.AP_PeriodDate1.BackColor = System.Drawing.Color.Transparent
        Me.AP_PeriodDate1.BorderColor = System.Drawing.Color.SteelBlue
        Me.AP_PeriodDate1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.AP_PeriodDate1.Date1 = New Date(2012, 12, 6, 0, 0, 0, 0)
        Me.AP_PeriodDate1.Date1Enabled = False
        Me.AP_PeriodDate1.Date2 = New Date(2012, 12, 6, 0, 0, 0, 0)
        Me.AP_PeriodDate1.Date2Enabled = False
        Me.AP_PeriodDate1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_PeriodDate1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AP_PeriodDate1.IsHRM = True
        Me.AP_PeriodDate1.IsRange = True
        Me.AP_PeriodDate1.Location = New System.Drawing.Point(0, 0)
        Me.AP_PeriodDate1.Name = "AP_PeriodDate1"
        Me.AP_PeriodDate1.PeriodEnabled = True
        Me.AP_PeriodDate1.PeriodTitle = "Kỳ Lương:"
        Me.AP_PeriodDate1.Size = New System.Drawing.Size(500, 36)
        Me.AP_PeriodDate1.TabIndex = 0
        Me.AP_PeriodDate1.Value = CType(0, Byte)
        '
        'chkIsRateUpdate
        '
        Me.chkIsRateUpdate.AutoSize = True
        Me.chkIsRateUpdate.Location = New System.Drawing.Point(12, 43)
        Me.chkIsRateUpdate.LockedEdit = False
        Me.chkIsRateUpdate.Name = "chkIsRateUpdate"
        Me.chkIsRateUpdate.Size = New System.Drawing.Size(342, 18)
        Me.chkIsRateUpdate.TabIndex = 1
        Me.chkIsRateUpdate.TabStop = False
        Me.chkIsRateUpdate.Text = "Cập nhật lại Hệ số lương + Hệ số chuyên cần (Chấm công chung)"
        Me.chkIsRateUpdate.UseVisualStyleBackColor = True
        '
        'HT_frmTimeMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(812, 366)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HT_frmTimeMaster"
        Me.Text = "Cập nhật công"
        Me.Panel1.ResumeLayout(False)
        Me.JS_GroupBox1.ResumeLayout(False)
        Me.JS_GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents AP_PeriodDate1 As Cyvotor.ALL.AP_PeriodDate
    Friend WithEvents chkIsPriceUpdate As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents AP_DepartmentList1 As Cyvotor.ALL.AP_DepartmentList
    Friend WithEvents AP_BranchList1 As Cyvotor.ALL.AP_BranchList
    Friend WithEvents JS_GroupBox1 As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents chkIsRateUpdate As Cyvotor.Libs.JS_CheckBox
End Class
