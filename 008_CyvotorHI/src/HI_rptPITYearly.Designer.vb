<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HI_rptPITYearly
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.HR_EmployeeList1 = New Cyvotor.ALL.HR_EmployeeList
        Me.AP_DepartmentSelect1 = New Cyvotor.ALL.AP_DepartmentSelect
        Me.AP_BranchSelect1 = New Cyvotor.ALL.AP_BranchSelect
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.nudYear = New Cyvotor.Libs.JS_NumericUpDown
        Me.Panel1.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Controls.Add(Me.HR_EmployeeList1)
        Me.Panel1.Controls.Add(Me.AP_DepartmentSelect1)
        Me.Panel1.Controls.Add(Me.AP_BranchSelect1)
        Me.Panel1.Controls.Add(Me.JS_Panel1)
        Me.Panel1.Location = New System.Drawing.Point(59, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 392)
        Me.Panel1.TabIndex = 1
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
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = False
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = True
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 265)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = True
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.Size = New System.Drawing.Size(500, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 4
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
        Me.HR_EmployeeList1.Location = New System.Drawing.Point(0, 190)
        Me.HR_EmployeeList1.Name = "HR_EmployeeList1"
        Me.HR_EmployeeList1.Size = New System.Drawing.Size(500, 75)
        Me.HR_EmployeeList1.TabIndex = 3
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
        Me.AP_DepartmentSelect1.Location = New System.Drawing.Point(0, 115)
        Me.AP_DepartmentSelect1.Name = "AP_DepartmentSelect1"
        Me.AP_DepartmentSelect1.SessionID = Nothing
        Me.AP_DepartmentSelect1.Size = New System.Drawing.Size(500, 75)
        Me.AP_DepartmentSelect1.TabIndex = 2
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
        Me.AP_BranchSelect1.Location = New System.Drawing.Point(0, 40)
        Me.AP_BranchSelect1.Name = "AP_BranchSelect1"
        Me.AP_BranchSelect1.SessionID = Nothing
        Me.AP_BranchSelect1.Size = New System.Drawing.Size(500, 75)
        Me.AP_BranchSelect1.TabIndex = 1
        Me.AP_BranchSelect1.Text1 = "Tất cả chi nhánh"
        Me.AP_BranchSelect1.Text2 = "Mã nhóm ký tự (*):"
        Me.AP_BranchSelect1.Text3 = "Mã chi nhánh:"
        Me.AP_BranchSelect1.TextTitle = "Chi nhánh"
        Me.AP_BranchSelect1.Value = CType(1, Byte)
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.nudYear)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(500, 40)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(173, 10)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(57, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Năm:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'nudYear
        '
        Me.nudYear.FocusColor = System.Drawing.Color.Yellow
        Me.nudYear.Location = New System.Drawing.Point(233, 10)
        Me.nudYear.LockedEdit = False
        Me.nudYear.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudYear.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Size = New System.Drawing.Size(74, 20)
        Me.nudYear.TabIndex = 1
        Me.nudYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'HI_rptPITYearly
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 412)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "HI_rptPITYearly"
        Me.Text = "Bảng kê thuế TNCN - 05A"
        Me.Panel1.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents HR_EmployeeList1 As Cyvotor.ALL.HR_EmployeeList
    Friend WithEvents AP_DepartmentSelect1 As Cyvotor.ALL.AP_DepartmentSelect
    Friend WithEvents AP_BranchSelect1 As Cyvotor.ALL.AP_BranchSelect
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents nudYear As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
End Class
