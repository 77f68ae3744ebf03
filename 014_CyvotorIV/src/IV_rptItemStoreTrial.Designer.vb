<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IV_rptItemStoreTrial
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IV_rptItemStoreTrial))
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
		Me.JS_iData1 = New Cyvotor.Libs.JS_iData()
		Me.CF_ItemList1 = New Cyvotor.ALL.CF_ItemList()
		Me.CF_ItemGrpSelect1 = New Cyvotor.ALL.CF_ItemGrpSelect()
		Me.CF_StoreSelect1 = New Cyvotor.ALL.CF_StoreSelect()
		Me.CF_AccountSelect1 = New Cyvotor.ALL.CF_AccountSelect()
		Me.AP_BranchSelect1 = New Cyvotor.ALL.AP_BranchSelect()
		Me.optQty = New Cyvotor.Libs.JS_Option2Check()
		Me.optGroup = New Cyvotor.Libs.JS_Option4()
		Me.optTrans = New Cyvotor.Libs.JS_Option2()
		Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate()
		Me.Panel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Panel1
		'
		Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
		Me.Panel1.AutoScroll = True
		Me.Panel1.Controls.Add(Me.JS_ActionBar1)
		Me.Panel1.Controls.Add(Me.JS_iData1)
		Me.Panel1.Controls.Add(Me.CF_ItemList1)
		Me.Panel1.Controls.Add(Me.CF_ItemGrpSelect1)
		Me.Panel1.Controls.Add(Me.CF_StoreSelect1)
		Me.Panel1.Controls.Add(Me.CF_AccountSelect1)
		Me.Panel1.Controls.Add(Me.AP_BranchSelect1)
		Me.Panel1.Controls.Add(Me.optQty)
		Me.Panel1.Controls.Add(Me.optGroup)
		Me.Panel1.Controls.Add(Me.optTrans)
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
		Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
		Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
		Me.JS_ActionBar1.iPri = CType(0, Byte)
		Me.JS_ActionBar1.IsLockControl = True
		Me.JS_ActionBar1.IsPrintBar = True
		Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 636)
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
		'JS_iData1
		'
		Me.JS_iData1.BackColor = System.Drawing.Color.Transparent
		Me.JS_iData1.BorderColor = System.Drawing.Color.Teal
		Me.JS_iData1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
		Me.JS_iData1.Dock = System.Windows.Forms.DockStyle.Top
		Me.JS_iData1.Enable1 = "True"
		Me.JS_iData1.Enable2 = "True"
		Me.JS_iData1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
		Me.JS_iData1.Location = New System.Drawing.Point(0, 586)
		Me.JS_iData1.Name = "JS_iData1"
		Me.JS_iData1.Size = New System.Drawing.Size(500, 50)
		Me.JS_iData1.TabIndex = 9
		Me.JS_iData1.Text1 = "Quản trị"
		Me.JS_iData1.Text2 = "Tài chính"
		Me.JS_iData1.TextTitle = "Lớp dữ liệu"
		Me.JS_iData1.Value = 0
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
		Me.CF_ItemList1.Location = New System.Drawing.Point(0, 511)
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
		Me.CF_ItemGrpSelect1.Location = New System.Drawing.Point(0, 436)
		Me.CF_ItemGrpSelect1.Name = "CF_ItemGrpSelect1"
		Me.CF_ItemGrpSelect1.SessionID = "17B384B1-F8E6-4D20-ACD5-BC25D2668CC5"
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
		Me.CF_StoreSelect1.Location = New System.Drawing.Point(0, 361)
		Me.CF_StoreSelect1.Name = "CF_StoreSelect1"
		Me.CF_StoreSelect1.SessionID = "17B384B1-F8E6-4D20-ACD5-BC25D2668CC5"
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
		Me.CF_AccountSelect1.Location = New System.Drawing.Point(0, 286)
		Me.CF_AccountSelect1.Name = "CF_AccountSelect1"
		Me.CF_AccountSelect1.SessionID = "17B384B1-F8E6-4D20-ACD5-BC25D2668CC5"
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
		Me.AP_BranchSelect1.Location = New System.Drawing.Point(0, 211)
		Me.AP_BranchSelect1.Name = "AP_BranchSelect1"
		Me.AP_BranchSelect1.SessionID = "94019E1A-C7B0-42A9-A781-B36D03FF150F"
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
		Me.optQty.EnableChk = True
		Me.optQty.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
		Me.optQty.IsChecked = False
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
		Me.optGroup.Location = New System.Drawing.Point(0, 86)
		Me.optGroup.Name = "optGroup"
		Me.optGroup.Size = New System.Drawing.Size(500, 75)
		Me.optGroup.TabIndex = 2
		Me.optGroup.Text1 = "Nhóm hàng"
		Me.optGroup.Text2 = "Tài khoản"
		Me.optGroup.Text3 = "Kho hàng"
		Me.optGroup.Text4 = "Chi tiết"
		Me.optGroup.TextTitle = "Nhóm dữ liệu theo"
		Me.optGroup.Value = CType(1, Byte)
		'
		'optTrans
		'
		Me.optTrans.BackColor = System.Drawing.Color.Transparent
		Me.optTrans.BorderColor = System.Drawing.Color.Teal
		Me.optTrans.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
		Me.optTrans.Dock = System.Windows.Forms.DockStyle.Top
		Me.optTrans.Enable1 = True
		Me.optTrans.Enable2 = True
		Me.optTrans.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
		Me.optTrans.Location = New System.Drawing.Point(0, 36)
		Me.optTrans.Name = "optTrans"
		Me.optTrans.Size = New System.Drawing.Size(500, 50)
		Me.optTrans.TabIndex = 1
		Me.optTrans.Text1 = "Tất cả nghiệp vụ"
		Me.optTrans.Text2 = "Không in nghiệp vụ chuyển kho"
		Me.optTrans.TextTitle = "Nghiệp vụ"
		Me.optTrans.Value = CType(1, Byte)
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
		'IV_rptItemStoreTrial
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(619, 741)
		Me.Controls.Add(Me.Panel1)
		Me.KeyPreview = True
		Me.Name = "IV_rptItemStoreTrial"
		Me.Text = "Cân đối tồn kho"
		Me.Panel1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
	Friend WithEvents AP_PeriodDate1 As Cyvotor.ALL.AP_PeriodDate
	Friend WithEvents AP_BranchSelect1 As Cyvotor.ALL.AP_BranchSelect
	Friend WithEvents CF_AccountSelect1 As Cyvotor.ALL.CF_AccountSelect
	Friend WithEvents JS_iData1 As Cyvotor.Libs.JS_iData
	Friend WithEvents CF_ItemGrpSelect1 As Cyvotor.ALL.CF_ItemGrpSelect
	Friend WithEvents CF_StoreSelect1 As Cyvotor.ALL.CF_StoreSelect
	Friend WithEvents CF_ItemList1 As Cyvotor.ALL.CF_ItemList
	Friend WithEvents optQty As Cyvotor.Libs.JS_Option2Check
	Friend WithEvents optTrans As Cyvotor.Libs.JS_Option2
	Friend WithEvents optGroup As Cyvotor.Libs.JS_Option4
End Class
