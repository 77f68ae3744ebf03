<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FR_frmLangAll
    Inherits Libs.JS_Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_frmLangAll))
        Me.dgvList = New Cyvotor.Libs.JS_Grid()
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel()
        Me.btnLang = New FastReport.DevComponents.DotNetBar.ButtonX()
        Me.btnClose = New FastReport.DevComponents.DotNetBar.ButtonX()
        Me.btnSave = New FastReport.DevComponents.DotNetBar.ButtonX()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.AutoColumnsName = True
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.Location = New System.Drawing.Point(5, 5)
        Me.dgvList.Name = "dgvList"
        Me.dgvList.Size = New System.Drawing.Size(774, 514)
        Me.dgvList.TabIndex = 0
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.btnLang)
        Me.JS_Panel2.Controls.Add(Me.btnClose)
        Me.JS_Panel2.Controls.Add(Me.btnSave)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_Panel2.Location = New System.Drawing.Point(5, 519)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(774, 37)
        Me.JS_Panel2.TabIndex = 1
        Me.JS_Panel2.Value = 0
        '
        'btnLang
        '
        Me.btnLang.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnLang.Image = CType(resources.GetObject("btnLang.Image"), System.Drawing.Image)
        Me.btnLang.Location = New System.Drawing.Point(12, 7)
        Me.btnLang.Name = "btnLang"
        Me.btnLang.Size = New System.Drawing.Size(110, 23)
        Me.btnLang.TabIndex = 0
        Me.btnLang.Text = "Đọc &mẫu báo cáo"
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(128, 7)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(58, 23)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "&Lưu"
        '
        'btnClose
        '
        Me.btnClose.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnClose.ColorTable = FastReport.DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(705, 7)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(58, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Đó&ng"
        '
        'FR_frmLangAll
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.JS_Panel2)
        Me.KeyPreview = True
        Me.Name = "FR_frmLangAll"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.TabText = "Ngôn ngữ mẫu báo cáo"
        Me.Text = "Ngôn ngữ mẫu báo cáo"
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvList As Cyvotor.Libs.JS_Grid
    Friend WithEvents JS_Panel2 As Cyvotor.Libs.JS_Panel
    Friend WithEvents btnLang As FastReport.DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnClose As FastReport.DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSave As FastReport.DevComponents.DotNetBar.ButtonX
End Class
