<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IV_rptVirtualBalance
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.CF_ItemList1 = New Cyvotor.ALL.CF_ItemList()
        Me.CF_ItemGrpSelect1 = New Cyvotor.ALL.CF_ItemGrpSelect()
        Me.CF_StoreSelect1 = New Cyvotor.ALL.CF_StoreSelect()
        Me.CF_AccountSelect1 = New Cyvotor.ALL.CF_AccountSelect()
        Me.AP_BranchSelect1 = New Cyvotor.ALL.AP_BranchSelect()
        Me.optQty = New Cyvotor.Libs.JS_Option2Check()
        Me.JS_GroupBox1 = New Cyvotor.Libs.JS_GroupBox()
        Me.chkIsPMD = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsPMF = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsSO = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsPO = New Cyvotor.Libs.JS_CheckBox()
        Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate()
        Me.Panel1.SuspendLayout()
        Me.JS_GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Controls.Add(Me.CF_ItemList1)
        Me.Panel1.Controls.Add(Me.CF_ItemGrpSelect1)
        Me.Panel1.Controls.Add(Me.CF_StoreSelect1)
        Me.Panel1.Controls.Add(Me.CF_AccountSelect1)
        Me.Panel1.Controls.Add(Me.AP_BranchSelect1)
        Me.Panel1.Controls.Add(Me.optQty)
        Me.Panel1.Controls.Add(Me.JS_GroupBox1)
        Me.Panel1.Controls.Add(Me.AP_PeriodDate1)
        Me.Panel1.Location = New System.Drawing.Point(59, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 721)
        Me.Panel1.TabIndex = 1
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddImage = Nothing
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
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = True
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 509)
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
        Me.JS_ActionBar1.TabIndex = 9
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'CF_ItemList1
        '
        Me.CF_ItemList1.BackColor = System.Drawing.Color.Transparent
        Me.CF_ItemList1.BorderColor = System.Drawing.Color.SteelBlue
        Me.CF_ItemList1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.CF_ItemList1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CF_ItemList1.Enable1 = "True"
        Me.CF_ItemList1.Enable2 = "True"
        Me.CF_ItemList1.Enable3 = "True"
        Me.CF_ItemList1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_ItemList1.Location = New System.Drawing.Point(0, 434)
        Me.CF_ItemList1.Name = "CF_ItemList1"
        Me.CF_ItemList1.Size = New System.Drawing.Size(500, 75)
        Me.CF_ItemList1.TabIndex = 8
        Me.CF_ItemList1.Text1 = "Tất cả Mặt hàng"
        Me.CF_ItemList1.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_ItemList1.Text3 = "Mã Mặt hàng:"
        Me.CF_ItemList1.TextTitle = "Mặt hàng"
        Me.CF_ItemList1.Value = CType(1, Byte)
        '
        'CF_ItemGrpSelect1
        '
        Me.CF_ItemGrpSelect1.BackColor = System.Drawing.Color.Transparent
        Me.CF_ItemGrpSelect1.BorderColor = System.Drawing.Color.SteelBlue
        Me.CF_ItemGrpSelect1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.CF_ItemGrpSelect1.CFID = "ItemGrpID"
        Me.CF_ItemGrpSelect1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CF_ItemGrpSelect1.Enable1 = "True"
        Me.CF_ItemGrpSelect1.Enable2 = "True"
        Me.CF_ItemGrpSelect1.Enable3 = "True"
        Me.CF_ItemGrpSelect1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_ItemGrpSelect1.iAllow = CType(1, Byte)
        Me.CF_ItemGrpSelect1.ItemGrpID = ""
        Me.CF_ItemGrpSelect1.Location = New System.Drawing.Point(0, 359)
        Me.CF_ItemGrpSelect1.Name = "CF_ItemGrpSelect1"
        Me.CF_ItemGrpSelect1.SessionID = "85F6ABDE-77D5-4DA6-86CA-E7665BD325E2"
        Me.CF_ItemGrpSelect1.Size = New System.Drawing.Size(500, 75)
        Me.CF_ItemGrpSelect1.SQLFillter = ""
        Me.CF_ItemGrpSelect1.TabIndex = 7
        Me.CF_ItemGrpSelect1.Text1 = "Tất cả Nhóm hàng:"
        Me.CF_ItemGrpSelect1.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_ItemGrpSelect1.Text3 = "Mã Nhóm hàng:"
        Me.CF_ItemGrpSelect1.TextTitle = "Nhóm hàng"
        Me.CF_ItemGrpSelect1.Value = CType(1, Byte)
        '
        'CF_StoreSelect1
        '
        Me.CF_StoreSelect1.BackColor = System.Drawing.Color.Transparent
        Me.CF_StoreSelect1.BorderColor = System.Drawing.Color.SteelBlue
        Me.CF_StoreSelect1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.CF_StoreSelect1.CFID = "StoreID"
        Me.CF_StoreSelect1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CF_StoreSelect1.Enable1 = "True"
        Me.CF_StoreSelect1.Enable2 = "True"
        Me.CF_StoreSelect1.Enable3 = "True"
        Me.CF_StoreSelect1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_StoreSelect1.iAllow = CType(1, Byte)
        Me.CF_StoreSelect1.Location = New System.Drawing.Point(0, 284)
        Me.CF_StoreSelect1.Name = "CF_StoreSelect1"
        Me.CF_StoreSelect1.SessionID = "85F6ABDE-77D5-4DA6-86CA-E7665BD325E2"
        Me.CF_StoreSelect1.Size = New System.Drawing.Size(500, 75)
        Me.CF_StoreSelect1.SQLFillter = ""
        Me.CF_StoreSelect1.StoreID = ""
        Me.CF_StoreSelect1.TabIndex = 6
        Me.CF_StoreSelect1.Text1 = "Tất cả kho:"
        Me.CF_StoreSelect1.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_StoreSelect1.Text3 = "Mã kho hàng:"
        Me.CF_StoreSelect1.TextTitle = "Kho hàng"
        Me.CF_StoreSelect1.Value = CType(1, Byte)
        '
        'CF_AccountSelect1
        '
        Me.CF_AccountSelect1.AccountID = ""
        Me.CF_AccountSelect1.BackColor = System.Drawing.Color.Transparent
        Me.CF_AccountSelect1.BorderColor = System.Drawing.Color.SteelBlue
        Me.CF_AccountSelect1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.CF_AccountSelect1.CFID = "AccountID"
        Me.CF_AccountSelect1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CF_AccountSelect1.Enable1 = "True"
        Me.CF_AccountSelect1.Enable2 = "True"
        Me.CF_AccountSelect1.Enable3 = "True"
        Me.CF_AccountSelect1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_AccountSelect1.iAllow = CType(1, Byte)
        Me.CF_AccountSelect1.Location = New System.Drawing.Point(0, 209)
        Me.CF_AccountSelect1.Name = "CF_AccountSelect1"
        Me.CF_AccountSelect1.SessionID = "85F6ABDE-77D5-4DA6-86CA-E7665BD325E2"
        Me.CF_AccountSelect1.Size = New System.Drawing.Size(500, 75)
        Me.CF_AccountSelect1.SQLFillter = ""
        Me.CF_AccountSelect1.TabIndex = 5
        Me.CF_AccountSelect1.Text1 = "Tất cả Tài khoản:"
        Me.CF_AccountSelect1.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_AccountSelect1.Text3 = "Mã Tài khoản:"
        Me.CF_AccountSelect1.TextTitle = "Tài khoản tồn kho"
        Me.CF_AccountSelect1.Value = CType(1, Byte)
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
        Me.AP_BranchSelect1.Location = New System.Drawing.Point(0, 134)
        Me.AP_BranchSelect1.Name = "AP_BranchSelect1"
        Me.AP_BranchSelect1.SessionID = "4C78364B-42FF-4F00-BA5D-8B25A231426A"
        Me.AP_BranchSelect1.Size = New System.Drawing.Size(500, 75)
        Me.AP_BranchSelect1.TabIndex = 4
        Me.AP_BranchSelect1.Text1 = "Tất cả chi nhánh"
        Me.AP_BranchSelect1.Text2 = "Mã nhóm ký tự (*):"
        Me.AP_BranchSelect1.Text3 = "Mã chi nhánh:"
        Me.AP_BranchSelect1.TextTitle = "Chi nhánh"
        Me.AP_BranchSelect1.Value = CType(1, Byte)
        '
        'optQty
        '
        Me.optQty.BackColor = System.Drawing.Color.Transparent
        Me.optQty.BorderColor = System.Drawing.Color.Teal
        Me.optQty.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.optQty.Dock = System.Windows.Forms.DockStyle.Top
        Me.optQty.Enable1 = True
        Me.optQty.Enable2 = True
        Me.optQty.EnableChk = False
        Me.optQty.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.optQty.IsChecked = True
        Me.optQty.Location = New System.Drawing.Point(0, 84)
        Me.optQty.Name = "optQty"
        Me.optQty.Size = New System.Drawing.Size(500, 50)
        Me.optQty.TabIndex = 3
        Me.optQty.Text1 = "In 1 ĐVT"
        Me.optQty.Text2 = "In 2 ĐVT"
        Me.optQty.TextChk = "Chỉ in số lượng"
        Me.optQty.TextTitle = "Tùy chọn in"
        Me.optQty.Value = CType(1, Byte)
        '
        'JS_GroupBox1
        '
        Me.JS_GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox1.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox1.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox1.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.Vertical
        Me.JS_GroupBox1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox1.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox1.BorderThickness = 1.0!
        Me.JS_GroupBox1.BorderTitle = False
        Me.JS_GroupBox1.Controls.Add(Me.chkIsPMD)
        Me.JS_GroupBox1.Controls.Add(Me.chkIsPMF)
        Me.JS_GroupBox1.Controls.Add(Me.chkIsSO)
        Me.JS_GroupBox1.Controls.Add(Me.chkIsPO)
        Me.JS_GroupBox1.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_GroupBox1.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox1.Location = New System.Drawing.Point(0, 36)
        Me.JS_GroupBox1.Name = "JS_GroupBox1"
        Me.JS_GroupBox1.PaintGroupBox = True
        Me.JS_GroupBox1.RoundCorners = 3
        Me.JS_GroupBox1.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox1.ShadowControl = False
        Me.JS_GroupBox1.ShadowThickness = 3
        Me.JS_GroupBox1.Size = New System.Drawing.Size(500, 48)
        Me.JS_GroupBox1.TabIndex = 1
        Me.JS_GroupBox1.TabStop = False
        Me.JS_GroupBox1.Text = "Tồn kho thực tế +/- các khoản:"
        Me.JS_GroupBox1.Value = CType(0, Byte)
        '
        'chkIsPMD
        '
        Me.chkIsPMD.AutoSize = True
        Me.chkIsPMD.Location = New System.Drawing.Point(377, 20)
        Me.chkIsPMD.LockedEdit = False
        Me.chkIsPMD.Name = "chkIsPMD"
        Me.chkIsPMD.Size = New System.Drawing.Size(119, 18)
        Me.chkIsPMD.TabIndex = 3
        Me.chkIsPMD.TabStop = False
        Me.chkIsPMD.Text = "Lệnh sản xuất (NL)"
        Me.chkIsPMD.UseVisualStyleBackColor = True
        '
        'chkIsPMF
        '
        Me.chkIsPMF.AutoSize = True
        Me.chkIsPMF.Location = New System.Drawing.Point(248, 20)
        Me.chkIsPMF.LockedEdit = False
        Me.chkIsPMF.Name = "chkIsPMF"
        Me.chkIsPMF.Size = New System.Drawing.Size(119, 18)
        Me.chkIsPMF.TabIndex = 2
        Me.chkIsPMF.TabStop = False
        Me.chkIsPMF.Text = "Lệnh sản xuất (SP)"
        Me.chkIsPMF.UseVisualStyleBackColor = True
        '
        'chkIsSO
        '
        Me.chkIsSO.AutoSize = True
        Me.chkIsSO.Checked = True
        Me.chkIsSO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsSO.Location = New System.Drawing.Point(139, 20)
        Me.chkIsSO.LockedEdit = False
        Me.chkIsSO.Name = "chkIsSO"
        Me.chkIsSO.Size = New System.Drawing.Size(100, 18)
        Me.chkIsSO.TabIndex = 1
        Me.chkIsSO.TabStop = False
        Me.chkIsSO.Text = "Đơn hàng (SO)"
        Me.chkIsSO.UseVisualStyleBackColor = True
        '
        'chkIsPO
        '
        Me.chkIsPO.AutoSize = True
        Me.chkIsPO.Checked = True
        Me.chkIsPO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsPO.Location = New System.Drawing.Point(12, 20)
        Me.chkIsPO.LockedEdit = False
        Me.chkIsPO.Name = "chkIsPO"
        Me.chkIsPO.Size = New System.Drawing.Size(117, 18)
        Me.chkIsPO.TabIndex = 0
        Me.chkIsPO.TabStop = False
        Me.chkIsPO.Text = "Đơn đặt hàng (PO)"
        Me.chkIsPO.UseVisualStyleBackColor = True
        '
        'AP_PeriodDate1
        '
        Me.AP_PeriodDate1.BackColor = System.Drawing.Color.Transparent
        Me.AP_PeriodDate1.BorderColor = System.Drawing.Color.SteelBlue
        Me.AP_PeriodDate1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.AP_PeriodDate1.Date1 = New Date(2012, 12, 6, 0, 0, 0, 0)
        Me.AP_PeriodDate1.Date1Enabled = False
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
        'IV_rptVirtualBalance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 741)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "IV_rptVirtualBalance"
        Me.Text = "Tồn kho tạm tính"
        Me.Panel1.ResumeLayout(False)
        Me.JS_GroupBox1.ResumeLayout(False)
        Me.JS_GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents AP_PeriodDate1 As Cyvotor.ALL.AP_PeriodDate
    Friend WithEvents AP_BranchSelect1 As Cyvotor.ALL.AP_BranchSelect
    Friend WithEvents CF_AccountSelect1 As Cyvotor.ALL.CF_AccountSelect
    Friend WithEvents CF_ItemGrpSelect1 As Cyvotor.ALL.CF_ItemGrpSelect
    Friend WithEvents CF_StoreSelect1 As Cyvotor.ALL.CF_StoreSelect
    Friend WithEvents CF_ItemList1 As Cyvotor.ALL.CF_ItemList
    Friend WithEvents optQty As Cyvotor.Libs.JS_Option2Check
    Friend WithEvents JS_GroupBox1 As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents chkIsPMF As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsSO As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsPO As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsPMD As Cyvotor.Libs.JS_CheckBox

End Class
