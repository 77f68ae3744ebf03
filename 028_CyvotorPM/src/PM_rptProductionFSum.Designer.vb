<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PM_rptProductionFSum
    Inherits Libs.JS_Form

    'System.Windows.Forms.Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PM_rptProductionFSum))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.CF_StageList1 = New Cyvotor.ALL.CF_StageList()
        Me.CF_ItemList1 = New Cyvotor.ALL.CF_ItemList()
        Me.CF_ItemGrpSelect1 = New Cyvotor.ALL.CF_ItemGrpSelect()
        Me.AP_ListPM1 = New Cyvotor.ALL.AP_ListPM()
        Me.AP_ListSO1 = New Cyvotor.ALL.AP_ListSO()
        Me.CF_ObjectList1 = New Cyvotor.ALL.CF_ObjectList()
        Me.AP_BranchSelect1 = New Cyvotor.ALL.AP_BranchSelect()
        Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.grbFGood = New Cyvotor.Libs.JS_GroupBox()
        Me.chkIsPL = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsBTP = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsTP = New Cyvotor.Libs.JS_CheckBox()
        Me.optFillter = New Cyvotor.Libs.JS_Option3()
        Me.Panel1.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.grbFGood.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Controls.Add(Me.CF_StageList1)
        Me.Panel1.Controls.Add(Me.CF_ItemList1)
        Me.Panel1.Controls.Add(Me.CF_ItemGrpSelect1)
        Me.Panel1.Controls.Add(Me.AP_ListPM1)
        Me.Panel1.Controls.Add(Me.AP_ListSO1)
        Me.Panel1.Controls.Add(Me.CF_ObjectList1)
        Me.Panel1.Controls.Add(Me.AP_BranchSelect1)
        Me.Panel1.Controls.Add(Me.JS_Panel1)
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
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = True
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 552)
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
        Me.JS_ActionBar1.TabIndex = 10
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'CF_StageList1
        '
        Me.CF_StageList1.BackColor = System.Drawing.Color.Transparent
        Me.CF_StageList1.BorderColor = System.Drawing.Color.SteelBlue
        Me.CF_StageList1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.CF_StageList1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CF_StageList1.Enable1 = "True"
        Me.CF_StageList1.Enable2 = "True"
        Me.CF_StageList1.Enable3 = "True"
        Me.CF_StageList1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_StageList1.Location = New System.Drawing.Point(0, 477)
        Me.CF_StageList1.Name = "CF_StageList1"
        Me.CF_StageList1.Size = New System.Drawing.Size(500, 75)
        Me.CF_StageList1.TabIndex = 9
        Me.CF_StageList1.Text1 = "Tất cả Công đoạn"
        Me.CF_StageList1.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_StageList1.Text3 = "Mã Công đoạn:"
        Me.CF_StageList1.TextTitle = "Công đoạn sản xuất"
        Me.CF_StageList1.Value = CType(1, Byte)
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
        Me.CF_ItemList1.Location = New System.Drawing.Point(0, 402)
        Me.CF_ItemList1.Name = "CF_ItemList1"
        Me.CF_ItemList1.Size = New System.Drawing.Size(500, 75)
        Me.CF_ItemList1.TabIndex = 8
        Me.CF_ItemList1.Text1 = "Tất cả Sản phẩm"
        Me.CF_ItemList1.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_ItemList1.Text3 = "Mã Sản phẩm:"
        Me.CF_ItemList1.TextTitle = "Sản phẩm"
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
        Me.CF_ItemGrpSelect1.Location = New System.Drawing.Point(0, 327)
        Me.CF_ItemGrpSelect1.Name = "CF_ItemGrpSelect1"
        Me.CF_ItemGrpSelect1.SessionID = "56BE1900-24BA-4ACE-B477-0E9ABF0FF127"
        Me.CF_ItemGrpSelect1.Size = New System.Drawing.Size(500, 75)
        Me.CF_ItemGrpSelect1.SQLFillter = ""
        Me.CF_ItemGrpSelect1.TabIndex = 7
        Me.CF_ItemGrpSelect1.Text1 = "Tất cả Nhóm s.phẩm:"
        Me.CF_ItemGrpSelect1.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_ItemGrpSelect1.Text3 = "Mã Nhóm sản phẩm:"
        Me.CF_ItemGrpSelect1.TextTitle = "Nhóm sản phẩm"
        Me.CF_ItemGrpSelect1.Value = CType(1, Byte)
        '
        'AP_ListPM1
        '
        Me.AP_ListPM1.BackColor = System.Drawing.Color.Transparent
        Me.AP_ListPM1.BorderColor = System.Drawing.Color.SteelBlue
        Me.AP_ListPM1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.AP_ListPM1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_ListPM1.Enable1 = "True"
        Me.AP_ListPM1.Enable2 = "True"
        Me.AP_ListPM1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AP_ListPM1.Location = New System.Drawing.Point(0, 279)
        Me.AP_ListPM1.Name = "AP_ListPM1"
        Me.AP_ListPM1.Size = New System.Drawing.Size(500, 48)
        Me.AP_ListPM1.SQLFillter = ""
        Me.AP_ListPM1.TabIndex = 6
        Me.AP_ListPM1.Text1 = "Tất cả LSX/LGC:"
        Me.AP_ListPM1.Text2 = "Số LSX/LGC:"
        Me.AP_ListPM1.TextTitle = "Lệnh SX/GC"
        Me.AP_ListPM1.Value = CType(1, Byte)
        '
        'AP_ListSO1
        '
        Me.AP_ListSO1.BackColor = System.Drawing.Color.Transparent
        Me.AP_ListSO1.BorderColor = System.Drawing.Color.SteelBlue
        Me.AP_ListSO1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.AP_ListSO1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_ListSO1.Enable1 = "True"
        Me.AP_ListSO1.Enable2 = "True"
        Me.AP_ListSO1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AP_ListSO1.Location = New System.Drawing.Point(0, 231)
        Me.AP_ListSO1.Name = "AP_ListSO1"
        Me.AP_ListSO1.Size = New System.Drawing.Size(500, 48)
        Me.AP_ListSO1.SQLFillter = ""
        Me.AP_ListSO1.TabIndex = 5
        Me.AP_ListSO1.Text1 = "Tất cả Đơn hàng:"
        Me.AP_ListSO1.Text2 = "Số Đơn hàng:"
        Me.AP_ListSO1.TextTitle = "Đơn hàng (bán)"
        Me.AP_ListSO1.Value = CType(1, Byte)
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
        Me.CF_ObjectList1.Location = New System.Drawing.Point(0, 156)
        Me.CF_ObjectList1.Name = "CF_ObjectList1"
        Me.CF_ObjectList1.Size = New System.Drawing.Size(500, 75)
        Me.CF_ObjectList1.TabIndex = 4
        Me.CF_ObjectList1.Text1 = "Tất cả Đối tượng"
        Me.CF_ObjectList1.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_ObjectList1.Text3 = "Đối tượng:"
        Me.CF_ObjectList1.TextTitle = "Đối tượng"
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
        Me.AP_BranchSelect1.Location = New System.Drawing.Point(0, 81)
        Me.AP_BranchSelect1.Name = "AP_BranchSelect1"
        Me.AP_BranchSelect1.SessionID = "FBF9180B-A4B2-4506-A1B9-04E8C1C40B63"
        Me.AP_BranchSelect1.Size = New System.Drawing.Size(500, 75)
        Me.AP_BranchSelect1.TabIndex = 3
        Me.AP_BranchSelect1.Text1 = "Tất cả chi nhánh"
        Me.AP_BranchSelect1.Text2 = "Mã nhóm ký tự (*):"
        Me.AP_BranchSelect1.Text3 = "Mã chi nhánh:"
        Me.AP_BranchSelect1.TextTitle = "Chi nhánh"
        Me.AP_BranchSelect1.Value = CType(1, Byte)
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
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.None
        Me.JS_Panel1.Controls.Add(Me.grbFGood)
        Me.JS_Panel1.Controls.Add(Me.optFillter)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 36)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(500, 45)
        Me.JS_Panel1.TabIndex = 12
        Me.JS_Panel1.Value = 0
        '
        'grbFGood
        '
        Me.grbFGood.BackColor = System.Drawing.Color.Transparent
        Me.grbFGood.BackgroundColor = System.Drawing.Color.Transparent
        Me.grbFGood.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.grbFGood.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.None
        Me.grbFGood.BorderColor = System.Drawing.Color.SteelBlue
        Me.grbFGood.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.grbFGood.BorderThickness = 1.0!
        Me.grbFGood.BorderTitle = False
        Me.grbFGood.Controls.Add(Me.chkIsPL)
        Me.grbFGood.Controls.Add(Me.chkIsBTP)
        Me.grbFGood.Controls.Add(Me.chkIsTP)
        Me.grbFGood.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.grbFGood.Dock = System.Windows.Forms.DockStyle.Right
        Me.grbFGood.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.grbFGood.Location = New System.Drawing.Point(231, 0)
        Me.grbFGood.Name = "grbFGood"
        Me.grbFGood.PaintGroupBox = True
        Me.grbFGood.RoundCorners = 3
        Me.grbFGood.ShadowColor = System.Drawing.Color.DarkGray
        Me.grbFGood.ShadowControl = False
        Me.grbFGood.ShadowThickness = 3
        Me.grbFGood.Size = New System.Drawing.Size(269, 45)
        Me.grbFGood.TabIndex = 2
        Me.grbFGood.TabStop = False
        Me.grbFGood.Text = "Sản phẩm"
        Me.grbFGood.Value = CType(0, Byte)
        '
        'chkIsPL
        '
        Me.chkIsPL.AutoSize = True
        Me.chkIsPL.Checked = True
        Me.chkIsPL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsPL.Location = New System.Drawing.Point(202, 20)
        Me.chkIsPL.LockedEdit = False
        Me.chkIsPL.Name = "chkIsPL"
        Me.chkIsPL.Size = New System.Drawing.Size(63, 18)
        Me.chkIsPL.TabIndex = 2
        Me.chkIsPL.TabStop = False
        Me.chkIsPL.Text = "Phế liệu"
        Me.chkIsPL.UseVisualStyleBackColor = True
        '
        'chkIsBTP
        '
        Me.chkIsBTP.AutoSize = True
        Me.chkIsBTP.Checked = True
        Me.chkIsBTP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsBTP.Location = New System.Drawing.Point(119, 20)
        Me.chkIsBTP.LockedEdit = False
        Me.chkIsBTP.Name = "chkIsBTP"
        Me.chkIsBTP.Size = New System.Drawing.Size(60, 18)
        Me.chkIsBTP.TabIndex = 1
        Me.chkIsBTP.TabStop = False
        Me.chkIsBTP.Text = "Bán TP"
        Me.chkIsBTP.UseVisualStyleBackColor = True
        '
        'chkIsTP
        '
        Me.chkIsTP.AutoSize = True
        Me.chkIsTP.Checked = True
        Me.chkIsTP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsTP.Location = New System.Drawing.Point(12, 20)
        Me.chkIsTP.LockedEdit = False
        Me.chkIsTP.Name = "chkIsTP"
        Me.chkIsTP.Size = New System.Drawing.Size(85, 18)
        Me.chkIsTP.TabIndex = 0
        Me.chkIsTP.TabStop = False
        Me.chkIsTP.Text = "Thành phẩm"
        Me.chkIsTP.UseVisualStyleBackColor = True
        '
        'optFillter
        '
        Me.optFillter.BackColor = System.Drawing.Color.Transparent
        Me.optFillter.BorderColor = System.Drawing.Color.Teal
        Me.optFillter.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.optFillter.Dock = System.Windows.Forms.DockStyle.Left
        Me.optFillter.Enable1 = True
        Me.optFillter.Enable2 = True
        Me.optFillter.Enable3 = True
        Me.optFillter.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.optFillter.Location = New System.Drawing.Point(0, 0)
        Me.optFillter.Name = "optFillter"
        Me.optFillter.Size = New System.Drawing.Size(225, 50)
        Me.optFillter.TabIndex = 1
        Me.optFillter.Text1 = "Tất cả"
        Me.optFillter.Text2 = "Sản xuất"
        Me.optFillter.Text3 = "Gia công"
        Me.optFillter.TextTitle = "Tùy chọn in"
        Me.optFillter.Value = CType(1, Byte)
        '
        'PM_rptProductionFSum
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 728)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "PM_rptProductionFSum"
        Me.Text = "Báo cáo sản xuất (tổng hợp)"
        Me.Panel1.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.grbFGood.ResumeLayout(False)
        Me.grbFGood.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents AP_PeriodDate1 As Cyvotor.ALL.AP_PeriodDate
    Friend WithEvents AP_BranchSelect1 As Cyvotor.ALL.AP_BranchSelect
    Friend WithEvents CF_ObjectList1 As Cyvotor.ALL.CF_ObjectList
    Friend WithEvents CF_ItemGrpSelect1 As Cyvotor.ALL.CF_ItemGrpSelect
    Friend WithEvents CF_ItemList1 As Cyvotor.ALL.CF_ItemList
    Friend WithEvents CF_StageList1 As Cyvotor.ALL.CF_StageList
    Friend WithEvents AP_ListPM1 As Cyvotor.ALL.AP_ListPM
    Friend WithEvents AP_ListSO1 As Cyvotor.ALL.AP_ListSO
    Friend WithEvents JS_Panel1 As Libs.JS_Panel
    Friend WithEvents grbFGood As Libs.JS_GroupBox
    Friend WithEvents chkIsPL As Libs.JS_CheckBox
    Friend WithEvents chkIsBTP As Libs.JS_CheckBox
    Friend WithEvents chkIsTP As Libs.JS_CheckBox
    Friend WithEvents optFillter As Libs.JS_Option3
       
End Class
