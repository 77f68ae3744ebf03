<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SI_rptMasterPlanDetail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SI_rptMasterPlanDetail))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.AP_ListSO1 = New Cyvotor.ALL.AP_ListSO()
        Me.CF_ObjectList1 = New Cyvotor.ALL.CF_ObjectList()
        Me.CF_CusObjectList = New Cyvotor.ALL.CF_ObjectList()
        Me.AP_BranchSelect1 = New Cyvotor.ALL.AP_BranchSelect()
        Me.optOption = New Cyvotor.Libs.JS_Option2()
        Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Controls.Add(Me.AP_ListSO1)
        Me.Panel1.Controls.Add(Me.CF_ObjectList1)
        Me.Panel1.Controls.Add(Me.CF_CusObjectList)
        Me.Panel1.Controls.Add(Me.AP_BranchSelect1)
        Me.Panel1.Controls.Add(Me.optOption)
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
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 359)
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
        Me.JS_ActionBar1.TabIndex = 6
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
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
        Me.AP_ListSO1.Location = New System.Drawing.Point(0, 311)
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
        Me.CF_ObjectList1.Location = New System.Drawing.Point(0, 236)
        Me.CF_ObjectList1.Name = "CF_ObjectList1"
        Me.CF_ObjectList1.Size = New System.Drawing.Size(500, 75)
        Me.CF_ObjectList1.TabIndex = 4
        Me.CF_ObjectList1.Text1 = "Tất cả"
        Me.CF_ObjectList1.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_ObjectList1.Text3 = "Mã đối tượng:"
        Me.CF_ObjectList1.TextTitle = "Đối tượng thực hiện"
        Me.CF_ObjectList1.Value = CType(1, Byte)
        '
        'CF_CusObjectList
        '
        Me.CF_CusObjectList.BackColor = System.Drawing.Color.Transparent
        Me.CF_CusObjectList.BorderColor = System.Drawing.Color.SteelBlue
        Me.CF_CusObjectList.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.CF_CusObjectList.Dock = System.Windows.Forms.DockStyle.Top
        Me.CF_CusObjectList.Enable1 = "True"
        Me.CF_CusObjectList.Enable2 = "True"
        Me.CF_CusObjectList.Enable3 = "True"
        Me.CF_CusObjectList.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_CusObjectList.Location = New System.Drawing.Point(0, 161)
        Me.CF_CusObjectList.Name = "CF_CusObjectList"
        Me.CF_CusObjectList.Size = New System.Drawing.Size(500, 75)
        Me.CF_CusObjectList.TabIndex = 3
        Me.CF_CusObjectList.Text1 = "Tất cả Khách hàng"
        Me.CF_CusObjectList.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_CusObjectList.Text3 = "Mã Khách hàng:"
        Me.CF_CusObjectList.TextTitle = "Khách hàng"
        Me.CF_CusObjectList.Value = CType(1, Byte)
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
        Me.AP_BranchSelect1.Location = New System.Drawing.Point(0, 86)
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
        'optOption
        '
        Me.optOption.BackColor = System.Drawing.Color.Transparent
        Me.optOption.BorderColor = System.Drawing.Color.Teal
        Me.optOption.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.optOption.Dock = System.Windows.Forms.DockStyle.Top
        Me.optOption.Enable1 = True
        Me.optOption.Enable2 = True
        Me.optOption.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.optOption.Location = New System.Drawing.Point(0, 36)
        Me.optOption.Name = "optOption"
        Me.optOption.Size = New System.Drawing.Size(500, 50)
        Me.optOption.TabIndex = 1
        Me.optOption.Text1 = "Đơn hàng chưa đóng"
        Me.optOption.Text2 = "Tất cả đơn hàng trong kỳ"
        Me.optOption.TextTitle = "Tùy chọn in"
        Me.optOption.Value = CType(1, Byte)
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
        Me.AP_PeriodDate1.Enabled = False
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
        'SI_rptMasterPlanDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 728)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "SI_rptMasterPlanDetail"
        Me.Text = "Tình trạng Kế hoạch triển khai SO"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_ActionBar1 As Libs.JS_ActionBar
    Friend WithEvents AP_PeriodDate1 As ALL.AP_PeriodDate
    Friend WithEvents AP_BranchSelect1 As ALL.AP_BranchSelect
    Friend WithEvents CF_CusObjectList As ALL.CF_ObjectList
    Friend WithEvents optOption As Libs.JS_Option2
    Friend WithEvents AP_ListSO1 As ALL.AP_ListSO
    Friend WithEvents CF_ObjectList1 As ALL.CF_ObjectList
End Class
