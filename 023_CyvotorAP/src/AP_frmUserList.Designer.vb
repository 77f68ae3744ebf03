<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AP_frmUserList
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
        Me.txtUserID = New Cyvotor.Libs.JS_TextBox()
        Me.chkIsGroup = New Cyvotor.Libs.JS_CheckBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.txtUserName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.cmbDepartmentID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.txtEmailAddress = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.txtUserPass = New Cyvotor.Libs.JS_TextBox()
        Me.chkIsAdmin = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsLocked = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsERP = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsHRM = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsSME = New Cyvotor.Libs.JS_CheckBox()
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
        Me.dgvList.Location = New System.Drawing.Point(0, 180)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(800, 354)
        Me.dgvList.TabIndex = 0
        '
        'JS_Panel1
        '
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.txtUserID)
        Me.JS_Panel1.Controls.Add(Me.chkIsGroup)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtUserName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.cmbDepartmentID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.txtEmailAddress)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.txtUserPass)
        Me.JS_Panel1.Controls.Add(Me.chkIsAdmin)
        Me.JS_Panel1.Controls.Add(Me.chkIsLocked)
        Me.JS_Panel1.Controls.Add(Me.chkIsERP)
        Me.JS_Panel1.Controls.Add(Me.chkIsHRM)
        Me.JS_Panel1.Controls.Add(Me.chkIsSME)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(800, 180)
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
        Me.JS_Label1.Text = "Mã người dùng:"
        '
        'txtUserID
        '
        Me.txtUserID.Location = New System.Drawing.Point(128, 8)
        Me.txtUserID.LockedEdit = True
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(200, 20)
        Me.txtUserID.TabIndex = 1
        '
        'chkIsGroup
        '
        Me.chkIsGroup.AutoSize = True
        Me.chkIsGroup.Location = New System.Drawing.Point(488, 8)
        Me.chkIsGroup.LockedEdit = True
        Me.chkIsGroup.Name = "chkIsGroup"
        Me.chkIsGroup.Size = New System.Drawing.Size(200, 18)
        Me.chkIsGroup.TabIndex = 2
        Me.chkIsGroup.Text = "Là nhóm người dùng"
        Me.chkIsGroup.UseVisualStyleBackColor = True
        '
        'JS_Label2
        '
        Me.JS_Label2.AutoSize = True
        Me.JS_Label2.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label2.Location = New System.Drawing.Point(8, 35)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label2.TabIndex = 3
        Me.JS_Label2.Text = "Tên người dùng:"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(128, 32)
        Me.txtUserName.LockedEdit = True
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(560, 20)
        Me.txtUserName.TabIndex = 4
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
        Me.JS_Label4.Location = New System.Drawing.Point(368, 59)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label4.TabIndex = 7
        Me.JS_Label4.Text = "Bộ phận:"
        '
        'cmbDepartmentID
        '
        Me.cmbDepartmentID.Location = New System.Drawing.Point(488, 56)
        Me.cmbDepartmentID.LockedEdit = True
        Me.cmbDepartmentID.Name = "cmbDepartmentID"
        Me.cmbDepartmentID.Size = New System.Drawing.Size(200, 20)
        Me.cmbDepartmentID.TabIndex = 8
        '
        'JS_Label5
        '
        Me.JS_Label5.AutoSize = True
        Me.JS_Label5.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label5.Location = New System.Drawing.Point(8, 83)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label5.TabIndex = 9
        Me.JS_Label5.Text = "Email:"
        '
        'txtEmailAddress
        '
        Me.txtEmailAddress.Location = New System.Drawing.Point(128, 80)
        Me.txtEmailAddress.LockedEdit = True
        Me.txtEmailAddress.Name = "txtEmailAddress"
        Me.txtEmailAddress.Size = New System.Drawing.Size(200, 20)
        Me.txtEmailAddress.TabIndex = 10
        '
        'JS_Label6
        '
        Me.JS_Label6.AutoSize = True
        Me.JS_Label6.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label6.Location = New System.Drawing.Point(368, 83)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label6.TabIndex = 11
        Me.JS_Label6.Text = "Mật khẩu mới:"
        '
        'txtUserPass
        '
        Me.txtUserPass.Location = New System.Drawing.Point(488, 80)
        Me.txtUserPass.LockedEdit = True
        Me.txtUserPass.UseSystemPasswordChar = True
        Me.txtUserPass.Name = "txtUserPass"
        Me.txtUserPass.Size = New System.Drawing.Size(200, 20)
        Me.txtUserPass.TabIndex = 12
        '
        'chkIsAdmin
        '
        Me.chkIsAdmin.AutoSize = True
        Me.chkIsAdmin.Location = New System.Drawing.Point(128, 104)
        Me.chkIsAdmin.LockedEdit = True
        Me.chkIsAdmin.Name = "chkIsAdmin"
        Me.chkIsAdmin.Size = New System.Drawing.Size(200, 18)
        Me.chkIsAdmin.TabIndex = 13
        Me.chkIsAdmin.Text = "Quản trị hệ thống"
        Me.chkIsAdmin.UseVisualStyleBackColor = True
        '
        'chkIsLocked
        '
        Me.chkIsLocked.AutoSize = True
        Me.chkIsLocked.Location = New System.Drawing.Point(488, 104)
        Me.chkIsLocked.LockedEdit = True
        Me.chkIsLocked.Name = "chkIsLocked"
        Me.chkIsLocked.Size = New System.Drawing.Size(200, 18)
        Me.chkIsLocked.TabIndex = 14
        Me.chkIsLocked.Text = "Ngưng sử dụng"
        Me.chkIsLocked.UseVisualStyleBackColor = True
        '
        'chkIsERP
        '
        Me.chkIsERP.AutoSize = True
        Me.chkIsERP.Location = New System.Drawing.Point(128, 128)
        Me.chkIsERP.LockedEdit = True
        Me.chkIsERP.Name = "chkIsERP"
        Me.chkIsERP.Size = New System.Drawing.Size(200, 18)
        Me.chkIsERP.TabIndex = 15
        Me.chkIsERP.Text = "Dùng ERP"
        Me.chkIsERP.UseVisualStyleBackColor = True
        '
        'chkIsHRM
        '
        Me.chkIsHRM.AutoSize = True
        Me.chkIsHRM.Location = New System.Drawing.Point(488, 128)
        Me.chkIsHRM.LockedEdit = True
        Me.chkIsHRM.Name = "chkIsHRM"
        Me.chkIsHRM.Size = New System.Drawing.Size(200, 18)
        Me.chkIsHRM.TabIndex = 16
        Me.chkIsHRM.Text = "Dùng HRM"
        Me.chkIsHRM.UseVisualStyleBackColor = True
        '
        'chkIsSME
        '
        Me.chkIsSME.AutoSize = True
        Me.chkIsSME.Location = New System.Drawing.Point(128, 152)
        Me.chkIsSME.LockedEdit = True
        Me.chkIsSME.Name = "chkIsSME"
        Me.chkIsSME.Size = New System.Drawing.Size(200, 18)
        Me.chkIsSME.TabIndex = 17
        Me.chkIsSME.Text = "Dùng SME"
        Me.chkIsSME.UseVisualStyleBackColor = True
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
        'AP_frmUserList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 560)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.JS_Panel1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.KeyPreview = True
        Me.Name = "AP_frmUserList"
        Me.Text = "Danh sách người dùng"
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtUserID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents chkIsGroup As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtUserName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbBranchID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbDepartmentID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtEmailAddress As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtUserPass As Cyvotor.Libs.JS_TextBox
    Friend WithEvents chkIsAdmin As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsLocked As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsERP As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsHRM As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsSME As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
End Class
