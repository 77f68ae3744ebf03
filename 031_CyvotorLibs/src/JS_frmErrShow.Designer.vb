<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JS_frmErrShow
    Inherits JS_Form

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
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.txtMsg = New Cyvotor.Libs.JS_TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnClose = New Cyvotor.Libs.JS_Button
        Me.lblInfo1 = New System.Windows.Forms.Label
        Me.lblInfo2 = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(0, 123)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(392, 2)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'txtMsg
        '
        Me.txtMsg.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtMsg.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMsg.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMsg.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMsg.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMsg.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMsg.Border.Class = "TextBoxBorder"
        Me.txtMsg.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMsg.FocusHighlightEnabled = True
        Me.txtMsg.IsASCII = False
        Me.txtMsg.Location = New System.Drawing.Point(67, 6)
        Me.txtMsg.LockedEdit = False
        Me.txtMsg.Multiline = True
        Me.txtMsg.Name = "txtMsg"
        Me.txtMsg.PreventEnterBeep = True
        Me.txtMsg.ReadOnly = True
        Me.txtMsg.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtMsg.Size = New System.Drawing.Size(315, 112)
        Me.txtMsg.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.Cyvotor.Libs.My.Resources.Resources.Stop1
        Me.PictureBox1.Location = New System.Drawing.Point(7, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnClose.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = Global.Cyvotor.Libs.My.Resources.Resources.Home
        Me.btnClose.Location = New System.Drawing.Point(318, 164)
        Me.btnClose.LockedEdit = False
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(64, 23)
        Me.btnClose.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnClose.TabIndex = 2
        Me.btnClose.Tag2 = Nothing
        Me.btnClose.Text = "Đó&ng"
        '
        'lblInfo1
        '
        Me.lblInfo1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.lblInfo1.Location = New System.Drawing.Point(6, 129)
        Me.lblInfo1.Name = "lblInfo1"
        Me.lblInfo1.Size = New System.Drawing.Size(306, 20)
        Me.lblInfo1.TabIndex = 4
        '
        'lblInfo2
        '
        Me.lblInfo2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.lblInfo2.Location = New System.Drawing.Point(6, 146)
        Me.lblInfo2.Name = "lblInfo2"
        Me.lblInfo2.Size = New System.Drawing.Size(306, 44)
        Me.lblInfo2.TabIndex = 5
        '
        'JS_frmErrShow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(390, 196)
        Me.Controls.Add(Me.lblInfo2)
        Me.Controls.Add(Me.lblInfo1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.txtMsg)
        Me.Controls.Add(Me.JS_Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "JS_frmErrShow"
        Me.ShowIcon = False
        Me.Text = "Thông báo lỗi..."
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnClose As Cyvotor.Libs.JS_Button
    Friend WithEvents txtMsg As Cyvotor.Libs.JS_TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblInfo1 As System.Windows.Forms.Label
    Friend WithEvents lblInfo2 As System.Windows.Forms.Label
End Class
