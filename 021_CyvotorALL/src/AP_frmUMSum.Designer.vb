<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AP_frmUMSum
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
    Friend WithEvents JS_Label1 As Libs.JS_Label
    Friend WithEvents nudQtyKG As Libs.JS_NumericUpDown
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.nudQtyKG = New Cyvotor.Libs.JS_NumericUpDown()
        Me.btnOk = New Cyvotor.Libs.JS_Button()
        Me.btnCancel = New Cyvotor.Libs.JS_Button()
        CType(Me.nudQtyKG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(27, 60)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(119, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Tổng trọng lượng (KG):"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'nudQtyKG
        '
        Me.nudQtyKG.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudQtyKG.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudQtyKG.FocusColor = System.Drawing.Color.Yellow
        Me.nudQtyKG.Location = New System.Drawing.Point(149, 60)
        Me.nudQtyKG.LockedEdit = False
        Me.nudQtyKG.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudQtyKG.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudQtyKG.Name = "nudQtyKG"
        Me.nudQtyKG.Size = New System.Drawing.Size(120, 20)
        Me.nudQtyKG.TabIndex = 1
        Me.nudQtyKG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudQtyKG.ThousandsSeparator = True
        '
        'btnOk
        '
        Me.btnOk.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnOk.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnOk.Location = New System.Drawing.Point(27, 130)
        Me.btnOk.LockedEdit = False
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnOk.TabIndex = 2
        Me.btnOk.Tag2 = Nothing
        Me.btnOk.Text = "Đồng ý"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCancel.Location = New System.Drawing.Point(194, 130)
        Me.btnCancel.LockedEdit = False
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Tag2 = Nothing
        Me.btnCancel.Text = "Bỏ qua"
        '
        'AP_frmUMSum
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(302, 173)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.nudQtyKG)
        Me.Controls.Add(Me.JS_Label1)
        Me.KeyPreview = True
        Me.Name = "AP_frmUMSum"
        Me.Text = "Nhập tổng trọng lượng (KG)"
        CType(Me.nudQtyKG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOk As Libs.JS_Button
    Friend WithEvents btnCancel As Libs.JS_Button
End Class
