<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OM_frmProcessingOrderScrap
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.btnClose = New Cyvotor.Libs.JS_Button()
        Me.btnOK = New Cyvotor.Libs.JS_Button()
        Me.dgvS = New Cyvotor.Libs.JS_GridX()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.dgvS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.btnOK)
        Me.JS_Panel1.Controls.Add(Me.btnClose)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_Panel1.Location = New System.Drawing.Point(5, 432)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(840, 40)
        Me.JS_Panel1.TabIndex = 3
        Me.JS_Panel1.Value = 0
        '
        'btnOK
        '
        Me.btnOK.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnOK.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnOK.Location = New System.Drawing.Point(691, 7)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(66, 26)
        Me.btnOK.Symbol = ChrW(&HF00C)
        Me.btnOK.SymbolSize = 12.0!
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "Đồng ý"
        '
        'btnClose
        '
        Me.btnClose.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnClose.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(763, 7)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(66, 26)
        Me.btnClose.Symbol = ChrW(&HF015)
        Me.btnClose.SymbolSize = 12.0!
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Đó&ng"
        '
        'dgvS
        '
        Me.dgvS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvS.Location = New System.Drawing.Point(5, 5)
        Me.dgvS.Name = "dgvS"
        Me.dgvS.Size = New System.Drawing.Size(840, 427)
        Me.dgvS.TabIndex = 0
        '
        'OM_frmProcessingOrderScrap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(850, 477)
        Me.Controls.Add(Me.dgvS)
        Me.Controls.Add(Me.JS_Panel1)
        Me.KeyPreview = True
        Me.Name = "OM_frmProcessingOrderScrap"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Phế liệu có thể thu hồi"
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.dgvS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents btnClose As Cyvotor.Libs.JS_Button
    Friend WithEvents btnOK As Cyvotor.Libs.JS_Button
    Friend WithEvents dgvS As Cyvotor.Libs.JS_GridX
End Class
