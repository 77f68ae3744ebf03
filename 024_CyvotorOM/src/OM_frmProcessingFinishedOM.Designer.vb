<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OM_frmProcessingFinishedOM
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
        Me.chkSelected = New Cyvotor.Libs.JS_CheckBox()
        Me.dgvList = New Cyvotor.Libs.JS_GridX()
        Me.dgvF = New Cyvotor.Libs.JS_GridX()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.chkSelected)
        Me.JS_Panel1.Controls.Add(Me.btnOK)
        Me.JS_Panel1.Controls.Add(Me.btnClose)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_Panel1.Location = New System.Drawing.Point(5, 432)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(840, 40)
        Me.JS_Panel1.TabIndex = 3
        Me.JS_Panel1.Value = 0
        '
        'chkSelected
        '
        Me.chkSelected.Location = New System.Drawing.Point(12, 10)
        Me.chkSelected.Name = "chkSelected"
        Me.chkSelected.Size = New System.Drawing.Size(200, 20)
        Me.chkSelected.TabIndex = 0
        Me.chkSelected.Text = "Chọn tất cả"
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
        Me.btnOK.Text = "&Chọn"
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
        'dgvList
        '
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgvList.Location = New System.Drawing.Point(5, 5)
        Me.dgvList.Name = "dgvList"
        Me.dgvList.Size = New System.Drawing.Size(840, 200)
        Me.dgvList.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(5, 205)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(840, 5)
        Me.Label1.TabIndex = 1
        '
        'dgvF
        '
        Me.dgvF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvF.Location = New System.Drawing.Point(5, 210)
        Me.dgvF.Name = "dgvF"
        Me.dgvF.Size = New System.Drawing.Size(840, 222)
        Me.dgvF.TabIndex = 2
        '
        'OM_frmProcessingFinishedOM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(850, 477)
        Me.Controls.Add(Me.dgvF)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.JS_Panel1)
        Me.KeyPreview = True
        Me.Name = "OM_frmProcessingFinishedOM"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Chọn lệnh gia công"
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents btnClose As Cyvotor.Libs.JS_Button
    Friend WithEvents btnOK As Cyvotor.Libs.JS_Button
    Friend WithEvents chkSelected As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
    Friend WithEvents dgvF As Cyvotor.Libs.JS_GridX
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
