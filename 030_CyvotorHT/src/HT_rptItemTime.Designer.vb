<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HT_rptItemTime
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HT_rptItemTime))
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
		Me.HC_ShiftSelect1 = New Cyvotor.ALL.HC_ShiftSelect
		Me.HR_EmployeeList1 = New Cyvotor.ALL.HR_EmployeeList
		Me.AP_DepartmentSelect1 = New Cyvotor.ALL.AP_DepartmentSelect
		Me.AP_BranchSelect1 = New Cyvotor.ALL.AP_BranchSelect
		Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate
		Me.optDetail = New Cyvotor.Libs.JS_Option2
		Me.optFillter = New Cyvotor.Libs.JS_Option3
		Me.Panel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Panel1
		'
		Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
		Me.Panel1.Controls.Add(Me.JS_ActionBar1)
		Me.Panel1.Controls.Add(Me.HC_ShiftSelect1)
		Me.Panel1.Controls.Add(Me.HR_EmployeeList1)
		Me.Panel1.Controls.Add(Me.AP_DepartmentSelect1)
		Me.Panel1.Controls.Add(Me.AP_BranchSelect1)
		Me.Panel1.Controls.Add(Me.optFillter)
		Me.Panel1.Controls.Add(Me.optDetail)
		Me.Panel1.Controls.Add(Me.AP_PeriodDate1)
		Me.Panel1.Location = New System.Drawing.Point(59, 10)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(500, 666)
		Me.Panel1.TabIndex = 1
		'
		'JS_ActionBar1
		'
		Me.JS_ActionBar1.AddEnable = True
		Me.JS_ActionBar1.AddImage = CType(resources.GetObject("JS_ActionBar1.AddImage"), System.Drawing.Image)
		Me.JS_ActionBar1.AddText = "&Thêm"
		Me.JS_ActionBar1.AddVisible = False
		CType(Me.JS_ActionBar1, System.Windows.Forms.Control).BackColor = System.Drawing.Color.Transparent
		Me.JS_ActionBar1.BarVisible = False
		CType(Me.JS_ActionBar1, Cyvotor.Libs.JS_UserControl).BorderColor = System.Drawing.Color.SteelBlue
		CType(Me.JS_ActionBar1, Cyvotor.Libs.JS_UserControl).BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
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
		CType(Me.JS_ActionBar1, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Top
		Me.JS_ActionBar1.EditEnable = True
		Me.JS_ActionBar1.EditText = "&Sửa"
		Me.JS_ActionBar1.EditVisible = False
		CType(Me.JS_ActionBar1, System.Windows.Forms.Control).Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
		Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Left
		Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Right
		Me.JS_ActionBar1.iPri = CType(0, Byte)
		Me.JS_ActionBar1.IsLockControl = True
		Me.JS_ActionBar1.IsPrintBar = True
		CType(Me.JS_ActionBar1, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 436)
		CType(Me.JS_ActionBar1, System.Windows.Forms.Control).Name = "JS_ActionBar1"
		CType(Me.JS_ActionBar1, System.Windows.Forms.Control).Padding = New System.Windows.Forms.Padding(1)
		Me.JS_ActionBar1.PrintAutoExpandOnClick = False
		Me.JS_ActionBar1.PrintEnable = True
		Me.JS_ActionBar1.PrintText = "Xem/&In"
		Me.JS_ActionBar1.PrintVisible = True
		Me.JS_ActionBar1.SaveEnable = True
		Me.JS_ActionBar1.SaveText = "&Lưu"
		Me.JS_ActionBar1.SaveVisible = False
		CType(Me.JS_ActionBar1, System.Windows.Forms.Control).Size = New System.Drawing.Size(500, 26)
		Me.JS_ActionBar1.Status = CType(3, Byte)
		CType(Me.JS_ActionBar1, System.Windows.Forms.Control).TabIndex = 6
		Me.JS_ActionBar1.UndoEnable = True
		Me.JS_ActionBar1.UndoText = "&Khôi Phục"
		Me.JS_ActionBar1.UndoVisible = False
		CType(Me.JS_ActionBar1, Cyvotor.Libs.JS_UserControl).Value = CType(0, Byte)
		'
		'HC_ShiftSelect1
		'
		CType(Me.HC_ShiftSelect1, System.Windows.Forms.Control).BackColor = System.Drawing.Color.Transparent
		CType(Me.HC_ShiftSelect1, Cyvotor.Libs.JS_UserControl).BorderColor = System.Drawing.Color.SteelBlue
		CType(Me.HC_ShiftSelect1, Cyvotor.Libs.JS_UserControl).BorderLine = System.Windows.Forms.ButtonBorderStyle.None
		Me.HC_ShiftSelect1.CFID = "ShiftID"
		CType(Me.HC_ShiftSelect1, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Top
		Me.HC_ShiftSelect1.Enable1 = "True"
		Me.HC_ShiftSelect1.Enable2 = "True"
		Me.HC_ShiftSelect1.Enable3 = "True"
		CType(Me.HC_ShiftSelect1, System.Windows.Forms.Control).Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.HC_ShiftSelect1.iAllow = CType(1, Byte)
		CType(Me.HC_ShiftSelect1, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 361)
		CType(Me.HC_ShiftSelect1, System.Windows.Forms.Control).Name = "HC_ShiftSelect1"
		Me.HC_ShiftSelect1.SessionID = "6AF43B0E-72ED-4F96-A3DD-5EF5072DE6DD"
		Me.HC_ShiftSelect1.ShiftID = ""
		CType(Me.HC_ShiftSelect1, System.Windows.Forms.Control).Size = New System.Drawing.Size(500, 75)
		Me.HC_ShiftSelect1.SQLFillter = ""
		CType(Me.HC_ShiftSelect1, System.Windows.Forms.Control).TabIndex = 5
		Me.HC_ShiftSelect1.Text1 = "Tất cả ca:"
		Me.HC_ShiftSelect1.Text2 = "Mã nhóm ký tự (*):"
		Me.HC_ShiftSelect1.Text3 = "Mã Ca làm việc:"
		Me.HC_ShiftSelect1.TextTitle = "Ca làm việc"
		CType(Me.HC_ShiftSelect1, Cyvotor.Libs.JS_UserControl).Value = CType(1, Byte)
		'
		'HR_EmployeeList1
		'
		CType(Me.HR_EmployeeList1, System.Windows.Forms.Control).BackColor = System.Drawing.Color.Transparent
		CType(Me.HR_EmployeeList1, Cyvotor.Libs.JS_UserControl).BorderColor = System.Drawing.Color.SteelBlue
		CType(Me.HR_EmployeeList1, Cyvotor.Libs.JS_UserControl).BorderLine = System.Windows.Forms.ButtonBorderStyle.None
		CType(Me.HR_EmployeeList1, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Top
		Me.HR_EmployeeList1.Enable1 = "True"
		Me.HR_EmployeeList1.Enable2 = "True"
		Me.HR_EmployeeList1.Enable3 = "True"
		CType(Me.HR_EmployeeList1, System.Windows.Forms.Control).Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		CType(Me.HR_EmployeeList1, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 286)
		CType(Me.HR_EmployeeList1, System.Windows.Forms.Control).Name = "HR_EmployeeList1"
		CType(Me.HR_EmployeeList1, System.Windows.Forms.Control).Size = New System.Drawing.Size(500, 75)
		CType(Me.HR_EmployeeList1, System.Windows.Forms.Control).TabIndex = 4
		Me.HR_EmployeeList1.Text1 = "Tất cả nhân viên"
		Me.HR_EmployeeList1.Text2 = "Mã nhóm ký tự (*):"
		Me.HR_EmployeeList1.Text3 = "Mã nhân viên:"
		Me.HR_EmployeeList1.TextTitle = "Nhân viên"
		CType(Me.HR_EmployeeList1, Cyvotor.Libs.JS_UserControl).Value = CType(1, Byte)
		'
		'AP_DepartmentSelect1
		'
		CType(Me.AP_DepartmentSelect1, System.Windows.Forms.Control).BackColor = System.Drawing.Color.Transparent
		CType(Me.AP_DepartmentSelect1, Cyvotor.Libs.JS_UserControl).BorderColor = System.Drawing.Color.SteelBlue
		CType(Me.AP_DepartmentSelect1, Cyvotor.Libs.JS_UserControl).BorderLine = System.Windows.Forms.ButtonBorderStyle.None
		CType(Me.AP_DepartmentSelect1, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Top
		Me.AP_DepartmentSelect1.Enable1 = "True"
		Me.AP_DepartmentSelect1.Enable2 = "True"
		Me.AP_DepartmentSelect1.Enable3 = "True"
		CType(Me.AP_DepartmentSelect1, System.Windows.Forms.Control).Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AP_DepartmentSelect1.iAllow = CType(1, Byte)
		CType(Me.AP_DepartmentSelect1, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 211)
		CType(Me.AP_DepartmentSelect1, System.Windows.Forms.Control).Name = "AP_DepartmentSelect1"
		Me.AP_DepartmentSelect1.SessionID = "6AF43B0E-72ED-4F96-A3DD-5EF5072DE6DD"
		CType(Me.AP_DepartmentSelect1, System.Windows.Forms.Control).Size = New System.Drawing.Size(500, 75)
		CType(Me.AP_DepartmentSelect1, System.Windows.Forms.Control).TabIndex = 3
		Me.AP_DepartmentSelect1.Text1 = "Tất cả Bộ phận"
		Me.AP_DepartmentSelect1.Text2 = "Mã nhóm ký tự (*):"
		Me.AP_DepartmentSelect1.Text3 = "Mã Bộ phận:"
		Me.AP_DepartmentSelect1.TextTitle = "Bộ phận"
		CType(Me.AP_DepartmentSelect1, Cyvotor.Libs.JS_UserControl).Value = CType(1, Byte)
		'
		'AP_BranchSelect1
		'
		CType(Me.AP_BranchSelect1, System.Windows.Forms.Control).BackColor = System.Drawing.Color.Transparent
		CType(Me.AP_BranchSelect1, Cyvotor.Libs.JS_UserControl).BorderColor = System.Drawing.Color.SteelBlue
		CType(Me.AP_BranchSelect1, Cyvotor.Libs.JS_UserControl).BorderLine = System.Windows.Forms.ButtonBorderStyle.None
		CType(Me.AP_BranchSelect1, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Top
		Me.AP_BranchSelect1.Enable1 = "True"
		Me.AP_BranchSelect1.Enable2 = "True"
		Me.AP_BranchSelect1.Enable3 = "True"
		CType(Me.AP_BranchSelect1, System.Windows.Forms.Control).Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AP_BranchSelect1.iAllow = CType(1, Byte)
		CType(Me.AP_BranchSelect1, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 136)
		CType(Me.AP_BranchSelect1, System.Windows.Forms.Control).Name = "AP_BranchSelect1"
		Me.AP_BranchSelect1.SessionID = "462A62F2-C9ED-48DF-8368-46CB7B73F4AB"
		CType(Me.AP_BranchSelect1, System.Windows.Forms.Control).Size = New System.Drawing.Size(500, 75)
		CType(Me.AP_BranchSelect1, System.Windows.Forms.Control).TabIndex = 2
		Me.AP_BranchSelect1.Text1 = "Tất cả chi nhánh"
		Me.AP_BranchSelect1.Text2 = "Mã nhóm ký tự (*):"
		Me.AP_BranchSelect1.Text3 = "Mã chi nhánh:"
		Me.AP_BranchSelect1.TextTitle = "Chi nhánh"
		CType(Me.AP_BranchSelect1, Cyvotor.Libs.JS_UserControl).Value = CType(1, Byte)
		'
		'AP_PeriodDate1
		'
		CType(Me.AP_PeriodDate1, System.Windows.Forms.Control).BackColor = System.Drawing.Color.Transparent
		CType(Me.AP_PeriodDate1, Cyvotor.Libs.JS_UserControl).BorderColor = System.Drawing.Color.SteelBlue
		CType(Me.AP_PeriodDate1, Cyvotor.Libs.JS_UserControl).BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
		Me.AP_PeriodDate1.Date1 = New Date(2012, 12, 6, 0, 0, 0, 0)
		Me.AP_PeriodDate1.Date1Enabled = False
		Me.AP_PeriodDate1.Date2 = New Date(2012, 12, 6, 0, 0, 0, 0)
		Me.AP_PeriodDate1.Date2Enabled = False
		CType(Me.AP_PeriodDate1, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Top
		CType(Me.AP_PeriodDate1, System.Windows.Forms.Control).Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AP_PeriodDate1.IsHRM = True
		Me.AP_PeriodDate1.IsRange = False
		CType(Me.AP_PeriodDate1, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 0)
		CType(Me.AP_PeriodDate1, System.Windows.Forms.Control).Name = "AP_PeriodDate1"
		Me.AP_PeriodDate1.PeriodEnabled = True
		Me.AP_PeriodDate1.PeriodTitle = "Kỳ Lương:"
		CType(Me.AP_PeriodDate1, System.Windows.Forms.Control).Size = New System.Drawing.Size(500, 36)
		CType(Me.AP_PeriodDate1, System.Windows.Forms.Control).TabIndex = 0
		CType(Me.AP_PeriodDate1, Cyvotor.Libs.JS_UserControl).Value = CType(0, Byte)
		'
		'optDetail
		'
		CType(Me.optDetail, System.Windows.Forms.Control).BackColor = System.Drawing.Color.Transparent
		CType(Me.optDetail, Cyvotor.Libs.JS_UserControl).BorderColor = System.Drawing.Color.Teal
		CType(Me.optDetail, Cyvotor.Libs.JS_UserControl).BorderLine = System.Windows.Forms.ButtonBorderStyle.None
		CType(Me.optDetail, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Top
		Me.optDetail.Enable1 = True
		Me.optDetail.Enable2 = True
		CType(Me.optDetail, System.Windows.Forms.Control).Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
		CType(Me.optDetail, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 36)
		CType(Me.optDetail, System.Windows.Forms.Control).Name = "optDetail"
		CType(Me.optDetail, System.Windows.Forms.Control).Size = New System.Drawing.Size(500, 50)
		CType(Me.optDetail, System.Windows.Forms.Control).TabIndex = 7
		Me.optDetail.Text1 = "Tổng hợp"
		Me.optDetail.Text2 = "Chi tiết"
		Me.optDetail.TextTitle = "Mẫu in"
		CType(Me.optDetail, Cyvotor.Libs.JS_UserControl).Value = CType(1, Byte)
		'
		'optFillter
		'
		CType(Me.optFillter, System.Windows.Forms.Control).BackColor = System.Drawing.Color.Transparent
		CType(Me.optFillter, Cyvotor.Libs.JS_UserControl).BorderColor = System.Drawing.Color.Teal
		CType(Me.optFillter, Cyvotor.Libs.JS_UserControl).BorderLine = System.Windows.Forms.ButtonBorderStyle.None
		CType(Me.optFillter, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Top
		Me.optFillter.Enable1 = True
		Me.optFillter.Enable2 = True
		Me.optFillter.Enable3 = True
		CType(Me.optFillter, System.Windows.Forms.Control).Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
		CType(Me.optFillter, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 86)
		CType(Me.optFillter, System.Windows.Forms.Control).Name = "optFillter"
		CType(Me.optFillter, System.Windows.Forms.Control).Size = New System.Drawing.Size(500, 50)
		CType(Me.optFillter, System.Windows.Forms.Control).TabIndex = 8
		Me.optFillter.Text1 = "Công có lương"
		Me.optFillter.Text2 = "Công không lương"
		Me.optFillter.Text3 = "Tất cả"
		Me.optFillter.TextTitle = "Tùy chọn in"
		CType(Me.optFillter, Cyvotor.Libs.JS_UserControl).Value = CType(1, Byte)
		'
		'HT_rptItemTime
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(619, 686)
		Me.Controls.Add(Me.Panel1)
		Me.KeyPreview = True
		Me.Name = "HT_rptItemTime"
		Me.Text = "Bảng chấm công thời gian"
		Me.Panel1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
	Friend WithEvents HR_EmployeeList1 As Cyvotor.ALL.HR_EmployeeList
	Friend WithEvents AP_PeriodDate1 As Cyvotor.ALL.AP_PeriodDate
	Friend WithEvents AP_DepartmentSelect1 As Cyvotor.ALL.AP_DepartmentSelect
	Friend WithEvents AP_BranchSelect1 As Cyvotor.ALL.AP_BranchSelect
	Friend WithEvents HC_ShiftSelect1 As Cyvotor.ALL.HC_ShiftSelect
	Friend WithEvents optFillter As Cyvotor.Libs.JS_Option3
	Friend WithEvents optDetail As Cyvotor.Libs.JS_Option2
End Class
