Namespace Cyvotor.ERP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AP_frmDataMaint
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AP_frmDataMaint))
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.chkBak = New Cyvotor.Libs.JS_CheckBox
        Me.chkLog = New Cyvotor.Libs.JS_CheckBox
        Me.chkData = New Cyvotor.Libs.JS_CheckBox
        Me.chkClear = New Cyvotor.Libs.JS_CheckBox
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.chkIndex = New Cyvotor.Libs.JS_CheckBox
        Me.txtFolder = New Cyvotor.Libs.JS_TextBox
        Me.JS_Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.txtFolder)
        Me.JS_Panel1.Controls.Add(Me.chkIndex)
        Me.JS_Panel1.Controls.Add(Me.chkBak)
        Me.JS_Panel1.Controls.Add(Me.chkLog)
        Me.JS_Panel1.Controls.Add(Me.chkData)
        Me.JS_Panel1.Controls.Add(Me.chkClear)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(309, 118)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'chkBak
        '
        Me.chkBak.AutoSize = True
        Me.chkBak.Checked = True
        Me.chkBak.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBak.Location = New System.Drawing.Point(172, 39)
        Me.chkBak.LockedEdit = False
        Me.chkBak.Name = "chkBak"
        Me.chkBak.Size = New System.Drawing.Size(112, 18)
        Me.chkBak.TabIndex = 4
        Me.chkBak.TabStop = False
        Me.chkBak.Text = "Sao lưu dự phòng"
        Me.chkBak.UseVisualStyleBackColor = True
        '
        'chkLog
        '
        Me.chkLog.AutoSize = True
        Me.chkLog.Location = New System.Drawing.Point(20, 63)
        Me.chkLog.LockedEdit = False
        Me.chkLog.Name = "chkLog"
        Me.chkLog.Size = New System.Drawing.Size(140, 18)
        Me.chkLog.TabIndex = 2
        Me.chkLog.TabStop = False
        Me.chkLog.Text = "Dọn dẹp và nén file Log"
        Me.chkLog.UseVisualStyleBackColor = True
        '
        'chkData
        '
        Me.chkData.AutoSize = True
        Me.chkData.Location = New System.Drawing.Point(20, 39)
        Me.chkData.LockedEdit = False
        Me.chkData.Name = "chkData"
        Me.chkData.Size = New System.Drawing.Size(144, 18)
        Me.chkData.TabIndex = 1
        Me.chkData.TabStop = False
        Me.chkData.Text = "Dọn dẹp và nén file Data"
        Me.chkData.UseVisualStyleBackColor = True
        '
        'chkClear
        '
        Me.chkClear.AutoSize = True
        Me.chkClear.Location = New System.Drawing.Point(20, 15)
        Me.chkClear.LockedEdit = False
        Me.chkClear.Name = "chkClear"
        Me.chkClear.Size = New System.Drawing.Size(100, 18)
        Me.chkClear.TabIndex = 0
        Me.chkClear.TabStop = False
        Me.chkClear.Text = "Xóa dữ liệu tạm"
        Me.chkClear.UseVisualStyleBackColor = True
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
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 135)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.Size = New System.Drawing.Size(309, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 1
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'chkIndex
        '
        Me.chkIndex.AutoSize = True
        Me.chkIndex.Location = New System.Drawing.Point(172, 15)
        Me.chkIndex.LockedEdit = False
        Me.chkIndex.Name = "chkIndex"
        Me.chkIndex.Size = New System.Drawing.Size(130, 18)
        Me.chkIndex.TabIndex = 3
        Me.chkIndex.TabStop = False
        Me.chkIndex.Text = "Sắp xếp Index dữ liệu"
        Me.chkIndex.UseVisualStyleBackColor = True
        '
        'txtFolder
        '
        Me.txtFolder.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtFolder.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFolder.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtFolder.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFolder.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFolder.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFolder.Border.Class = "TextBoxBorder"
        Me.txtFolder.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFolder.Enabled = False
        Me.txtFolder.FocusHighlightEnabled = True
        Me.txtFolder.IsASCII = False
        Me.txtFolder.Location = New System.Drawing.Point(20, 87)
        Me.txtFolder.LockedEdit = False
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.PreventEnterBeep = True
        Me.txtFolder.Size = New System.Drawing.Size(272, 20)
        Me.txtFolder.TabIndex = 5
        '
        'AP_frmDataMaint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(315, 164)
        Me.ControlBox = False
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Controls.Add(Me.JS_Panel1)
        Me.KeyPreview = True
        Me.Name = "AP_frmDataMaint"
        Me.Text = "Bảo trì dữ liệu"
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents chkBak As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkLog As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkData As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkClear As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIndex As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents txtFolder As Cyvotor.Libs.JS_TextBox
End Class
End Namespace
