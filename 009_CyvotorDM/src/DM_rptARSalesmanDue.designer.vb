<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DM_rptARSalesmanDue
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DM_rptARSalesmanDue))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.JS_iData1 = New Cyvotor.Libs.JS_iData()
        Me.CF_ObjectList2 = New Cyvotor.ALL.CF_ObjectList()
        Me.CF_ObjectList1 = New Cyvotor.ALL.CF_ObjectList()
        Me.CF_AccountSelect1 = New Cyvotor.ALL.CF_AccountSelect()
        Me.AP_BranchSelect1 = New Cyvotor.ALL.AP_BranchSelect()
        Me.JS_Option31 = New Cyvotor.Libs.JS_Option3()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.nudiDay = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate()
        Me.Panel1.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudiDay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Controls.Add(Me.JS_iData1)
        Me.Panel1.Controls.Add(Me.CF_ObjectList2)
        Me.Panel1.Controls.Add(Me.CF_ObjectList1)
        Me.Panel1.Controls.Add(Me.CF_AccountSelect1)
        Me.Panel1.Controls.Add(Me.AP_BranchSelect1)
        Me.Panel1.Controls.Add(Me.JS_Option31)
        Me.Panel1.Controls.Add(Me.JS_Panel1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.AP_PeriodDate1)
        Me.Panel1.Location = New System.Drawing.Point(59, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 559)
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
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Left
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Right
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = True
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 477)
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
        Me.JS_ActionBar1.TabIndex = 8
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
        Me.JS_iData1.Location = New System.Drawing.Point(0, 427)
        Me.JS_iData1.Name = "JS_iData1"
        Me.JS_iData1.Size = New System.Drawing.Size(500, 50)
        Me.JS_iData1.TabIndex = 7
        Me.JS_iData1.Text1 = "Quản trị"
        Me.JS_iData1.Text2 = "Tài chính"
        Me.JS_iData1.TextTitle = "Lớp dữ liệu"
        Me.JS_iData1.Value = 0
        '
        'CF_ObjectList2
        '
        Me.CF_ObjectList2.BackColor = System.Drawing.Color.Transparent
        Me.CF_ObjectList2.BorderColor = System.Drawing.Color.SteelBlue
        Me.CF_ObjectList2.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.CF_ObjectList2.Dock = System.Windows.Forms.DockStyle.Top
        Me.CF_ObjectList2.Enable1 = "True"
        Me.CF_ObjectList2.Enable2 = "True"
        Me.CF_ObjectList2.Enable3 = "True"
        Me.CF_ObjectList2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_ObjectList2.Location = New System.Drawing.Point(0, 352)
        Me.CF_ObjectList2.Name = "CF_ObjectList2"
        Me.CF_ObjectList2.Size = New System.Drawing.Size(500, 75)
        Me.CF_ObjectList2.TabIndex = 6
        Me.CF_ObjectList2.Text1 = "Tất cả nhân viên"
        Me.CF_ObjectList2.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_ObjectList2.Text3 = "Mã nhân viên:"
        Me.CF_ObjectList2.TextTitle = "Nhân viên"
        Me.CF_ObjectList2.Value = CType(1, Byte)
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
        Me.CF_ObjectList1.Location = New System.Drawing.Point(0, 277)
        Me.CF_ObjectList1.Name = "CF_ObjectList1"
        Me.CF_ObjectList1.Size = New System.Drawing.Size(500, 75)
        Me.CF_ObjectList1.TabIndex = 5
        Me.CF_ObjectList1.Text1 = "Tất cả khách hàng"
        Me.CF_ObjectList1.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_ObjectList1.Text3 = "Khách hàng"
        Me.CF_ObjectList1.TextTitle = "Khách hàng"
        Me.CF_ObjectList1.Value = CType(1, Byte)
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
        Me.CF_AccountSelect1.Location = New System.Drawing.Point(0, 202)
        Me.CF_AccountSelect1.Name = "CF_AccountSelect1"
        Me.CF_AccountSelect1.SessionID = "C1E3D0A0-61BC-435F-94C4-3E8B93E10212"
        Me.CF_AccountSelect1.Size = New System.Drawing.Size(500, 75)
        Me.CF_AccountSelect1.SQLFillter = ""
        Me.CF_AccountSelect1.TabIndex = 4
        Me.CF_AccountSelect1.Text1 = "Tất cả tài khoản:"
        Me.CF_AccountSelect1.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_AccountSelect1.Text3 = "Mã tài khoản:"
        Me.CF_AccountSelect1.TextTitle = "Tài khoản công nợ"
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
        Me.AP_BranchSelect1.Location = New System.Drawing.Point(0, 127)
        Me.AP_BranchSelect1.Name = "AP_BranchSelect1"
        Me.AP_BranchSelect1.SessionID = "3755B9A0-A8ED-4E71-985A-9FFBF72C5A63"
        Me.AP_BranchSelect1.Size = New System.Drawing.Size(500, 75)
        Me.AP_BranchSelect1.TabIndex = 3
        Me.AP_BranchSelect1.Text1 = "Tất cả chi nhánh"
        Me.AP_BranchSelect1.Text2 = "Mã nhóm ký tự (*):"
        Me.AP_BranchSelect1.Text3 = "Mã chi nhánh:"
        Me.AP_BranchSelect1.TextTitle = "Chi nhánh"
        Me.AP_BranchSelect1.Value = CType(1, Byte)
        '
        'JS_Option31
        '
        Me.JS_Option31.BackColor = System.Drawing.Color.Transparent
        Me.JS_Option31.BorderColor = System.Drawing.Color.Teal
        Me.JS_Option31.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.JS_Option31.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Option31.Enable1 = True
        Me.JS_Option31.Enable2 = True
        Me.JS_Option31.Enable3 = True
        Me.JS_Option31.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_Option31.Location = New System.Drawing.Point(0, 77)
        Me.JS_Option31.Name = "JS_Option31"
        Me.JS_Option31.Size = New System.Drawing.Size(500, 50)
        Me.JS_Option31.TabIndex = 2
        Me.JS_Option31.Text1 = "Ngày PS chứng từ công nợ"
        Me.JS_Option31.Text2 = "Ngày hóa đơn"
        Me.JS_Option31.Text3 = "Ngày nhận nợ"
        Me.JS_Option31.TextTitle = "Tùy chọn ngày tính quá hạn"
        Me.JS_Option31.Value = CType(1, Byte)
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.nudiDay)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 41)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(500, 36)
        Me.JS_Panel1.TabIndex = 1
        Me.JS_Panel1.Value = 0
        '
        'nudiDay
        '
        Me.nudiDay.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiDay.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiDay.FocusColor = System.Drawing.Color.Yellow
        Me.nudiDay.Location = New System.Drawing.Point(237, 8)
        Me.nudiDay.LockedEdit = False
        Me.nudiDay.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.nudiDay.Minimum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.nudiDay.Name = "nudiDay"
        Me.nudiDay.Size = New System.Drawing.Size(63, 20)
        Me.nudiDay.TabIndex = 1
        Me.nudiDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiDay.ThousandsSeparator = True
        Me.nudiDay.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(12, 8)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(222, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Nhóm số ngày quá hạn theo chu kỳ (ngày):"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(500, 5)
        Me.Label1.TabIndex = 8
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
        'DM_rptARSalesmanDue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 579)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "DM_rptARSalesmanDue"
        Me.Text = "Tổng hợp công nợ phải thu theo NV"
        Me.Panel1.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.nudiDay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_ActionBar1 As Libs.JS_ActionBar
    Friend WithEvents AP_PeriodDate1 As ALL.AP_PeriodDate
    Friend WithEvents AP_BranchSelect1 As ALL.AP_BranchSelect
    Friend WithEvents CF_AccountSelect1 As ALL.CF_AccountSelect
    Friend WithEvents JS_iData1 As Libs.JS_iData
    Friend WithEvents CF_ObjectList1 As ALL.CF_ObjectList
    Friend WithEvents JS_Option31 As Libs.JS_Option3
    Friend WithEvents JS_Panel1 As Libs.JS_Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents JS_Label1 As Libs.JS_Label
    Friend WithEvents nudiDay As Libs.JS_NumericUpDown
    Friend WithEvents CF_ObjectList2 As ALL.CF_ObjectList
End Class
