<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IV_frmIERequiredTruck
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
        Me.JS_Panel1 = New System.Windows.Forms.Panel()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.txtDocumentID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.cldExpectDate = New Cyvotor.Libs.JS_Date()
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnOK = New Cyvotor.Libs.JS_Button()
        Me.btnCancel = New Cyvotor.Libs.JS_Button()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_Panel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.cldExpectDate, Me.JS_Label2, Me.txtDocumentID, Me.JS_Label1})
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Size = New System.Drawing.Size(600, 34)
        '
        'JS_Label1
        '
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.TabIndex = 1
        Me.JS_Label1.Location = New System.Drawing.Point(5, 7)
        Me.JS_Label1.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label1.Text = "Số chứng từ:"
        '
        'txtDocumentID
        '
        Me.txtDocumentID.Name = "txtDocumentID"
        Me.txtDocumentID.TabIndex = 2
        Me.txtDocumentID.Location = New System.Drawing.Point(100, 7)
        Me.txtDocumentID.Size = New System.Drawing.Size(150, 20)
        Me.txtDocumentID.ReadOnly = True
        '
        'JS_Label2
        '
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.TabIndex = 3
        Me.JS_Label2.Location = New System.Drawing.Point(270, 7)
        Me.JS_Label2.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label2.Text = "Ngày giao nhận:"
        '
        'cldExpectDate
        '
        Me.cldExpectDate.Name = "cldExpectDate"
        Me.cldExpectDate.TabIndex = 4
        Me.cldExpectDate.Location = New System.Drawing.Point(375, 7)
        Me.cldExpectDate.Size = New System.Drawing.Size(110, 20)
        Me.cldExpectDate.Enabled = False
        '
        'dgvDetail
        '
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.TabIndex = 5
        Me.dgvDetail.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'Panel1
        '
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnCancel, Me.btnOK})
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 6
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Size = New System.Drawing.Size(600, 34)
        '
        'btnOK
        '
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 7
        Me.btnOK.Location = New System.Drawing.Point(400, 5)
        Me.btnOK.Size = New System.Drawing.Size(90, 24)
        Me.btnOK.Text = "Đồng ý"
        '
        'btnCancel
        '
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Location = New System.Drawing.Point(500, 5)
        Me.btnCancel.Size = New System.Drawing.Size(90, 24)
        Me.btnCancel.Text = "Bỏ qua"
        '
        'IV_frmIERequiredTruck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 420)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.dgvDetail, Me.Panel1, Me.JS_Panel1})
        Me.KeyPreview = True
        Me.Name = "IV_frmIERequiredTruck"
        Me.Text = "Xe giao nhận"
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents JS_Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDocumentID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldExpectDate As Cyvotor.Libs.JS_Date
    Friend WithEvents dgvDetail As Cyvotor.Libs.JS_GridX
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As Cyvotor.Libs.JS_Button
    Friend WithEvents btnCancel As Cyvotor.Libs.JS_Button
End Class
