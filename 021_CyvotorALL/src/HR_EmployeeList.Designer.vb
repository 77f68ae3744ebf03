<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HR_EmployeeList
    Inherits Cyvotor.Libs.JS_UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.opt1 = New Cyvotor.Libs.JS_RadioButton
        Me.opt2 = New Cyvotor.Libs.JS_RadioButton
        Me.txtID = New Cyvotor.Libs.JS_TextBox
        Me.opt3 = New Cyvotor.Libs.JS_RadioButton
        Me.cmbID = New Cyvotor.Libs.JS_ComboEx
        Me.txtName = New Cyvotor.Libs.JS_TextBox
        Me.grb = New Cyvotor.Libs.JS_GroupBox
        Me.grb.SuspendLayout()
        Me.SuspendLayout()
        '
        'grb
        '
        Me.grb.BackColor = System.Drawing.Color.Transparent
        Me.grb.Controls.Add(Me.opt1)
        Me.grb.Controls.Add(Me.opt2)
        Me.grb.Controls.Add(Me.txtID)
        Me.grb.Controls.Add(Me.opt3)
        Me.grb.Controls.Add(Me.cmbID)
        Me.grb.Controls.Add(Me.txtName)
        Me.grb.Dock = System.Windows.Forms.DockStyle.Top
        Me.grb.Name = "grb"
        Me.grb.PaintGroupBox = True
        Me.grb.Size = New System.Drawing.Size(565, 73)
        Me.grb.TabStop = False
        Me.grb.Text = "Nhân viên"
        '
        'opt1
        '
        Me.opt1.AutoSize = True
        Me.opt1.Checked = True
        Me.opt1.Location = New System.Drawing.Point(12, 20)
        Me.opt1.Name = "opt1"
        Me.opt1.Size = New System.Drawing.Size(110, 18)
        Me.opt1.TabIndex = 0
        Me.opt1.Text = "Tất cả nhân viên"
        Me.opt1.Value = CType(1, Byte)
        '
        'opt2
        '
        Me.opt2.AutoSize = True
        Me.opt2.Location = New System.Drawing.Point(140, 20)
        Me.opt2.Name = "opt2"
        Me.opt2.Size = New System.Drawing.Size(110, 18)
        Me.opt2.TabIndex = 1
        Me.opt2.Text = "Mã nhóm ký tự (*):"
        Me.opt2.Value = CType(2, Byte)
        '
        'txtID
        '
        Me.txtID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtID.Enabled = False
        Me.txtID.Location = New System.Drawing.Point(263, 19)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(288, 20)
        Me.txtID.TabIndex = 2
        '
        'opt3
        '
        Me.opt3.AutoSize = True
        Me.opt3.Location = New System.Drawing.Point(12, 44)
        Me.opt3.Name = "opt3"
        Me.opt3.Size = New System.Drawing.Size(110, 18)
        Me.opt3.TabIndex = 3
        Me.opt3.Text = "Mã nhân viên:"
        Me.opt3.Value = CType(3, Byte)
        '
        'cmbID
        '
        Me.cmbID.Enabled = False
        Me.cmbID.Location = New System.Drawing.Point(140, 43)
        Me.cmbID.Name = "cmbID"
        Me.cmbID.Size = New System.Drawing.Size(120, 20)
        Me.cmbID.TabIndex = 4
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Enabled = False
        Me.txtName.Location = New System.Drawing.Point(263, 43)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(288, 20)
        Me.txtName.TabIndex = 5
        '
        'HR_EmployeeList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.Controls.Add(Me.grb)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "HR_EmployeeList"
        Me.Size = New System.Drawing.Size(565, 75)
        Me.Value = CType(1, Byte)
        Me.grb.ResumeLayout(False)
        Me.grb.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grb As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents opt1 As Cyvotor.Libs.JS_RadioButton
    Friend WithEvents opt2 As Cyvotor.Libs.JS_RadioButton
    Friend WithEvents txtID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents opt3 As Cyvotor.Libs.JS_RadioButton
    Friend WithEvents cmbID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents txtName As Cyvotor.Libs.JS_TextBox

End Class
