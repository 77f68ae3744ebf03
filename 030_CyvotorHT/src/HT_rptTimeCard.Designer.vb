<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HT_rptTimeCard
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.HR_EmployeeList1 = New Cyvotor.ALL.HR_EmployeeList()
        Me.AP_DepartmentSelect1 = New Cyvotor.ALL.AP_DepartmentSelect()
        Me.AP_BranchSelect1 = New Cyvotor.ALL.AP_BranchSelect()
        Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Controls.Add(Me.HR_EmployeeList1)
        Me.Panel1.Controls.Add(Me.AP_DepartmentSelect1)
        Me.Panel1.Controls.Add(Me.AP_BranchSelect1)
        Me.Panel1.Controls.Add(Me.AP_PeriodDate1)
        Me.Panel1.Location = New System.Drawing.Point(59, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 489)
        Me.Panel1.TabIndex = 1
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.CloseText = "Đó&ng"
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.IsPrintBar = True
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.Size = New System.Drawing.Size(500, 26)
        Me.JS_ActionBar1.TabIndex = 6
        '
        'HR_EmployeeList1
        '
        Me.HR_EmployeeList1.Dock = System.Windows.Forms.DockStyle.Top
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
        Me.AP_DepartmentSelect1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_DepartmentSelect1.iAllow = CType(1, Byte)
        Me.AP_DepartmentSelect1.Name = "AP_DepartmentSelect1"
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
        Me.AP_BranchSelect1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_BranchSelect1.iAllow = CType(1, Byte)
        Me.AP_BranchSelect1.Name = "AP_BranchSelect1"
        Me.AP_BranchSelect1.Size = New System.Drawing.Size(500, 75)
        Me.AP_BranchSelect1.TabIndex = 1
        Me.AP_BranchSelect1.Text1 = "Tất cả chi nhánh"
        Me.AP_BranchSelect1.Text2 = "Mã nhóm ký tự (*):"
        Me.AP_BranchSelect1.Text3 = "Mã chi nhánh:"
        Me.AP_BranchSelect1.TextTitle = "Chi nhánh"
        Me.AP_BranchSelect1.Value = CType(1, Byte)
        '
        'AP_PeriodDate1
        '
        Me.AP_PeriodDate1.Date1Enabled = True
        Me.AP_PeriodDate1.Date2Enabled = True
        Me.AP_PeriodDate1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_PeriodDate1.IsHRM = True
        Me.AP_PeriodDate1.Name = "AP_PeriodDate1"
        Me.AP_PeriodDate1.PeriodTitle = "Kỳ Lương:"
        Me.AP_PeriodDate1.Size = New System.Drawing.Size(500, 36)
        Me.AP_PeriodDate1.TabIndex = 0
        '
        'HT_rptTimeCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 509)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "HT_rptTimeCard"
        Me.Text = "Time Card"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents AP_PeriodDate1 As Cyvotor.ALL.AP_PeriodDate
    Friend WithEvents AP_DepartmentSelect1 As Cyvotor.ALL.AP_DepartmentSelect
    Friend WithEvents AP_BranchSelect1 As Cyvotor.ALL.AP_BranchSelect
    Friend WithEvents HR_EmployeeList1 As Cyvotor.ALL.HR_EmployeeList
End Class
