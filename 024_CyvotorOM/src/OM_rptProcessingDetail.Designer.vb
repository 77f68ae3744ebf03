<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OM_rptProcessingDetail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OM_rptProcessingDetail))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.JS_iData1 = New Cyvotor.Libs.JS_iData
        Me.CF_ItemList1 = New Cyvotor.ALL.CF_ItemList
        Me.CF_ItemGrpSelect1 = New Cyvotor.ALL.CF_ItemGrpSelect
        Me.CF_ObjectList1 = New Cyvotor.ALL.CF_ObjectList
        Me.AP_BranchSelect1 = New Cyvotor.ALL.AP_BranchSelect
        Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate
        Me.optDetail = New Cyvotor.Libs.JS_Option4
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Controls.Add(Me.JS_iData1)
        Me.Panel1.Controls.Add(Me.CF_ItemList1)
        Me.Panel1.Controls.Add(Me.CF_ItemGrpSelect1)
        Me.Panel1.Controls.Add(Me.CF_ObjectList1)
        Me.Panel1.Controls.Add(Me.AP_BranchSelect1)
        Me.Panel1.Controls.Add(Me.optDetail)
        Me.Panel1.Controls.Add(Me.AP_PeriodDate1)
        Me.Panel1.Location = New System.Drawing.Point(59, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 708)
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
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 461)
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
        'JS_iData1
        '
        Me.JS_iData1.BackColor = System.Drawing.Color.Transparent
        Me.JS_iData1.BorderColor = System.Drawing.Color.Teal
        Me.JS_iData1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.JS_iData1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_iData1.Enable1 = "True"
        Me.JS_iData1.Enable2 = "True"
        Me.JS_iData1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_iData1.Location = New System.Drawing.Point(0, 411)
        Me.JS_iData1.Name = "JS_iData1"
        Me.JS_iData1.Size = New System.Drawing.Size(500, 50)
        Me.JS_iData1.TabIndex = 6
        Me.JS_iData1.Text1 = "Quản trị"
        Me.JS_iData1.Text2 = "Tài chính"
        Me.JS_iData1.TextTitle = "Lớp dữ liệu"
        Me.JS_iData1.Value = 1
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
        Me.CF_ItemList1.Location = New System.Drawing.Point(0, 336)
        Me.CF_ItemList1.Name = "CF_ItemList1"
        Me.CF_ItemList1.Size = New System.Drawing.Size(500, 75)
        Me.CF_ItemList1.TabIndex = 5
        Me.CF_ItemList1.Text1 = "Tất cả"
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
        Me.CF_ItemGrpSelect1.Location = New System.Drawing.Point(0, 261)
        Me.CF_ItemGrpSelect1.Name = "CF_ItemGrpSelect1"
        Me.CF_ItemGrpSelect1.SessionID = "5A765B1A-CE35-4092-A936-86C0AC0A8284"
        Me.CF_ItemGrpSelect1.Size = New System.Drawing.Size(500, 75)
        Me.CF_ItemGrpSelect1.SQLFillter = ""
        Me.CF_ItemGrpSelect1.TabIndex = 4
        Me.CF_ItemGrpSelect1.Text1 = "Tất cả"
        Me.CF_ItemGrpSelect1.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_ItemGrpSelect1.Text3 = "Mã nhóm Mặt hàng:"
        Me.CF_ItemGrpSelect1.TextTitle = "Nhóm Mặt hàng"
        Me.CF_ItemGrpSelect1.Value = CType(1, Byte)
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
        Me.CF_ObjectList1.Location = New System.Drawing.Point(0, 186)
        Me.CF_ObjectList1.Name = "CF_ObjectList1"
        Me.CF_ObjectList1.Size = New System.Drawing.Size(500, 75)
        Me.CF_ObjectList1.TabIndex = 3
        Me.CF_ObjectList1.Text1 = "Tất cả đối tượng"
        Me.CF_ObjectList1.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_ObjectList1.Text3 = "Mã đối tượng:"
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
        Me.AP_BranchSelect1.Location = New System.Drawing.Point(0, 111)
        Me.AP_BranchSelect1.Name = "AP_BranchSelect1"
        Me.AP_BranchSelect1.SessionID = "1B122CFE-3659-4215-B26C-20D5D1AE0F10"
        Me.AP_BranchSelect1.Size = New System.Drawing.Size(500, 75)
        Me.AP_BranchSelect1.TabIndex = 2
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
        'optDetail
        '
        Me.optDetail.BackColor = System.Drawing.Color.Transparent
        Me.optDetail.BorderColor = System.Drawing.Color.Teal
        Me.optDetail.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.optDetail.Dock = System.Windows.Forms.DockStyle.Top
        Me.optDetail.Enable1 = True
        Me.optDetail.Enable2 = False
        Me.optDetail.Enable3 = True
        Me.optDetail.Enable4 = False
        Me.optDetail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.optDetail.Location = New System.Drawing.Point(0, 36)
        Me.optDetail.Name = "optDetail"
        Me.optDetail.Size = New System.Drawing.Size(500, 75)
        Me.optDetail.TabIndex = 1
        Me.optDetail.Text1 = "Lệnh gia công"
        Me.optDetail.Text2 = "Đơn hàng"
        Me.optDetail.Text3 = "Đối tượng GC"
        Me.optDetail.Text4 = "Đơn hàng - Lệnh GC"
        Me.optDetail.TextTitle = "In nhóm theo:"
        Me.optDetail.Value = CType(1, Byte)
        '
        'OM_rptProcessingDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 728)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "OM_rptProcessingDetail"
        Me.Text = "Processing Detail"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents AP_PeriodDate1 As Cyvotor.ALL.AP_PeriodDate
    Friend WithEvents AP_BranchSelect1 As Cyvotor.ALL.AP_BranchSelect
    Friend WithEvents CF_ObjectList1 As Cyvotor.ALL.CF_ObjectList
    Friend WithEvents CF_ItemList1 As Cyvotor.ALL.CF_ItemList
    Friend WithEvents CF_ItemGrpSelect1 As Cyvotor.ALL.CF_ItemGrpSelect
    Friend WithEvents JS_iData1 As Cyvotor.Libs.JS_iData
    Friend WithEvents optDetail As Cyvotor.Libs.JS_Option4

End Class
