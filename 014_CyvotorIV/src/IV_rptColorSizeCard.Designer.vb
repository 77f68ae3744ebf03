<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IV_rptColorSizeCard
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IV_rptColorSizeCard))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.JS_iData1 = New Cyvotor.Libs.JS_iData()
        Me.grbLocation = New Cyvotor.Libs.JS_GroupBox()
        Me.txtLocationID = New Cyvotor.Libs.JS_TextBox()
        Me.opt2 = New Cyvotor.Libs.JS_RadioButton()
        Me.opt1 = New Cyvotor.Libs.JS_RadioButton()
        Me.CF_ColorList1 = New Cyvotor.ALL.CF_ColorList()
        Me.CF_ItemList1 = New Cyvotor.ALL.CF_ItemList()
        Me.CF_ItemGrpSelect1 = New Cyvotor.ALL.CF_ItemGrpSelect()
        Me.CF_StoreSelect1 = New Cyvotor.ALL.CF_StoreSelect()
        Me.AP_BranchSelect1 = New Cyvotor.ALL.AP_BranchSelect()
        Me.optQty = New Cyvotor.Libs.JS_Option2Check()
        Me.optFillter = New Cyvotor.Libs.JS_Option2()
        Me.optGroup = New Cyvotor.Libs.JS_Option4()
        Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate()
        Me.Panel1.SuspendLayout()
        Me.grbLocation.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Controls.Add(Me.JS_iData1)
        Me.Panel1.Controls.Add(Me.grbLocation)
        Me.Panel1.Controls.Add(Me.CF_ColorList1)
        Me.Panel1.Controls.Add(Me.CF_ItemList1)
        Me.Panel1.Controls.Add(Me.CF_ItemGrpSelect1)
        Me.Panel1.Controls.Add(Me.CF_StoreSelect1)
        Me.Panel1.Controls.Add(Me.AP_BranchSelect1)
        Me.Panel1.Controls.Add(Me.optQty)
        Me.Panel1.Controls.Add(Me.optFillter)
        Me.Panel1.Controls.Add(Me.optGroup)
        Me.Panel1.Controls.Add(Me.AP_PeriodDate1)
        Me.Panel1.Location = New System.Drawing.Point(59, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 721)
        Me.Panel1.TabIndex = 1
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
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 685)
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
        Me.JS_ActionBar1.TabIndex = 11
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'JS_iData1
        '
        Me.JS_iData1.BackColor = System.Drawing.Color.Transparent
        Me.JS_iData1.BorderColor = System.Drawing.Color.Teal
        Me.JS_iData1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.JS_iData1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_iData1.Enable1 = "True"
        Me.JS_iData1.Enable2 = "True"
        Me.JS_iData1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_iData1.Location = New System.Drawing.Point(0, 635)
        Me.JS_iData1.Name = "JS_iData1"
        Me.JS_iData1.Size = New System.Drawing.Size(500, 50)
        Me.JS_iData1.TabIndex = 10
        Me.JS_iData1.Text1 = "Quản trị"
        Me.JS_iData1.Text2 = "Tài chính"
        Me.JS_iData1.TextTitle = "Lớp dữ liệu"
        Me.JS_iData1.Value = 0
        '
        'grbLocation
        '
        Me.grbLocation.BackColor = System.Drawing.Color.Transparent
        Me.grbLocation.BackgroundColor = System.Drawing.Color.Transparent
        Me.grbLocation.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.grbLocation.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.BackwardDiagonal
        Me.grbLocation.BorderColor = System.Drawing.Color.SteelBlue
        Me.grbLocation.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.grbLocation.BorderThickness = 1.0!
        Me.grbLocation.BorderTitle = False
        Me.grbLocation.Controls.Add(Me.txtLocationID)
        Me.grbLocation.Controls.Add(Me.opt2)
        Me.grbLocation.Controls.Add(Me.opt1)
        Me.grbLocation.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.grbLocation.Dock = System.Windows.Forms.DockStyle.Top
        Me.grbLocation.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.grbLocation.Location = New System.Drawing.Point(0, 586)
        Me.grbLocation.Name = "grbLocation"
        Me.grbLocation.PaintGroupBox = True
        Me.grbLocation.RoundCorners = 3
        Me.grbLocation.ShadowColor = System.Drawing.Color.DarkGray
        Me.grbLocation.ShadowControl = False
        Me.grbLocation.ShadowThickness = 3
        Me.grbLocation.Size = New System.Drawing.Size(500, 49)
        Me.grbLocation.TabIndex = 9
        Me.grbLocation.TabStop = False
        Me.grbLocation.Text = "Vị trí"
        Me.grbLocation.Value = CType(1, Byte)
        Me.grbLocation.Visible = False
        '
        'txtLocationID
        '
        Me.txtLocationID.BackColor = System.Drawing.SystemColors.Window
        Me.txtLocationID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtLocationID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtLocationID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtLocationID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtLocationID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtLocationID.Border.Class = "TextBoxBorder"
        Me.txtLocationID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLocationID.Enabled = False
        Me.txtLocationID.FocusHighlightEnabled = True
        Me.txtLocationID.IsASCII = True
        Me.txtLocationID.Location = New System.Drawing.Point(263, 19)
        Me.txtLocationID.LockedEdit = False
        Me.txtLocationID.Name = "txtLocationID"
        Me.txtLocationID.PreventEnterBeep = True
        Me.txtLocationID.Size = New System.Drawing.Size(225, 20)
        Me.txtLocationID.TabIndex = 2
        '
        'opt2
        '
        Me.opt2.AutoSize = True
        Me.opt2.Location = New System.Drawing.Point(149, 20)
        Me.opt2.LockedEdit = False
        Me.opt2.Name = "opt2"
        Me.opt2.Size = New System.Drawing.Size(50, 18)
        Me.opt2.TabIndex = 1
        Me.opt2.Text = "Vị trí:"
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
        Me.opt1.Size = New System.Drawing.Size(55, 18)
        Me.opt1.TabIndex = 0
        Me.opt1.TabStop = True
        Me.opt1.Text = "Tất cả"
        Me.opt1.UseVisualStyleBackColor = True
        Me.opt1.Value = CType(1, Byte)
        '
        'CF_ColorList1
        '
        Me.CF_ColorList1.BackColor = System.Drawing.Color.Transparent
        Me.CF_ColorList1.BorderColor = System.Drawing.Color.SteelBlue
        Me.CF_ColorList1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.CF_ColorList1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CF_ColorList1.Enable1 = "True"
        Me.CF_ColorList1.Enable3 = "True"
        Me.CF_ColorList1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_ColorList1.IsSize = False
        Me.CF_ColorList1.ItemSize1 = 0
        Me.CF_ColorList1.ItemSize2 = 0
        Me.CF_ColorList1.Location = New System.Drawing.Point(0, 511)
        Me.CF_ColorList1.Name = "CF_ColorList1"
        Me.CF_ColorList1.Size = New System.Drawing.Size(500, 75)
        Me.CF_ColorList1.TabIndex = 8
        Me.CF_ColorList1.Text1 = "Tất cả màu"
        Me.CF_ColorList1.Text3 = "Mã màu:"
        Me.CF_ColorList1.TextTitle = "Mã Màu"
        Me.CF_ColorList1.Value = CType(1, Byte)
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
        Me.CF_ItemList1.Location = New System.Drawing.Point(0, 436)
        Me.CF_ItemList1.Name = "CF_ItemList1"
        Me.CF_ItemList1.Size = New System.Drawing.Size(500, 75)
        Me.CF_ItemList1.TabIndex = 7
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
        Me.CF_ItemGrpSelect1.Location = New System.Drawing.Point(0, 361)
        Me.CF_ItemGrpSelect1.Name = "CF_ItemGrpSelect1"
        Me.CF_ItemGrpSelect1.SessionID = "422EF6E2-9445-43EF-802E-21F0B38A55D4"
        Me.CF_ItemGrpSelect1.Size = New System.Drawing.Size(500, 75)
        Me.CF_ItemGrpSelect1.SQLFillter = ""
        Me.CF_ItemGrpSelect1.TabIndex = 6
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
        Me.CF_StoreSelect1.Location = New System.Drawing.Point(0, 286)
        Me.CF_StoreSelect1.Name = "CF_StoreSelect1"
        Me.CF_StoreSelect1.SessionID = "422EF6E2-9445-43EF-802E-21F0B38A55D4"
        Me.CF_StoreSelect1.Size = New System.Drawing.Size(500, 75)
        Me.CF_StoreSelect1.SQLFillter = ""
        Me.CF_StoreSelect1.StoreID = ""
        Me.CF_StoreSelect1.TabIndex = 5
        Me.CF_StoreSelect1.Text1 = "Tất cả kho:"
        Me.CF_StoreSelect1.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_StoreSelect1.Text3 = "Mã kho hàng:"
        Me.CF_StoreSelect1.TextTitle = "Kho hàng"
        Me.CF_StoreSelect1.Value = CType(1, Byte)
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
        Me.AP_BranchSelect1.Location = New System.Drawing.Point(0, 211)
        Me.AP_BranchSelect1.Name = "AP_BranchSelect1"
        Me.AP_BranchSelect1.SessionID = "4CCD61CE-89F5-4205-9F4B-08A091651326"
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
        Me.optQty.Location = New System.Drawing.Point(0, 161)
        Me.optQty.Name = "optQty"
        Me.optQty.Size = New System.Drawing.Size(500, 50)
        Me.optQty.TabIndex = 3
        Me.optQty.Text1 = "In 1 ĐVT"
        Me.optQty.Text2 = "In 2 ĐVT"
        Me.optQty.TextChk = "Chỉ in số lượng"
        Me.optQty.TextTitle = "Tùy chọn in"
        Me.optQty.Value = CType(1, Byte)
        '
        'optFillter
        '
        Me.optFillter.BackColor = System.Drawing.Color.Transparent
        Me.optFillter.BorderColor = System.Drawing.Color.Teal
        Me.optFillter.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.optFillter.Dock = System.Windows.Forms.DockStyle.Top
        Me.optFillter.Enable1 = True
        Me.optFillter.Enable2 = True
        Me.optFillter.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.optFillter.Location = New System.Drawing.Point(0, 111)
        Me.optFillter.Name = "optFillter"
        Me.optFillter.Size = New System.Drawing.Size(500, 50)
        Me.optFillter.TabIndex = 2
        Me.optFillter.Text1 = "Màu, Size"
        Me.optFillter.Text2 = "Vị trí"
        Me.optFillter.TextTitle = "Tùy chọn in 1"
        Me.optFillter.Value = CType(1, Byte)
        '
        'optGroup
        '
        Me.optGroup.BackColor = System.Drawing.Color.Transparent
        Me.optGroup.BorderColor = System.Drawing.Color.Teal
        Me.optGroup.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.optGroup.Dock = System.Windows.Forms.DockStyle.Top
        Me.optGroup.Enable1 = True
        Me.optGroup.Enable2 = True
        Me.optGroup.Enable3 = True
        Me.optGroup.Enable4 = True
        Me.optGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.optGroup.Location = New System.Drawing.Point(0, 36)
        Me.optGroup.Name = "optGroup"
        Me.optGroup.Size = New System.Drawing.Size(500, 75)
        Me.optGroup.TabIndex = 1
        Me.optGroup.Text1 = "Nhóm hàng"
        Me.optGroup.Text2 = "Tài khoản"
        Me.optGroup.Text3 = "Kho hàng"
        Me.optGroup.Text4 = "Vị trí"
        Me.optGroup.TextTitle = "Nhóm dữ liệu theo"
        Me.optGroup.Value = CType(1, Byte)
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
        'IV_rptColorSizeCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 741)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "IV_rptColorSizeCard"
        Me.Text = "Thẻ kho"
        Me.Panel1.ResumeLayout(False)
        Me.grbLocation.ResumeLayout(False)
        Me.grbLocation.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_ActionBar1 As Libs.JS_ActionBar
    Friend WithEvents AP_PeriodDate1 As ALL.AP_PeriodDate
    Friend WithEvents AP_BranchSelect1 As ALL.AP_BranchSelect
    Friend WithEvents JS_iData1 As Libs.JS_iData
    Friend WithEvents CF_ItemGrpSelect1 As ALL.CF_ItemGrpSelect
    Friend WithEvents CF_StoreSelect1 As ALL.CF_StoreSelect
    Friend WithEvents CF_ItemList1 As ALL.CF_ItemList
    Friend WithEvents optQty As Libs.JS_Option2Check
    Friend WithEvents CF_ColorList1 As ALL.CF_ColorList
    Friend WithEvents optGroup As Libs.JS_Option4
    Friend WithEvents optFillter As Libs.JS_Option2
    Friend WithEvents grbLocation As Libs.JS_GroupBox
    Friend WithEvents txtLocationID As Libs.JS_TextBox
    Friend WithEvents opt2 As Libs.JS_RadioButton
    Friend WithEvents opt1 As Libs.JS_RadioButton
End Class
