<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AP_frmAutomatic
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
        Me.txtAutomaticID = New Cyvotor.Libs.JS_TextBox()
        Me.chkIsNumberFront = New Cyvotor.Libs.JS_CheckBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.txtAutomaticName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.nudiNumberLen = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.nudiFullLen = New Cyvotor.Libs.JS_NumericUpDown()
        Me.dgvDetail = New Cyvotor.Libs.JS_Grid()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiNumberLen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiFullLen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.AutoColumnsName = True
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.IsMenu = True
        Me.dgvList.Location = New System.Drawing.Point(0, 84)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(800, 270)
        Me.dgvList.TabIndex = 0
        '
        'JS_Panel1
        '
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.txtAutomaticID)
        Me.JS_Panel1.Controls.Add(Me.chkIsNumberFront)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtAutomaticName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.nudiNumberLen)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.nudiFullLen)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(800, 84)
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
        Me.JS_Label1.Text = "Mã tự động:"
        '
        'txtAutomaticID
        '
        Me.txtAutomaticID.Location = New System.Drawing.Point(128, 8)
        Me.txtAutomaticID.LockedEdit = True
        Me.txtAutomaticID.Name = "txtAutomaticID"
        Me.txtAutomaticID.Size = New System.Drawing.Size(200, 20)
        Me.txtAutomaticID.TabIndex = 1
        '
        'chkIsNumberFront
        '
        Me.chkIsNumberFront.AutoSize = True
        Me.chkIsNumberFront.Location = New System.Drawing.Point(488, 8)
        Me.chkIsNumberFront.LockedEdit = True
        Me.chkIsNumberFront.Name = "chkIsNumberFront"
        Me.chkIsNumberFront.Size = New System.Drawing.Size(200, 18)
        Me.chkIsNumberFront.TabIndex = 2
        Me.chkIsNumberFront.Text = "Số thứ tự đứng trước"
        Me.chkIsNumberFront.UseVisualStyleBackColor = True
        '
        'JS_Label2
        '
        Me.JS_Label2.AutoSize = True
        Me.JS_Label2.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label2.Location = New System.Drawing.Point(8, 35)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label2.TabIndex = 3
        Me.JS_Label2.Text = "Tên tự động:"
        '
        'txtAutomaticName
        '
        Me.txtAutomaticName.Location = New System.Drawing.Point(128, 32)
        Me.txtAutomaticName.LockedEdit = True
        Me.txtAutomaticName.Name = "txtAutomaticName"
        Me.txtAutomaticName.Size = New System.Drawing.Size(560, 20)
        Me.txtAutomaticName.TabIndex = 4
        '
        'JS_Label3
        '
        Me.JS_Label3.AutoSize = True
        Me.JS_Label3.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label3.Location = New System.Drawing.Point(8, 59)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label3.TabIndex = 5
        Me.JS_Label3.Text = "Độ dài số thứ tự:"
        '
        'nudiNumberLen
        '
        Me.nudiNumberLen.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudiNumberLen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiNumberLen.Location = New System.Drawing.Point(128, 56)
        Me.nudiNumberLen.LockedEdit = True
        Me.nudiNumberLen.Name = "nudiNumberLen"
        Me.nudiNumberLen.Size = New System.Drawing.Size(200, 20)
        Me.nudiNumberLen.TabIndex = 6
        '
        'JS_Label4
        '
        Me.JS_Label4.AutoSize = True
        Me.JS_Label4.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label4.Location = New System.Drawing.Point(368, 59)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label4.TabIndex = 7
        Me.JS_Label4.Text = "Độ dài mã:"
        '
        'nudiFullLen
        '
        Me.nudiFullLen.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudiFullLen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiFullLen.Location = New System.Drawing.Point(488, 56)
        Me.nudiFullLen.LockedEdit = True
        Me.nudiFullLen.Name = "nudiFullLen"
        Me.nudiFullLen.Size = New System.Drawing.Size(200, 20)
        Me.nudiFullLen.TabIndex = 8
        '
        'dgvDetail
        '
        Me.dgvDetail.AllowUserToAddRows = False
        Me.dgvDetail.AllowUserToDeleteRows = False
        Me.dgvDetail.AutoColumnsName = True
        Me.dgvDetail.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dgvDetail.IsMenu = True
        Me.dgvDetail.Location = New System.Drawing.Point(0, 354)
        Me.dgvDetail.LockedEdit = True
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.ShowRowNumber = True
        Me.dgvDetail.Size = New System.Drawing.Size(800, 180)
        Me.dgvDetail.TabIndex = 2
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
        Me.JS_ActionBar1.TabIndex = 3
        '
        'AP_frmAutomatic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 560)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.JS_Panel1)
        Me.Controls.Add(Me.dgvDetail)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.KeyPreview = True
        Me.Name = "AP_frmAutomatic"
        Me.Text = "Tự động đánh mã chứng từ"
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiNumberLen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiFullLen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtAutomaticID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents chkIsNumberFront As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtAutomaticName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudiNumberLen As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudiFullLen As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents dgvDetail As Cyvotor.Libs.JS_Grid
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
End Class
