Namespace Cyvotor.ERP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.JS_Button1 = New Cyvotor.Libs.JS_Button
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.SuspendLayout()
        '
        'JS_Button1
        '
        Me.JS_Button1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.JS_Button1.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.JS_Button1.Location = New System.Drawing.Point(359, 12)
        Me.JS_Button1.LockedEdit = False
        Me.JS_Button1.Name = "JS_Button1"
        Me.JS_Button1.Size = New System.Drawing.Size(75, 23)
        Me.JS_Button1.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.JS_Button1.TabIndex = 0
        Me.JS_Button1.Tag2 = Nothing
        Me.JS_Button1.Text = "JS_Button1"
        '
        'JS_Label1
        '
        Me.JS_Label1.AutoSize = True
        Me.JS_Label1.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.Black
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(283, 88)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(57, 13)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 1
        Me.JS_Label1.Text = "JS_Label1"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(803, 398)
        Me.Controls.Add(Me.JS_Label1)
        Me.Controls.Add(Me.JS_Button1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents JS_Button1 As Cyvotor.Libs.JS_Button
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label

End Class
End Namespace
