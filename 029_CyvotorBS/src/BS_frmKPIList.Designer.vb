<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BS_frmKPIList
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
        Me.dgvList = New Cyvotor.Libs.JS_GridX()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.txtKPIID = New Cyvotor.Libs.JS_TextBox()
        Me.chkIsLocked = New Cyvotor.Libs.JS_CheckBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.txtKPIName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.cmbGroupID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.txtUMName = New Cyvotor.Libs.JS_TextBox()
        Me.chkIsMinus = New Cyvotor.Libs.JS_CheckBox()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.txtRemarks = New Cyvotor.Libs.JS_TextBox()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.AutoColumnsName = True
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.IsMenu = True
        Me.dgvList.Location = New System.Drawing.Point(0, 132)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(800, 402)
        Me.dgvList.TabIndex = 0
        '
        'JS_Panel1
        '
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.txtKPIID)
        Me.JS_Panel1.Controls.Add(Me.chkIsLocked)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtKPIName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.cmbGroupID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.txtUMName)
        Me.JS_Panel1.Controls.Add(Me.chkIsMinus)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.txtRemarks)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(800, 132)
        Me.JS_Panel1.TabIndex = 1
        '
        'JS_Label1
        '
        Me.JS_Label1.AutoSize = True
        Me.JS_Label1.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label1.Location = New System.Drawing.Point(8, 11)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Mã chỉ tiêu:"
        '
        'txtKPIID
        '
        Me.txtKPIID.Location = New System.Drawing.Point(128, 8)
        Me.txtKPIID.LockedEdit = True
        Me.txtKPIID.Name = "txtKPIID"
        Me.txtKPIID.Size = New System.Drawing.Size(200, 20)
        Me.txtKPIID.TabIndex = 1
        '
        'chkIsLocked
        '
        Me.chkIsLocked.AutoSize = True
        Me.chkIsLocked.Location = New System.Drawing.Point(488, 8)
        Me.chkIsLocked.LockedEdit = True
        Me.chkIsLocked.Name = "chkIsLocked"
        Me.chkIsLocked.Size = New System.Drawing.Size(200, 18)
        Me.chkIsLocked.TabIndex = 2
        Me.chkIsLocked.Text = "Ngưng sử dụng"
        Me.chkIsLocked.UseVisualStyleBackColor = True
        '
        'JS_Label2
        '
        Me.JS_Label2.AutoSize = True
        Me.JS_Label2.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label2.Location = New System.Drawing.Point(8, 35)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label2.TabIndex = 3
        Me.JS_Label2.Text = "Tên chỉ tiêu:"
        '
        'txtKPIName
        '
        Me.txtKPIName.Location = New System.Drawing.Point(128, 32)
        Me.txtKPIName.LockedEdit = True
        Me.txtKPIName.Name = "txtKPIName"
        Me.txtKPIName.Size = New System.Drawing.Size(560, 20)
        Me.txtKPIName.TabIndex = 4
        '
        'JS_Label3
        '
        Me.JS_Label3.AutoSize = True
        Me.JS_Label3.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label3.Location = New System.Drawing.Point(8, 59)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label3.TabIndex = 5
        Me.JS_Label3.Text = "Nhóm chỉ tiêu:"
        '
        'cmbGroupID
        '
        Me.cmbGroupID.Location = New System.Drawing.Point(128, 56)
        Me.cmbGroupID.LockedEdit = True
        Me.cmbGroupID.Name = "cmbGroupID"
        Me.cmbGroupID.Size = New System.Drawing.Size(200, 20)
        Me.cmbGroupID.TabIndex = 6
        '
        'JS_Label4
        '
        Me.JS_Label4.AutoSize = True
        Me.JS_Label4.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label4.Location = New System.Drawing.Point(368, 59)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label4.TabIndex = 7
        Me.JS_Label4.Text = "Đơn vị tính:"
        '
        'txtUMName
        '
        Me.txtUMName.Location = New System.Drawing.Point(488, 56)
        Me.txtUMName.LockedEdit = True
        Me.txtUMName.Name = "txtUMName"
        Me.txtUMName.Size = New System.Drawing.Size(200, 20)
        Me.txtUMName.TabIndex = 8
        '
        'chkIsMinus
        '
        Me.chkIsMinus.AutoSize = True
        Me.chkIsMinus.Location = New System.Drawing.Point(128, 80)
        Me.chkIsMinus.LockedEdit = True
        Me.chkIsMinus.Name = "chkIsMinus"
        Me.chkIsMinus.Size = New System.Drawing.Size(200, 18)
        Me.chkIsMinus.TabIndex = 9
        Me.chkIsMinus.Text = "Chỉ tiêu nghịch (càng thấp càng tốt)"
        Me.chkIsMinus.UseVisualStyleBackColor = True
        '
        'JS_Label5
        '
        Me.JS_Label5.AutoSize = True
        Me.JS_Label5.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label5.Location = New System.Drawing.Point(8, 107)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label5.TabIndex = 10
        Me.JS_Label5.Text = "Diễn giải:"
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(128, 104)
        Me.txtRemarks.LockedEdit = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(560, 20)
        Me.txtRemarks.TabIndex = 11
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBar1.BarVisible = True
        Me.JS_ActionBar1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_ActionBar1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddText = "&Thêm"
        Me.JS_ActionBar1.AddVisible = True
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.DelEnable = True
        Me.JS_ActionBar1.DelText = "&Xóa"
        Me.JS_ActionBar1.DelVisible = True
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = True
        Me.JS_ActionBar1.CloseEnable = True
        Me.JS_ActionBar1.CloseText = "Đó&ng"
        Me.JS_ActionBar1.CloseVisible = True
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 534)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.Size = New System.Drawing.Size(800, 26)
        Me.JS_ActionBar1.TabIndex = 2
        '
        'BS_frmKPIList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 560)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.JS_Panel1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.KeyPreview = True
        Me.Name = "BS_frmKPIList"
        Me.Text = "Danh mục chỉ tiêu KPI"
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtKPIID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents chkIsLocked As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtKPIName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbGroupID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtUMName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents chkIsMinus As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtRemarks As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
End Class
