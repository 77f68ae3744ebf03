<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HP_rptSalaryDiff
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HP_rptSalaryDiff))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.HR_EmployeeList1 = New Cyvotor.ALL.HR_EmployeeList()
        Me.AP_DepartmentSelect1 = New Cyvotor.ALL.AP_DepartmentSelect()
        Me.AP_BranchSelect1 = New Cyvotor.ALL.AP_BranchSelect()
        Me.grbSalary = New Cyvotor.Libs.JS_GroupBox()
        Me.chkIsOW = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsON = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsOT = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsOH = New Cyvotor.Libs.JS_CheckBox()
        Me.optShift = New Cyvotor.Libs.JS_Option2()
        Me.optCompared = New Cyvotor.Libs.JS_Option2()
        Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate()
        Me.Panel1.SuspendLayout()
        Me.grbSalary.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Controls.Add(Me.HR_EmployeeList1)
        Me.Panel1.Controls.Add(Me.AP_DepartmentSelect1)
        Me.Panel1.Controls.Add(Me.AP_BranchSelect1)
        Me.Panel1.Controls.Add(Me.grbSalary)
        Me.Panel1.Controls.Add(Me.optShift)
        Me.Panel1.Controls.Add(Me.optCompared)
        Me.Panel1.Controls.Add(Me.AP_PeriodDate1)
        Me.Panel1.Location = New System.Drawing.Point(59, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 513)
        Me.Panel1.TabIndex = 0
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
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = False
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = True
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 407)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = True
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.Size = New System.Drawing.Size(500, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 6
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'HR_EmployeeList1
        '
        Me.HR_EmployeeList1.BackColor = System.Drawing.Color.Transparent
        Me.HR_EmployeeList1.BorderColor = System.Drawing.Color.SteelBlue
        Me.HR_EmployeeList1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.HR_EmployeeList1.Dock = System.Windows.Forms.DockStyle.Top
        Me.HR_EmployeeList1.Enable1 = "True"
        Me.HR_EmployeeList1.Enable2 = "True"
        Me.HR_EmployeeList1.Enable3 = "True"
        Me.HR_EmployeeList1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HR_EmployeeList1.Location = New System.Drawing.Point(0, 332)
        Me.HR_EmployeeList1.Name = "HR_EmployeeList1"
        Me.HR_EmployeeList1.Size = New System.Drawing.Size(500, 75)
        Me.HR_EmployeeList1.TabIndex = 5
        Me.HR_EmployeeList1.Text1 = "Tất cả nhân viên"
        Me.HR_EmployeeList1.Text2 = "Mã nhóm ký tự (*):"
        Me.HR_EmployeeList1.Text3 = "Mã nhân viên:"
        Me.HR_EmployeeList1.TextTitle = "Nhân viên"
        Me.HR_EmployeeList1.Value = CType(1, Byte)
        '
        'AP_DepartmentSelect1
        '
        Me.AP_DepartmentSelect1.BackColor = System.Drawing.Color.Transparent
        Me.AP_DepartmentSelect1.BorderColor = System.Drawing.Color.SteelBlue
        Me.AP_DepartmentSelect1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.AP_DepartmentSelect1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_DepartmentSelect1.Enable1 = "True"
        Me.AP_DepartmentSelect1.Enable2 = "True"
        Me.AP_DepartmentSelect1.Enable3 = "True"
        Me.AP_DepartmentSelect1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AP_DepartmentSelect1.iAllow = CType(1, Byte)
        Me.AP_DepartmentSelect1.Location = New System.Drawing.Point(0, 257)
        Me.AP_DepartmentSelect1.Name = "AP_DepartmentSelect1"
        Me.AP_DepartmentSelect1.SessionID = "56F2731B-2585-4DCD-88EC-CEDE29D880AF"
        Me.AP_DepartmentSelect1.Size = New System.Drawing.Size(500, 75)
        Me.AP_DepartmentSelect1.TabIndex = 4
        Me.AP_DepartmentSelect1.Text1 = "Tất cả Bộ phận"
        Me.AP_DepartmentSelect1.Text2 = "Mã nhóm ký tự (*):"
        Me.AP_DepartmentSelect1.Text3 = "Mã Bộ phận:"
        Me.AP_DepartmentSelect1.TextTitle = "Bộ phận"
        Me.AP_DepartmentSelect1.Value = CType(1, Byte)
        '
        'AP_BranchSelect1
        '
        Me.AP_BranchSelect1.BackColor = System.Drawing.Color.Transparent
        Me.AP_BranchSelect1.BorderColor = System.Drawing.Color.SteelBlue
        Me.AP_BranchSelect1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.AP_BranchSelect1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_BranchSelect1.Enable1 = "True"
        Me.AP_BranchSelect1.Enable2 = "True"
        Me.AP_BranchSelect1.Enable3 = "True"
        Me.AP_BranchSelect1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AP_BranchSelect1.iAllow = CType(1, Byte)
        Me.AP_BranchSelect1.Location = New System.Drawing.Point(0, 182)
        Me.AP_BranchSelect1.Name = "AP_BranchSelect1"
        Me.AP_BranchSelect1.SessionID = Nothing
        Me.AP_BranchSelect1.Size = New System.Drawing.Size(500, 75)
        Me.AP_BranchSelect1.TabIndex = 3
        Me.AP_BranchSelect1.Text1 = "Tất cả chi nhánh"
        Me.AP_BranchSelect1.Text2 = "Mã nhóm ký tự (*):"
        Me.AP_BranchSelect1.Text3 = "Mã chi nhánh:"
        Me.AP_BranchSelect1.TextTitle = "Chi nhánh"
        Me.AP_BranchSelect1.Value = CType(1, Byte)
        '
        'grbSalary
        '
        Me.grbSalary.BackColor = System.Drawing.Color.Transparent
        Me.grbSalary.BackgroundColor = System.Drawing.Color.Transparent
        Me.grbSalary.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.grbSalary.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.Vertical
        Me.grbSalary.BorderColor = System.Drawing.Color.SteelBlue
        Me.grbSalary.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.grbSalary.BorderThickness = 1.0!
        Me.grbSalary.BorderTitle = False
        Me.grbSalary.Controls.Add(Me.chkIsOW)
        Me.grbSalary.Controls.Add(Me.chkIsON)
        Me.grbSalary.Controls.Add(Me.chkIsOT)
        Me.grbSalary.Controls.Add(Me.chkIsOH)
        Me.grbSalary.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.grbSalary.Dock = System.Windows.Forms.DockStyle.Top
        Me.grbSalary.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.grbSalary.Location = New System.Drawing.Point(0, 136)
        Me.grbSalary.Name = "grbSalary"
        Me.grbSalary.PaintGroupBox = True
        Me.grbSalary.RoundCorners = 3
        Me.grbSalary.ShadowColor = System.Drawing.Color.DarkGray
        Me.grbSalary.ShadowControl = False
        Me.grbSalary.ShadowThickness = 3
        Me.grbSalary.Size = New System.Drawing.Size(500, 46)
        Me.grbSalary.TabIndex = 2
        Me.grbSalary.TabStop = False
        Me.grbSalary.Text = "Lương"
        Me.grbSalary.Value = CType(0, Byte)
        '
        'chkIsOW
        '
        Me.chkIsOW.AutoSize = True
        Me.chkIsOW.Location = New System.Drawing.Point(402, 20)
        Me.chkIsOW.LockedEdit = False
        Me.chkIsOW.Name = "chkIsOW"
        Me.chkIsOW.Size = New System.Drawing.Size(84, 18)
        Me.chkIsOW.TabIndex = 3
        Me.chkIsOW.TabStop = False
        Me.chkIsOW.Text = "Chủ nhật/Lễ"
        Me.chkIsOW.UseVisualStyleBackColor = True
        '
        'chkIsON
        '
        Me.chkIsON.AutoSize = True
        Me.chkIsON.Location = New System.Drawing.Point(281, 20)
        Me.chkIsON.LockedEdit = False
        Me.chkIsON.Name = "chkIsON"
        Me.chkIsON.Size = New System.Drawing.Size(62, 18)
        Me.chkIsON.TabIndex = 2
        Me.chkIsON.TabStop = False
        Me.chkIsON.Text = "Ca đêm"
        Me.chkIsON.UseVisualStyleBackColor = True
        '
        'chkIsOT
        '
        Me.chkIsOT.AutoSize = True
        Me.chkIsOT.Location = New System.Drawing.Point(136, 20)
        Me.chkIsOT.LockedEdit = False
        Me.chkIsOT.Name = "chkIsOT"
        Me.chkIsOT.Size = New System.Drawing.Size(65, 18)
        Me.chkIsOT.TabIndex = 1
        Me.chkIsOT.TabStop = False
        Me.chkIsOT.Text = "Tăng ca"
        Me.chkIsOT.UseVisualStyleBackColor = True
        '
        'chkIsOH
        '
        Me.chkIsOH.AutoSize = True
        Me.chkIsOH.Checked = True
        Me.chkIsOH.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsOH.Location = New System.Drawing.Point(12, 20)
        Me.chkIsOH.LockedEdit = False
        Me.chkIsOH.Name = "chkIsOH"
        Me.chkIsOH.Size = New System.Drawing.Size(58, 18)
        Me.chkIsOH.TabIndex = 0
        Me.chkIsOH.TabStop = False
        Me.chkIsOH.Text = "Giờ ca"
        Me.chkIsOH.UseVisualStyleBackColor = True
        '
        'optShift
        '
        Me.optShift.BackColor = System.Drawing.Color.Transparent
        Me.optShift.BorderColor = System.Drawing.Color.Teal
        Me.optShift.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.optShift.Dock = System.Windows.Forms.DockStyle.Top
        Me.optShift.Enable1 = True
        Me.optShift.Enable2 = True
        Me.optShift.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.optShift.Location = New System.Drawing.Point(0, 86)
        Me.optShift.Name = "optShift"
        Me.optShift.Size = New System.Drawing.Size(500, 50)
        Me.optShift.TabIndex = 1
        Me.optShift.Text1 = "Tất cả Công có lương"
        Me.optShift.Text2 = "Chỉ lấy Công đi làm"
        Me.optShift.TextTitle = "Loại công/ca"
        Me.optShift.Value = CType(1, Byte)
        '
        'optCompared
        '
        Me.optCompared.BackColor = System.Drawing.Color.Transparent
        Me.optCompared.BorderColor = System.Drawing.Color.Teal
        Me.optCompared.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.optCompared.Dock = System.Windows.Forms.DockStyle.Top
        Me.optCompared.Enable1 = True
        Me.optCompared.Enable2 = True
        Me.optCompared.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.optCompared.Location = New System.Drawing.Point(0, 36)
        Me.optCompared.Name = "optCompared"
        Me.optCompared.Size = New System.Drawing.Size(500, 50)
        Me.optCompared.TabIndex = 0
        Me.optCompared.Text1 = "Lương < Lương BH"
        Me.optCompared.Text2 = "Lương >= Lương BH"
        Me.optCompared.TextTitle = "Tùy chọn in (Lương BH đã quy theo công thực tế đi làm)"
        Me.optCompared.Value = CType(1, Byte)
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
        Me.AP_PeriodDate1.IsRange = False
        Me.AP_PeriodDate1.Location = New System.Drawing.Point(0, 0)
        Me.AP_PeriodDate1.Name = "AP_PeriodDate1"
        Me.AP_PeriodDate1.PeriodEnabled = True
        Me.AP_PeriodDate1.PeriodTitle = "Kỳ Lương:"
        Me.AP_PeriodDate1.Size = New System.Drawing.Size(500, 36)
        Me.AP_PeriodDate1.TabIndex = 0
        Me.AP_PeriodDate1.Value = CType(0, Byte)
        '
        'HP_rptSalaryDiff
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 533)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "HP_rptSalaryDiff"
        Me.Text = "Kiểm tra, so sánh lương"
        Me.Panel1.ResumeLayout(False)
        Me.grbSalary.ResumeLayout(False)
        Me.grbSalary.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents AP_PeriodDate1 As Cyvotor.ALL.AP_PeriodDate
    Friend WithEvents HR_EmployeeList1 As Cyvotor.ALL.HR_EmployeeList
    Friend WithEvents AP_DepartmentSelect1 As Cyvotor.ALL.AP_DepartmentSelect
    Friend WithEvents AP_BranchSelect1 As Cyvotor.ALL.AP_BranchSelect
    Friend WithEvents optCompared As Cyvotor.Libs.JS_Option2
    Friend WithEvents grbSalary As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents chkIsOW As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsON As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsOT As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsOH As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents optShift As Cyvotor.Libs.JS_Option2
End Class
