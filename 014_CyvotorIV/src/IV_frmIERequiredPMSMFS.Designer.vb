<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IV_frmIERequiredPMSMFS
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
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.TabIndex = 0
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBar1.Size = New System.Drawing.Size(600, 26)
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.CloseVisible = False
        Me.JS_ActionBar1.AddVisible = False
        Me.JS_ActionBar1.EditVisible = False
        Me.JS_ActionBar1.DelVisible = False
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.UndoText = "Đó&ng"
        '
        'dgvDetail
        '
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.TabIndex = 1
        Me.dgvDetail.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'IV_frmIERequiredPMSMFS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 420)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.dgvDetail, Me.JS_ActionBar1})
        Me.KeyPreview = True
        Me.Name = "IV_frmIERequiredPMSMFS"
        Me.Text = "Xem tổng số lượng Sản phẩm"
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents dgvDetail As Cyvotor.Libs.JS_GridX
End Class
