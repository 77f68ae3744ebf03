<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HT_frmTimeCheck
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
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.AP_DepartmentList1 = New Cyvotor.ALL.AP_DepartmentList()
        Me.AP_BranchList1 = New Cyvotor.ALL.AP_BranchList()
        Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddVisible = False
        Me.JS_ActionBar1.BarVisible = False
        Me.JS_ActionBar1.CloseText = "Đó&ng"
        Me.JS_ActionBar1.DelVisible = False
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_ActionBar1.EditText = "&Thực Hiện"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.Size = New System.Drawing.Size(500, 26)
        Me.JS_ActionBar1.Status = CType(1, Byte)
        Me.JS_ActionBar1.TabIndex = 3
        Me.JS_ActionBar1.UndoVisible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.Controls.Add(Me.AP_DepartmentList1)
        Me.Panel1.Controls.Add(Me.AP_BranchList1)
        Me.Panel1.Controls.Add(Me.AP_PeriodDate1)
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Location = New System.Drawing.Point(134, 21)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 217)
        Me.Panel1.TabIndex = 0
        '
        'AP_DepartmentList1
        '
        Me.AP_DepartmentList1.Dock = System.Windows.Forms.DockStyle.Top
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
        Me.AP_BranchList1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_BranchList1.Name = "AP_BranchList1"
        Me.AP_BranchList1.Size = New System.Drawing.Size(500, 75)
        Me.AP_BranchList1.TabIndex = 1
        Me.AP_BranchList1.Text1 = "Tất cả chi nhánh"
        Me.AP_BranchList1.Text2 = "Mã nhóm ký tự (*):"
        Me.AP_BranchList1.Text3 = "Mã chi nhánh:"
        Me.AP_BranchList1.TextTitle = "Chi nhánh"
        Me.AP_BranchList1.Value = CType(1, Byte)
        '
        'AP_PeriodDate1
        '
        Me.AP_PeriodDate1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_PeriodDate1.IsHRM = True
        Me.AP_PeriodDate1.IsRange = True
        Me.AP_PeriodDate1.Name = "AP_PeriodDate1"
        Me.AP_PeriodDate1.PeriodEnabled = True
        Me.AP_PeriodDate1.PeriodTitle = "Kỳ Lương:"
        Me.AP_PeriodDate1.Size = New System.Drawing.Size(500, 36)
        Me.AP_PeriodDate1.TabIndex = 0
        '
        'HT_frmTimeCheck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(812, 300)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HT_frmTimeCheck"
        Me.Text = "Time Check"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents AP_PeriodDate1 As Cyvotor.ALL.AP_PeriodDate
    Friend WithEvents AP_DepartmentList1 As Cyvotor.ALL.AP_DepartmentList
    Friend WithEvents AP_BranchList1 As Cyvotor.ALL.AP_BranchList
End Class
