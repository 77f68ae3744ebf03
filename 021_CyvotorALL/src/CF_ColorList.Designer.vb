<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CF_ColorList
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
        Me.opt3 = New Cyvotor.Libs.JS_RadioButton
        Me.cmbID = New Cyvotor.Libs.JS_ComboEx
        Me.txtName = New Cyvotor.Libs.JS_TextBox
        Me.chkIsSize = New Cyvotor.Libs.JS_CheckBox
        Me.nudItemSize1 = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudItemSize2 = New Cyvotor.Libs.JS_NumericUpDown
        Me.grb = New Cyvotor.Libs.JS_GroupBox
        Me.grb.SuspendLayout()
        Me.SuspendLayout()
        '
        'grb
        '
        Me.grb.BackColor = System.Drawing.Color.Transparent
        Me.grb.Controls.Add(Me.opt1)
        Me.grb.Controls.Add(Me.opt3)
        Me.grb.Controls.Add(Me.cmbID)
        Me.grb.Controls.Add(Me.txtName)
        Me.grb.Controls.Add(Me.chkIsSize)
        Me.grb.Controls.Add(Me.nudItemSize1)
        Me.grb.Controls.Add(Me.nudItemSize2)
        Me.grb.Dock = System.Windows.Forms.DockStyle.Top
        Me.grb.Name = "grb"
        Me.grb.PaintGroupBox = True
        Me.grb.Size = New System.Drawing.Size(565, 97)
        Me.grb.TabStop = False
        Me.grb.Text = "Màu - Size"
        '
        'opt1
        '
        Me.opt1.AutoSize = True
        Me.opt1.Checked = True
        Me.opt1.Location = New System.Drawing.Point(12, 20)
        Me.opt1.Name = "opt1"
        Me.opt1.Size = New System.Drawing.Size(110, 18)
        Me.opt1.TabIndex = 0
        Me.opt1.Text = "Tất cả màu"
        Me.opt1.Value = CType(1, Byte)
        '
        'opt3
        '
        Me.opt3.AutoSize = True
        Me.opt3.Location = New System.Drawing.Point(12, 44)
        Me.opt3.Name = "opt3"
        Me.opt3.Size = New System.Drawing.Size(110, 18)
        Me.opt3.TabIndex = 3
        Me.opt3.Text = "Mã màu:"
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
        'chkIsSize
        '
        Me.chkIsSize.AutoSize = True
        Me.chkIsSize.Location = New System.Drawing.Point(12, 70)
        Me.chkIsSize.Name = "chkIsSize"
        Me.chkIsSize.Size = New System.Drawing.Size(60, 18)
        Me.chkIsSize.TabIndex = 6
        Me.chkIsSize.Text = "Size:"
        '
        'nudItemSize1
        '
        Me.nudItemSize1.Enabled = False
        Me.nudItemSize1.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudItemSize1.Location = New System.Drawing.Point(140, 68)
        Me.nudItemSize1.Name = "nudItemSize1"
        Me.nudItemSize1.Size = New System.Drawing.Size(60, 20)
        Me.nudItemSize1.TabIndex = 7
        '
        'nudItemSize2
        '
        Me.nudItemSize2.Enabled = False
        Me.nudItemSize2.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudItemSize2.Location = New System.Drawing.Point(210, 68)
        Me.nudItemSize2.Name = "nudItemSize2"
        Me.nudItemSize2.Size = New System.Drawing.Size(60, 20)
        Me.nudItemSize2.TabIndex = 8
        '
        'CF_ColorList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.Controls.Add(Me.grb)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "CF_ColorList"
        Me.Size = New System.Drawing.Size(565, 99)
        Me.Value = CType(1, Byte)
        Me.grb.ResumeLayout(False)
        Me.grb.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grb As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents opt1 As Cyvotor.Libs.JS_RadioButton
    Friend WithEvents opt3 As Cyvotor.Libs.JS_RadioButton
    Friend WithEvents cmbID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents txtName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents chkIsSize As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents nudItemSize1 As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudItemSize2 As Cyvotor.Libs.JS_NumericUpDown

End Class
