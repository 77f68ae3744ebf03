<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AP_frmDepartmentList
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
        Me.txtDepartmentID = New Cyvotor.Libs.JS_TextBox()
        Me.chkIsLocked = New Cyvotor.Libs.JS_CheckBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.txtDepartmentName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.txtManagerID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.txtManagerName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.cmbSalaryAcctID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.cmbCostAcctID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label()
        Me.cmbJobID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label()
        Me.cmbCostID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label()
        Me.cmbACode1ID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label()
        Me.cmbACode2ID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label()
        Me.cmbACode3ID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label13 = New Cyvotor.Libs.JS_Label()
        Me.cmbACode4ID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label14 = New Cyvotor.Libs.JS_Label()
        Me.cmbACode5ID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label15 = New Cyvotor.Libs.JS_Label()
        Me.nudiEmpMin = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label16 = New Cyvotor.Libs.JS_Label()
        Me.nudiEmpAVG = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label17 = New Cyvotor.Libs.JS_Label()
        Me.nudiEmpMax = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiEmpMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiEmpAVG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiEmpMax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.AutoColumnsName = True
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.IsMenu = True
        Me.dgvList.Location = New System.Drawing.Point(0, 276)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(800, 258)
        Me.dgvList.TabIndex = 0
        '
        'JS_Panel1
        '
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.txtDepartmentID)
        Me.JS_Panel1.Controls.Add(Me.chkIsLocked)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtDepartmentName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.txtManagerID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.txtManagerName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.cmbSalaryAcctID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.cmbCostAcctID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label8)
        Me.JS_Panel1.Controls.Add(Me.cmbJobID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label9)
        Me.JS_Panel1.Controls.Add(Me.cmbCostID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label10)
        Me.JS_Panel1.Controls.Add(Me.cmbACode1ID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label11)
        Me.JS_Panel1.Controls.Add(Me.cmbACode2ID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label12)
        Me.JS_Panel1.Controls.Add(Me.cmbACode3ID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label13)
        Me.JS_Panel1.Controls.Add(Me.cmbACode4ID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label14)
        Me.JS_Panel1.Controls.Add(Me.cmbACode5ID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label15)
        Me.JS_Panel1.Controls.Add(Me.nudiEmpMin)
        Me.JS_Panel1.Controls.Add(Me.JS_Label16)
        Me.JS_Panel1.Controls.Add(Me.nudiEmpAVG)
        Me.JS_Panel1.Controls.Add(Me.JS_Label17)
        Me.JS_Panel1.Controls.Add(Me.nudiEmpMax)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(800, 276)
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
        Me.JS_Label1.Text = "Mã bộ phận:"
        '
        'txtDepartmentID
        '
        Me.txtDepartmentID.Location = New System.Drawing.Point(128, 8)
        Me.txtDepartmentID.LockedEdit = True
        Me.txtDepartmentID.Name = "txtDepartmentID"
        Me.txtDepartmentID.Size = New System.Drawing.Size(200, 20)
        Me.txtDepartmentID.TabIndex = 1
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
        Me.JS_Label2.Text = "Tên bộ phận:"
        '
        'txtDepartmentName
        '
        Me.txtDepartmentName.Location = New System.Drawing.Point(128, 32)
        Me.txtDepartmentName.LockedEdit = True
        Me.txtDepartmentName.Name = "txtDepartmentName"
        Me.txtDepartmentName.Size = New System.Drawing.Size(560, 20)
        Me.txtDepartmentName.TabIndex = 4
        '
        'JS_Label3
        '
        Me.JS_Label3.AutoSize = True
        Me.JS_Label3.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label3.Location = New System.Drawing.Point(8, 59)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label3.TabIndex = 5
        Me.JS_Label3.Text = "Chi nhánh:"
        '
        'cmbBranchID
        '
        Me.cmbBranchID.Location = New System.Drawing.Point(128, 56)
        Me.cmbBranchID.LockedEdit = True
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.Size = New System.Drawing.Size(200, 20)
        Me.cmbBranchID.TabIndex = 6
        '
        'JS_Label4
        '
        Me.JS_Label4.AutoSize = True
        Me.JS_Label4.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label4.Location = New System.Drawing.Point(8, 83)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label4.TabIndex = 7
        Me.JS_Label4.Text = "Mã người quản lý:"
        '
        'txtManagerID
        '
        Me.txtManagerID.Location = New System.Drawing.Point(128, 80)
        Me.txtManagerID.LockedEdit = True
        Me.txtManagerID.Name = "txtManagerID"
        Me.txtManagerID.Size = New System.Drawing.Size(200, 20)
        Me.txtManagerID.TabIndex = 8
        '
        'JS_Label5
        '
        Me.JS_Label5.AutoSize = True
        Me.JS_Label5.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label5.Location = New System.Drawing.Point(368, 83)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label5.TabIndex = 9
        Me.JS_Label5.Text = "Tên người quản lý:"
        '
        'txtManagerName
        '
        Me.txtManagerName.Location = New System.Drawing.Point(488, 80)
        Me.txtManagerName.LockedEdit = True
        Me.txtManagerName.Name = "txtManagerName"
        Me.txtManagerName.Size = New System.Drawing.Size(200, 20)
        Me.txtManagerName.TabIndex = 10
        '
        'JS_Label6
        '
        Me.JS_Label6.AutoSize = True
        Me.JS_Label6.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label6.Location = New System.Drawing.Point(8, 107)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label6.TabIndex = 11
        Me.JS_Label6.Text = "Tài khoản lương:"
        '
        'cmbSalaryAcctID
        '
        Me.cmbSalaryAcctID.Location = New System.Drawing.Point(128, 104)
        Me.cmbSalaryAcctID.LockedEdit = True
        Me.cmbSalaryAcctID.Name = "cmbSalaryAcctID"
        Me.cmbSalaryAcctID.Size = New System.Drawing.Size(200, 20)
        Me.cmbSalaryAcctID.TabIndex = 12
        '
        'JS_Label7
        '
        Me.JS_Label7.AutoSize = True
        Me.JS_Label7.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label7.Location = New System.Drawing.Point(368, 107)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label7.TabIndex = 13
        Me.JS_Label7.Text = "Tài khoản chi phí:"
        '
        'cmbCostAcctID
        '
        Me.cmbCostAcctID.Location = New System.Drawing.Point(488, 104)
        Me.cmbCostAcctID.LockedEdit = True
        Me.cmbCostAcctID.Name = "cmbCostAcctID"
        Me.cmbCostAcctID.Size = New System.Drawing.Size(200, 20)
        Me.cmbCostAcctID.TabIndex = 14
        '
        'JS_Label8
        '
        Me.JS_Label8.AutoSize = True
        Me.JS_Label8.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label8.Location = New System.Drawing.Point(8, 131)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label8.TabIndex = 15
        Me.JS_Label8.Text = "Vụ việc:"
        '
        'cmbJobID
        '
        Me.cmbJobID.Location = New System.Drawing.Point(128, 128)
        Me.cmbJobID.LockedEdit = True
        Me.cmbJobID.Name = "cmbJobID"
        Me.cmbJobID.Size = New System.Drawing.Size(200, 20)
        Me.cmbJobID.TabIndex = 16
        '
        'JS_Label9
        '
        Me.JS_Label9.AutoSize = True
        Me.JS_Label9.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label9.Location = New System.Drawing.Point(368, 131)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label9.TabIndex = 17
        Me.JS_Label9.Text = "Mục phí:"
        '
        'cmbCostID
        '
        Me.cmbCostID.Location = New System.Drawing.Point(488, 128)
        Me.cmbCostID.LockedEdit = True
        Me.cmbCostID.Name = "cmbCostID"
        Me.cmbCostID.Size = New System.Drawing.Size(200, 20)
        Me.cmbCostID.TabIndex = 18
        '
        'JS_Label10
        '
        Me.JS_Label10.AutoSize = True
        Me.JS_Label10.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label10.Location = New System.Drawing.Point(8, 155)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label10.TabIndex = 19
        Me.JS_Label10.Text = "Mã phân tích 1:"
        '
        'cmbACode1ID
        '
        Me.cmbACode1ID.Location = New System.Drawing.Point(128, 152)
        Me.cmbACode1ID.LockedEdit = True
        Me.cmbACode1ID.Name = "cmbACode1ID"
        Me.cmbACode1ID.Size = New System.Drawing.Size(200, 20)
        Me.cmbACode1ID.TabIndex = 20
        '
        'JS_Label11
        '
        Me.JS_Label11.AutoSize = True
        Me.JS_Label11.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label11.Location = New System.Drawing.Point(368, 155)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label11.TabIndex = 21
        Me.JS_Label11.Text = "Mã phân tích 2:"
        '
        'cmbACode2ID
        '
        Me.cmbACode2ID.Location = New System.Drawing.Point(488, 152)
        Me.cmbACode2ID.LockedEdit = True
        Me.cmbACode2ID.Name = "cmbACode2ID"
        Me.cmbACode2ID.Size = New System.Drawing.Size(200, 20)
        Me.cmbACode2ID.TabIndex = 22
        '
        'JS_Label12
        '
        Me.JS_Label12.AutoSize = True
        Me.JS_Label12.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label12.Location = New System.Drawing.Point(8, 179)
        Me.JS_Label12.Name = "JS_Label12"
        Me.JS_Label12.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label12.TabIndex = 23
        Me.JS_Label12.Text = "Mã phân tích 3:"
        '
        'cmbACode3ID
        '
        Me.cmbACode3ID.Location = New System.Drawing.Point(128, 176)
        Me.cmbACode3ID.LockedEdit = True
        Me.cmbACode3ID.Name = "cmbACode3ID"
        Me.cmbACode3ID.Size = New System.Drawing.Size(200, 20)
        Me.cmbACode3ID.TabIndex = 24
        '
        'JS_Label13
        '
        Me.JS_Label13.AutoSize = True
        Me.JS_Label13.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label13.Location = New System.Drawing.Point(368, 179)
        Me.JS_Label13.Name = "JS_Label13"
        Me.JS_Label13.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label13.TabIndex = 25
        Me.JS_Label13.Text = "Mã phân tích 4:"
        '
        'cmbACode4ID
        '
        Me.cmbACode4ID.Location = New System.Drawing.Point(488, 176)
        Me.cmbACode4ID.LockedEdit = True
        Me.cmbACode4ID.Name = "cmbACode4ID"
        Me.cmbACode4ID.Size = New System.Drawing.Size(200, 20)
        Me.cmbACode4ID.TabIndex = 26
        '
        'JS_Label14
        '
        Me.JS_Label14.AutoSize = True
        Me.JS_Label14.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label14.Location = New System.Drawing.Point(8, 203)
        Me.JS_Label14.Name = "JS_Label14"
        Me.JS_Label14.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label14.TabIndex = 27
        Me.JS_Label14.Text = "Mã phân tích 5:"
        '
        'cmbACode5ID
        '
        Me.cmbACode5ID.Location = New System.Drawing.Point(128, 200)
        Me.cmbACode5ID.LockedEdit = True
        Me.cmbACode5ID.Name = "cmbACode5ID"
        Me.cmbACode5ID.Size = New System.Drawing.Size(200, 20)
        Me.cmbACode5ID.TabIndex = 28
        '
        'JS_Label15
        '
        Me.JS_Label15.AutoSize = True
        Me.JS_Label15.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label15.Location = New System.Drawing.Point(8, 227)
        Me.JS_Label15.Name = "JS_Label15"
        Me.JS_Label15.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label15.TabIndex = 29
        Me.JS_Label15.Text = "Định biên tối thiểu:"
        '
        'nudiEmpMin
        '
        Me.nudiEmpMin.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudiEmpMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiEmpMin.Location = New System.Drawing.Point(128, 224)
        Me.nudiEmpMin.LockedEdit = True
        Me.nudiEmpMin.Name = "nudiEmpMin"
        Me.nudiEmpMin.Size = New System.Drawing.Size(200, 20)
        Me.nudiEmpMin.TabIndex = 30
        '
        'JS_Label16
        '
        Me.JS_Label16.AutoSize = True
        Me.JS_Label16.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label16.Location = New System.Drawing.Point(368, 227)
        Me.JS_Label16.Name = "JS_Label16"
        Me.JS_Label16.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label16.TabIndex = 31
        Me.JS_Label16.Text = "Định biên bình quân:"
        '
        'nudiEmpAVG
        '
        Me.nudiEmpAVG.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudiEmpAVG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiEmpAVG.Location = New System.Drawing.Point(488, 224)
        Me.nudiEmpAVG.LockedEdit = True
        Me.nudiEmpAVG.Name = "nudiEmpAVG"
        Me.nudiEmpAVG.Size = New System.Drawing.Size(200, 20)
        Me.nudiEmpAVG.TabIndex = 32
        '
        'JS_Label17
        '
        Me.JS_Label17.AutoSize = True
        Me.JS_Label17.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label17.Location = New System.Drawing.Point(8, 251)
        Me.JS_Label17.Name = "JS_Label17"
        Me.JS_Label17.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label17.TabIndex = 33
        Me.JS_Label17.Text = "Định biên tối đa:"
        '
        'nudiEmpMax
        '
        Me.nudiEmpMax.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudiEmpMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiEmpMax.Location = New System.Drawing.Point(128, 248)
        Me.nudiEmpMax.LockedEdit = True
        Me.nudiEmpMax.Name = "nudiEmpMax"
        Me.nudiEmpMax.Size = New System.Drawing.Size(200, 20)
        Me.nudiEmpMax.TabIndex = 34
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
        'AP_frmDepartmentList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 560)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.JS_Panel1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.KeyPreview = True
        Me.Name = "AP_frmDepartmentList"
        Me.Text = "Danh mục bộ phận"
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiEmpMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiEmpAVG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiEmpMax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDepartmentID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents chkIsLocked As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDepartmentName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbBranchID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtManagerID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtManagerName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbSalaryAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbCostAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbJobID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label9 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbCostID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label10 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode1ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label11 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode2ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label12 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode3ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label13 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode4ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label14 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode5ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label15 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudiEmpMin As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label16 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudiEmpAVG As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label17 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudiEmpMax As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
End Class
