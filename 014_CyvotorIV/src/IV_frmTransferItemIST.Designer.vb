<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IV_frmTransferItemIST
    Inherits Cyvotor.Libs.JS_Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgvList = New Cyvotor.Libs.JS_GridX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnOK = New Cyvotor.Libs.JS_Button()
        Me.btnCancel = New Cyvotor.Libs.JS_Button()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvList
        '
        Me.dgvList.Name = "dgvList"
        Me.dgvList.TabIndex = 0
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'Panel1
        '
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnCancel, Me.btnOK})
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 1
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Size = New System.Drawing.Size(600, 34)
        '
        'btnOK
        '
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 2
        Me.btnOK.Location = New System.Drawing.Point(400, 5)
        Me.btnOK.Size = New System.Drawing.Size(90, 24)
        Me.btnOK.Text = "Đồng ý"
        '
        'btnCancel
        '
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Location = New System.Drawing.Point(500, 5)
        Me.btnCancel.Size = New System.Drawing.Size(90, 24)
        Me.btnCancel.Text = "Bỏ qua"
        '
        'IV_frmTransferItemIST
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 420)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.dgvList, Me.Panel1})
        Me.KeyPreview = True
        Me.Name = "IV_frmTransferItemIST"
        Me.Text = "Chọn phiếu kiểm kê"
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As Cyvotor.Libs.JS_Button
    Friend WithEvents btnCancel As Cyvotor.Libs.JS_Button
End Class
