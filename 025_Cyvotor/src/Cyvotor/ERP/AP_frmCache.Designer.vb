Namespace Cyvotor.ERP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AP_frmCache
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

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AP_frmCache))
    Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
    Me.chkIVB = New Cyvotor.Libs.JS_CheckBox
    Me.chkCFI = New Cyvotor.Libs.JS_CheckBox
    Me.chkCFO = New Cyvotor.Libs.JS_CheckBox
    Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
    Me.Label1 = New System.Windows.Forms.Label
    Me.Label2 = New System.Windows.Forms.Label
    Me.ProgressBarX1 = New DevComponents.DotNetBar.Controls.ProgressBarX
    Me.JS_Panel1.SuspendLayout()
    Me.SuspendLayout()
    '
    'JS_Panel1
    '
    Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
    Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
    Me.JS_Panel1.Controls.Add(Me.chkIVB)
    Me.JS_Panel1.Controls.Add(Me.chkCFI)
    Me.JS_Panel1.Controls.Add(Me.chkCFO)
    Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.JS_Panel1.Location = New System.Drawing.Point(5, 5)
    Me.JS_Panel1.Name = "JS_Panel1"
    Me.JS_Panel1.Size = New System.Drawing.Size(280, 85)
    Me.JS_Panel1.TabIndex = 0
    Me.JS_Panel1.Value = 0
    '
    'chkIVB
    '
    Me.chkIVB.AutoSize = True
    Me.chkIVB.Location = New System.Drawing.Point(12, 56)
    Me.chkIVB.LockedEdit = False
    Me.chkIVB.Name = "chkIVB"
    Me.chkIVB.Size = New System.Drawing.Size(161, 18)
    Me.chkIVB.TabIndex = 2
    Me.chkIVB.TabStop = False
    Me.chkIVB.Text = "Số dư tức thời Hàng tồn kho"
    Me.chkIVB.UseVisualStyleBackColor = True
    '
    'chkCFI
    '
    Me.chkCFI.AutoSize = True
    Me.chkCFI.Checked = True
    Me.chkCFI.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chkCFI.Location = New System.Drawing.Point(12, 33)
    Me.chkCFI.LockedEdit = False
    Me.chkCFI.Name = "chkCFI"
    Me.chkCFI.Size = New System.Drawing.Size(144, 18)
    Me.chkCFI.TabIndex = 1
    Me.chkCFI.TabStop = False
    Me.chkCFI.Text = "Danh mục Từ điển vật tư"
    Me.chkCFI.UseVisualStyleBackColor = True
    '
    'chkCFO
    '
    Me.chkCFO.AutoSize = True
    Me.chkCFO.Checked = True
    Me.chkCFO.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chkCFO.Location = New System.Drawing.Point(12, 10)
    Me.chkCFO.LockedEdit = False
    Me.chkCFO.Name = "chkCFO"
    Me.chkCFO.Size = New System.Drawing.Size(125, 18)
    Me.chkCFO.TabIndex = 0
    Me.chkCFO.TabStop = False
    Me.chkCFO.Text = "Danh mục Đối tượng"
    Me.chkCFO.UseVisualStyleBackColor = True
    '
    'JS_ActionBar1
    '
    Me.JS_ActionBar1.AddEnable = True
    Me.JS_ActionBar1.AddImage = CType(resources.GetObject("JS_ActionBar1.AddImage"), System.Drawing.Image)
    Me.JS_ActionBar1.AddText = "&Thêm"
    Me.JS_ActionBar1.AddVisible = False
    Me.JS_ActionBar1.BackColor = System.Drawing.Color.Transparent
    Me.JS_ActionBar1.BarVisible = False
    Me.JS_ActionBar1.BorderColor = System.Drawing.Color.SteelBlue
    Me.JS_ActionBar1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
    Me.JS_ActionBar1.CanAdd = False
    Me.JS_ActionBar1.CanAP = False
    Me.JS_ActionBar1.CanCL = False
    Me.JS_ActionBar1.CanDel = False
    Me.JS_ActionBar1.CanEdit = False
    Me.JS_ActionBar1.CanLK = False
    Me.JS_ActionBar1.CanOP = False
    Me.JS_ActionBar1.CanPrt = False
    Me.JS_ActionBar1.CanRL = False
    Me.JS_ActionBar1.CanUL = False
    Me.JS_ActionBar1.CloseEnable = True
    Me.JS_ActionBar1.CloseText = "Đó&ng"
    Me.JS_ActionBar1.CloseVisible = True
    Me.JS_ActionBar1.DelEnable = True
    Me.JS_ActionBar1.DelText = "&Xóa"
    Me.JS_ActionBar1.DelVisible = False
    Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.JS_ActionBar1.EditEnable = True
    Me.JS_ActionBar1.EditText = "&Thực hiện"
    Me.JS_ActionBar1.EditVisible = True
    Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
    Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
    Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
    Me.JS_ActionBar1.iPri = CType(0, Byte)
    Me.JS_ActionBar1.IsLockControl = True
    Me.JS_ActionBar1.IsPrintBar = False
    Me.JS_ActionBar1.Location = New System.Drawing.Point(5, 123)
    Me.JS_ActionBar1.Name = "JS_ActionBar1"
    Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
    Me.JS_ActionBar1.PrintAutoExpandOnClick = False
    Me.JS_ActionBar1.PrintEnable = True
    Me.JS_ActionBar1.PrintText = "Xem/&In"
    Me.JS_ActionBar1.PrintVisible = False
    Me.JS_ActionBar1.SaveEnable = True
    Me.JS_ActionBar1.SaveText = "&Lưu"
    Me.JS_ActionBar1.SaveVisible = False
    Me.JS_ActionBar1.Size = New System.Drawing.Size(280, 26)
    Me.JS_ActionBar1.Status = CType(3, Byte)
    Me.JS_ActionBar1.TabIndex = 1
    Me.JS_ActionBar1.UndoEnable = True
    Me.JS_ActionBar1.UndoText = "&Khôi Phục"
    Me.JS_ActionBar1.UndoVisible = False
    Me.JS_ActionBar1.Value = CType(0, Byte)
    '
    'Label1
    '
    Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Label1.Location = New System.Drawing.Point(5, 90)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(280, 5)
    Me.Label1.TabIndex = 2
    '
    'Label2
    '
    Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Label2.Location = New System.Drawing.Point(5, 118)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(280, 5)
    Me.Label2.TabIndex = 3
    '
    'ProgressBarX1
    '
    Me.ProgressBarX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.ProgressBarX1.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.ProgressBarX1.Location = New System.Drawing.Point(5, 95)
    Me.ProgressBarX1.Name = "ProgressBarX1"
    Me.ProgressBarX1.Size = New System.Drawing.Size(280, 23)
    Me.ProgressBarX1.TabIndex = 4
    Me.ProgressBarX1.Text = "ProgressBarX1"
    '
    'AP_frmCache
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(290, 154)
    Me.Controls.Add(Me.JS_Panel1)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.ProgressBarX1)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.JS_ActionBar1)
    Me.KeyPreview = True
    Me.Name = "AP_frmCache"
    Me.Padding = New System.Windows.Forms.Padding(5)
    Me.Text = "Làm tươi bộ nhớ tạm"
    Me.JS_Panel1.ResumeLayout(False)
    Me.JS_Panel1.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
  Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
  Friend WithEvents chkCFI As Cyvotor.Libs.JS_CheckBox
  Friend WithEvents chkCFO As Cyvotor.Libs.JS_CheckBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents chkIVB As Cyvotor.Libs.JS_CheckBox
  Friend WithEvents ProgressBarX1 As DevComponents.DotNetBar.Controls.ProgressBarX
End Class
End Namespace
