<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SI_rptSellingQuotoSQO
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SI_rptSellingQuotoSQO))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.AP_UserList1 = New Cyvotor.ALL.AP_UserList
        Me.CF_SalesList2 = New Cyvotor.ALL.CF_ObjectList
        Me.CF_ObjectList1 = New Cyvotor.ALL.CF_ObjectList
        Me.AP_BranchSelect1 = New Cyvotor.ALL.AP_BranchSelect
        Me.grbOption = New Cyvotor.Libs.JS_GroupBox
        Me.opt4 = New Cyvotor.Libs.JS_RadioButton
        Me.opt3 = New Cyvotor.Libs.JS_RadioButton
        Me.opt2 = New Cyvotor.Libs.JS_RadioButton
        Me.opt1 = New Cyvotor.Libs.JS_RadioButton
        Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate
        Me.Panel1.SuspendLayout()
        Me.grbOption.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Controls.Add(Me.AP_UserList1)
        Me.Panel1.Controls.Add(Me.CF_SalesList2)
        Me.Panel1.Controls.Add(Me.CF_ObjectList1)
        Me.Panel1.Controls.Add(Me.AP_BranchSelect1)
        Me.Panel1.Controls.Add(Me.grbOption)
        Me.Panel1.Controls.Add(Me.AP_PeriodDate1)
        Me.Panel1.Location = New System.Drawing.Point(59, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 708)
        Me.Panel1.TabIndex = 0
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
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = False
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = True
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 407)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = True
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.Size = New System.Drawing.Size(500, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 7
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'AP_UserList1
        '
        Me.AP_UserList1.BackColor = System.Drawing.Color.Transparent
        Me.AP_UserList1.BorderColor = System.Drawing.Color.SteelBlue
        Me.AP_UserList1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.AP_UserList1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_UserList1.Enable1 = "True"
        Me.AP_UserList1.Enable2 = "True"
        Me.AP_UserList1.Enable3 = "True"
        Me.AP_UserList1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AP_UserList1.Location = New System.Drawing.Point(0, 332)
        Me.AP_UserList1.Name = "AP_UserList1"
        Me.AP_UserList1.Size = New System.Drawing.Size(500, 75)
        Me.AP_UserList1.TabIndex = 6
        Me.AP_UserList1.Text1 = "Tất cả người nhập"
        Me.AP_UserList1.Text2 = "Mã nhóm ký tự (*):"
        Me.AP_UserList1.Text3 = "Mã người nhập phiếu:"
        Me.AP_UserList1.TextTitle = "Người nhập phiếu"
        Me.AP_UserList1.Value = CType(1, Byte)
        '
        'CF_SalesList2
        '
        Me.CF_SalesList2.BackColor = System.Drawing.Color.Transparent
        Me.CF_SalesList2.BorderColor = System.Drawing.Color.SteelBlue
        Me.CF_SalesList2.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.CF_SalesList2.Dock = System.Windows.Forms.DockStyle.Top
        Me.CF_SalesList2.Enable1 = "True"
        Me.CF_SalesList2.Enable2 = "True"
        Me.CF_SalesList2.Enable3 = "True"
        Me.CF_SalesList2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_SalesList2.Location = New System.Drawing.Point(0, 257)
        Me.CF_SalesList2.Name = "CF_SalesList2"
        Me.CF_SalesList2.Size = New System.Drawing.Size(500, 75)
        Me.CF_SalesList2.TabIndex = 5
        Me.CF_SalesList2.Text1 = "Tất cả nhân viên"
        Me.CF_SalesList2.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_SalesList2.Text3 = "Mã nhân viên:"
        Me.CF_SalesList2.TextTitle = "Nhân viên bán hàng"
        Me.CF_SalesList2.Value = CType(1, Byte)
        '
        'CF_ObjectList1
        '
        Me.CF_ObjectList1.BackColor = System.Drawing.Color.Transparent
        Me.CF_ObjectList1.BorderColor = System.Drawing.Color.SteelBlue
        Me.CF_ObjectList1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.CF_ObjectList1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CF_ObjectList1.Enable1 = "True"
        Me.CF_ObjectList1.Enable2 = "True"
        Me.CF_ObjectList1.Enable3 = "True"
        Me.CF_ObjectList1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_ObjectList1.Location = New System.Drawing.Point(0, 182)
        Me.CF_ObjectList1.Name = "CF_ObjectList1"
        Me.CF_ObjectList1.Size = New System.Drawing.Size(500, 75)
        Me.CF_ObjectList1.TabIndex = 3
        Me.CF_ObjectList1.Text1 = "Tất cả Khách hàng"
        Me.CF_ObjectList1.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_ObjectList1.Text3 = "Mã Khách hàng:"
        Me.CF_ObjectList1.TextTitle = "Khách hàng"
        Me.CF_ObjectList1.Value = CType(1, Byte)
        '
        'AP_BranchSelect1
        '
        Me.AP_BranchSelect1.BackColor = System.Drawing.Color.Transparent
        Me.AP_BranchSelect1.BorderColor = System.Drawing.Color.SteelBlue
        Me.AP_BranchSelect1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.AP_BranchSelect1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_BranchSelect1.Enable1 = "True"
        Me.AP_BranchSelect1.Enable2 = "True"
        Me.AP_BranchSelect1.Enable3 = "True"
        Me.AP_BranchSelect1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AP_BranchSelect1.iAllow = CType(1, Byte)
        Me.AP_BranchSelect1.Location = New System.Drawing.Point(0, 107)
        Me.AP_BranchSelect1.Name = "AP_BranchSelect1"
        Me.AP_BranchSelect1.SessionID = "82522CBA-EA87-4C9A-87AA-4652AFCA56A8"
        Me.AP_BranchSelect1.Size = New System.Drawing.Size(500, 75)
        Me.AP_BranchSelect1.TabIndex = 2
        Me.AP_BranchSelect1.Text1 = "Tất cả chi nhánh"
        Me.AP_BranchSelect1.Text2 = "Mã nhóm ký tự (*):"
        Me.AP_BranchSelect1.Text3 = "Mã chi nhánh:"
        Me.AP_BranchSelect1.TextTitle = "Chi nhánh"
        Me.AP_BranchSelect1.Value = CType(1, Byte)
        '
        'grbOption
        '
        Me.grbOption.BackColor = System.Drawing.Color.Transparent
        Me.grbOption.BackgroundColor = System.Drawing.Color.Transparent
        Me.grbOption.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.grbOption.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.None
        Me.grbOption.BorderColor = System.Drawing.Color.SteelBlue
        Me.grbOption.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.grbOption.BorderThickness = 1.0!
        Me.grbOption.BorderTitle = False
        Me.grbOption.Controls.Add(Me.opt4)
        Me.grbOption.Controls.Add(Me.opt3)
        Me.grbOption.Controls.Add(Me.opt2)
        Me.grbOption.Controls.Add(Me.opt1)
        Me.grbOption.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.grbOption.Dock = System.Windows.Forms.DockStyle.Top
        Me.grbOption.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.grbOption.Location = New System.Drawing.Point(0, 36)
        Me.grbOption.Name = "grbOption"
        Me.grbOption.PaintGroupBox = True
        Me.grbOption.RoundCorners = 3
        Me.grbOption.ShadowColor = System.Drawing.Color.DarkGray
        Me.grbOption.ShadowControl = False
        Me.grbOption.ShadowThickness = 3
        Me.grbOption.Size = New System.Drawing.Size(500, 71)
        Me.grbOption.TabIndex = 1
        Me.grbOption.TabStop = False
        Me.grbOption.Text = "Tùy chọn"
        Me.grbOption.Value = CType(1, Byte)
        '
        'opt4
        '
        Me.opt4.AutoSize = True
        Me.opt4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.opt4.Location = New System.Drawing.Point(281, 43)
        Me.opt4.LockedEdit = False
        Me.opt4.Name = "opt4"
        Me.opt4.Size = New System.Drawing.Size(192, 18)
        Me.opt4.TabIndex = 3
        Me.opt4.Text = "Báo giá đã đóng phát sinh trong kỳ"
        Me.opt4.UseVisualStyleBackColor = True
        Me.opt4.Value = CType(4, Byte)
        '
        'opt3
        '
        Me.opt3.AutoSize = True
        Me.opt3.Location = New System.Drawing.Point(14, 43)
        Me.opt3.LockedEdit = False
        Me.opt3.Name = "opt3"
        Me.opt3.Size = New System.Drawing.Size(176, 18)
        Me.opt3.TabIndex = 2
        Me.opt3.Text = "Báo giá đang đặt hàng dở dang"
        Me.opt3.UseVisualStyleBackColor = True
        Me.opt3.Value = CType(3, Byte)
        '
        'opt2
        '
        Me.opt2.AutoSize = True
        Me.opt2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.opt2.Location = New System.Drawing.Point(357, 20)
        Me.opt2.LockedEdit = False
        Me.opt2.Name = "opt2"
        Me.opt2.Size = New System.Drawing.Size(116, 18)
        Me.opt2.TabIndex = 1
        Me.opt2.Text = "Báo giá chưa đóng"
        Me.opt2.UseVisualStyleBackColor = True
        Me.opt2.Value = CType(2, Byte)
        '
        'opt1
        '
        Me.opt1.AutoSize = True
        Me.opt1.Checked = True
        Me.opt1.Location = New System.Drawing.Point(12, 20)
        Me.opt1.LockedEdit = False
        Me.opt1.Name = "opt1"
        Me.opt1.Size = New System.Drawing.Size(150, 18)
        Me.opt1.TabIndex = 0
        Me.opt1.TabStop = True
        Me.opt1.Text = "Báo giá phát sinh trong kỳ"
        Me.opt1.UseVisualStyleBackColor = True
        Me.opt1.Value = CType(1, Byte)
        '
        'AP_PeriodDate1
        '
        Me.AP_PeriodDate1.BackColor = System.Drawing.Color.Transparent
        Me.AP_PeriodDate1.BorderColor = System.Drawing.Color.SteelBlue
        Me.AP_PeriodDate1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.AP_PeriodDate1.Date1 = New Date(2012, 12, 6, 0, 0, 0, 0)
        Me.AP_PeriodDate1.Date1Enabled = True
        Me.AP_PeriodDate1.Date2 = New Date(2012, 12, 6, 0, 0, 0, 0)
        Me.AP_PeriodDate1.Date2Enabled = True
        Me.AP_PeriodDate1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_PeriodDate1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AP_PeriodDate1.IsHRM = False
        Me.AP_PeriodDate1.IsRange = False
        Me.AP_PeriodDate1.Location = New System.Drawing.Point(0, 0)
        Me.AP_PeriodDate1.Name = "AP_PeriodDate1"
        Me.AP_PeriodDate1.PeriodEnabled = True
        Me.AP_PeriodDate1.PeriodTitle = "Kỳ kế toán:"
        Me.AP_PeriodDate1.Size = New System.Drawing.Size(500, 36)
        Me.AP_PeriodDate1.TabIndex = 0
        Me.AP_PeriodDate1.Value = CType(0, Byte)
        '
        'SI_rptSellingQuotoSQO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 728)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "SI_rptSellingQuotoSQO"
        Me.Text = "Bảng kê Đơn hàng"
        Me.Panel1.ResumeLayout(False)
        Me.grbOption.ResumeLayout(False)
        Me.grbOption.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents AP_PeriodDate1 As Cyvotor.ALL.AP_PeriodDate
    Friend WithEvents AP_BranchSelect1 As Cyvotor.ALL.AP_BranchSelect
    Friend WithEvents CF_ObjectList1 As Cyvotor.ALL.CF_ObjectList
    Friend WithEvents CF_SalesList2 As Cyvotor.ALL.CF_ObjectList
    Friend WithEvents AP_UserList1 As Cyvotor.ALL.AP_UserList
    Friend WithEvents grbOption As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents opt2 As Cyvotor.Libs.JS_RadioButton
    Friend WithEvents opt1 As Cyvotor.Libs.JS_RadioButton
    Friend WithEvents opt4 As Cyvotor.Libs.JS_RadioButton
    Friend WithEvents opt3 As Cyvotor.Libs.JS_RadioButton
End Class
