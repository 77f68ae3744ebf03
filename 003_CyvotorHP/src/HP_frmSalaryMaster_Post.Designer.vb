<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HP_frmSalaryMaster_Post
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HP_frmSalaryMaster_Post))
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate
        Me.AP_DepartmentList1 = New Cyvotor.ALL.AP_DepartmentList
        Me.AP_BranchList1 = New Cyvotor.ALL.AP_BranchList
        Me.JS_Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.JS_Panel1.AutoSize = True
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.AP_DepartmentList1)
        Me.JS_Panel1.Controls.Add(Me.AP_BranchList1)
        Me.JS_Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.JS_Panel1.Controls.Add(Me.AP_PeriodDate1)
        Me.JS_Panel1.Location = New System.Drawing.Point(208, 6)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Padding = New System.Windows.Forms.Padding(10)
        Me.JS_Panel1.Size = New System.Drawing.Size(520, 239)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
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
        Me.JS_ActionBar1.CanEdit = True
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
        Me.JS_ActionBar1.EditText = "&Thực hiện"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(10, 203)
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
        Me.JS_ActionBar1.TabIndex = 3
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'AP_PeriodDate1
        '
        Me.AP_PeriodDate1.BackColor = System.Drawing.Color.Transparent
        Me.AP_PeriodDate1.BorderColor = System.Drawing.Color.SteelBlue
        Me.AP_PeriodDate1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.AP_PeriodDate1.Date1 = New Date(2013, 7, 13, 0, 0, 0, 0)
        Me.AP_PeriodDate1.Date1Enabled = False
        Me.AP_PeriodDate1.Date2 = New Date(2013, 7, 13, 0, 0, 0, 0)
        Me.AP_PeriodDate1.Date2Enabled = False
        Me.AP_PeriodDate1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_PeriodDate1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AP_PeriodDate1.IsHRM = True
        Me.AP_PeriodDate1.IsRange = True
        Me.AP_PeriodDate1.Location = New System.Drawing.Point(10, 10)
        Me.AP_PeriodDate1.Name = "AP_PeriodDate1"
        Me.AP_PeriodDate1.PeriodTitle = "Kỳ lương:"
        Me.AP_PeriodDate1.Size = New System.Drawing.Size(500, 36)
        Me.AP_PeriodDate1.TabIndex = 0
        Me.AP_PeriodDate1.Value = CType(0, Byte)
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
        Me.AP_DepartmentList1.Location = New System.Drawing.Point(10, 121)
        Me.AP_DepartmentList1.Name = "AP_DepartmentList1"
        Me.AP_DepartmentList1.Size = New System.Drawing.Size(500, 75)
        Me.AP_DepartmentList1.TabIndex = 2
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
        Me.AP_BranchList1.Location = New System.Drawing.Point(10, 46)
        Me.AP_BranchList1.Name = "AP_BranchList1"
        Me.AP_BranchList1.Size = New System.Drawing.Size(500, 75)
        Me.AP_BranchList1.TabIndex = 1
        Me.AP_BranchList1.Text1 = "Tất cả chi nhánh"
        Me.AP_BranchList1.Text2 = "Mã nhóm ký tự (*):"
        Me.AP_BranchList1.Text3 = "Mã chi nhánh:"
        Me.AP_BranchList1.TextTitle = "Chi nhánh"
        Me.AP_BranchList1.Value = CType(1, Byte)
        '
        'HP_frmSalaryMaster_Post
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(980, 606)
        Me.Controls.Add(Me.JS_Panel1)
        Me.KeyPreview = True
        Me.Name = "HP_frmSalaryMaster_Post"
        Me.Text = "Tính lương"
        Me.JS_Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents AP_PeriodDate1 As Cyvotor.ALL.AP_PeriodDate
    Friend WithEvents AP_DepartmentList1 As Cyvotor.ALL.AP_DepartmentList
    Friend WithEvents AP_BranchList1 As Cyvotor.ALL.AP_BranchList
End Class
