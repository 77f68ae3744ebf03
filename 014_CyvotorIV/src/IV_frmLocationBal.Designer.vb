<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IV_frmLocationBal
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
        Me.cmbStoreID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.cldDateBal = New Cyvotor.Libs.JS_Date()
        Me.btnView = New Cyvotor.Libs.JS_Button()
        Me.dgvList = New Cyvotor.Libs.JS_GridX()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnView, Me.cldDateBal, Me.JS_Label2, Me.cmbStoreID, Me.JS_Label1})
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
        Me.JS_Label1.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label1.Text = "Kho hàng:"
        '
        'cmbStoreID
        '
        Me.cmbStoreID.Name = "cmbStoreID"
        Me.cmbStoreID.TabIndex = 2
        Me.cmbStoreID.Location = New System.Drawing.Point(80, 7)
        Me.cmbStoreID.Size = New System.Drawing.Size(150, 20)
        '
        'JS_Label2
        '
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.TabIndex = 3
        Me.JS_Label2.Location = New System.Drawing.Point(250, 7)
        Me.JS_Label2.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label2.Text = "Đến ngày:"
        '
        'cldDateBal
        '
        Me.cldDateBal.Name = "cldDateBal"
        Me.cldDateBal.TabIndex = 4
        Me.cldDateBal.Location = New System.Drawing.Point(325, 7)
        Me.cldDateBal.Size = New System.Drawing.Size(110, 20)
        '
        'btnView
        '
        Me.btnView.Name = "btnView"
        Me.btnView.TabIndex = 5
        Me.btnView.Location = New System.Drawing.Point(450, 5)
        Me.btnView.Size = New System.Drawing.Size(90, 24)
        Me.btnView.Text = "Xem"
        '
        'dgvList
        '
        Me.dgvList.Name = "dgvList"
        Me.dgvList.TabIndex = 6
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'IV_frmLocationBal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.dgvList, Me.JS_Panel1})
        Me.KeyPreview = True
        Me.Name = "IV_frmLocationBal"
        Me.Text = "Dự toán nhập kho"
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents JS_Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbStoreID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldDateBal As Cyvotor.Libs.JS_Date
    Friend WithEvents btnView As Cyvotor.Libs.JS_Button
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
End Class
