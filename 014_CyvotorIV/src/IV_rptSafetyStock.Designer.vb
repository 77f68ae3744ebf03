<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IV_rptSafetyStock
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IV_rptSafetyStock))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.JS_iData1 = New Cyvotor.Libs.JS_iData()
        Me.CF_ItemList1 = New Cyvotor.ALL.CF_ItemList()
        Me.CF_ItemGrpSelect1 = New Cyvotor.ALL.CF_ItemGrpSelect()
        Me.CF_StoreSelect1 = New Cyvotor.ALL.CF_StoreSelect()
        Me.CF_AccountSelect1 = New Cyvotor.ALL.CF_AccountSelect()
        Me.AP_BranchSelect1 = New Cyvotor.ALL.AP_BranchSelect()
        Me.optStore = New Cyvotor.Libs.JS_Option2()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.optItem = New Cyvotor.Libs.JS_Option2()
        Me.optValue = New Cyvotor.Libs.JS_Option2()
        Me.optOption = New Cyvotor.Libs.JS_Option4()
        Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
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
        Me.Panel1.Controls.Add(Me.optStore)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.optOption)
        Me.Panel1.Controls.Add(Me.AP_PeriodDate1)
        Me.Panel1.Location = New System.Drawing.Point(178, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(530, 727)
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
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 638)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = True
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.Size = New System.Drawing.Size(530, 26)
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
        Me.JS_iData1.Location = New System.Drawing.Point(0, 588)
        Me.JS_iData1.Name = "JS_iData1"
        Me.JS_iData1.Size = New System.Drawing.Size(530, 50)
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
        Me.CF_ItemList1.Location = New System.Drawing.Point(0, 513)
        Me.CF_ItemList1.Name = "CF_ItemList1"
        Me.CF_ItemList1.Size = New System.Drawing.Size(530, 75)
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
        Me.CF_ItemGrpSelect1.Location = New System.Drawing.Point(0, 438)
        Me.CF_ItemGrpSelect1.Name = "CF_ItemGrpSelect1"
        Me.CF_ItemGrpSelect1.SessionID = "06A92A43-0C40-482B-8F26-AD743D6A0601"
        Me.CF_ItemGrpSelect1.Size = New System.Drawing.Size(530, 75)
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
        Me.CF_StoreSelect1.Location = New System.Drawing.Point(0, 363)
        Me.CF_StoreSelect1.Name = "CF_StoreSelect1"
        Me.CF_StoreSelect1.SessionID = "06A92A43-0C40-482B-8F26-AD743D6A0601"
        Me.CF_StoreSelect1.Size = New System.Drawing.Size(530, 75)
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
        Me.CF_AccountSelect1.Location = New System.Drawing.Point(0, 288)
        Me.CF_AccountSelect1.Name = "CF_AccountSelect1"
        Me.CF_AccountSelect1.SessionID = "06A92A43-0C40-482B-8F26-AD743D6A0601"
        Me.CF_AccountSelect1.Size = New System.Drawing.Size(530, 75)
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
        Me.AP_BranchSelect1.Location = New System.Drawing.Point(0, 213)
        Me.AP_BranchSelect1.Name = "AP_BranchSelect1"
        Me.AP_BranchSelect1.SessionID = "4C78364B-42FF-4F00-BA5D-8B25A231426A"
        Me.AP_BranchSelect1.Size = New System.Drawing.Size(530, 75)
        Me.AP_BranchSelect1.TabIndex = 4
        Me.AP_BranchSelect1.Text1 = "Tất cả chi nhánh"
        Me.AP_BranchSelect1.Text2 = "Mã nhóm ký tự (*):"
        Me.AP_BranchSelect1.Text3 = "Mã chi nhánh:"
        Me.AP_BranchSelect1.TextTitle = "Chi nhánh"
        Me.AP_BranchSelect1.Value = CType(1, Byte)
        '
        'optStore
        '
        Me.optStore.BackColor = System.Drawing.Color.Transparent
        Me.optStore.BorderColor = System.Drawing.Color.Teal
        Me.optStore.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.optStore.Dock = System.Windows.Forms.DockStyle.Top
        Me.optStore.Enable1 = True
        Me.optStore.Enable2 = True
        Me.optStore.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.optStore.Location = New System.Drawing.Point(0, 163)
        Me.optStore.Name = "optStore"
        Me.optStore.Size = New System.Drawing.Size(530, 50)
        Me.optStore.TabIndex = 3
        Me.optStore.Text1 = "Tổng tất cả các kho đã chọn"
        Me.optStore.Text2 = "Chi tiết theo từng kho"
        Me.optStore.TextTitle = "Hạn mức tính theo"
        Me.optStore.Value = CType(1, Byte)
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.optItem)
        Me.Panel2.Controls.Add(Me.optValue)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 111)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(530, 52)
        Me.Panel2.TabIndex = 2
        '
        'optItem
        '
        Me.optItem.BackColor = System.Drawing.Color.Transparent
        Me.optItem.BorderColor = System.Drawing.Color.Teal
        Me.optItem.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.optItem.Dock = System.Windows.Forms.DockStyle.Top
        Me.optItem.Enable1 = True
        Me.optItem.Enable2 = True
        Me.optItem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.optItem.Location = New System.Drawing.Point(237, 0)
        Me.optItem.Name = "optItem"
        Me.optItem.Size = New System.Drawing.Size(293, 50)
        Me.optItem.TabIndex = 1
        Me.optItem.Text1 = "Chi tiết Mặt hàng"
        Me.optItem.Text2 = "Tổng hợp Nhóm hàng"
        Me.optItem.TextTitle = "Hạn mức thiết lập theo:"
        Me.optItem.Value = CType(1, Byte)
        '
        'optValue
        '
        Me.optValue.BackColor = System.Drawing.Color.Transparent
        Me.optValue.BorderColor = System.Drawing.Color.Teal
        Me.optValue.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.optValue.Dock = System.Windows.Forms.DockStyle.Left
        Me.optValue.Enable1 = True
        Me.optValue.Enable2 = True
        Me.optValue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.optValue.Location = New System.Drawing.Point(0, 0)
        Me.optValue.Name = "optValue"
        Me.optValue.Size = New System.Drawing.Size(237, 50)
        Me.optValue.TabIndex = 0
        Me.optValue.Text1 = "Số lượng"
        Me.optValue.Text2 = "Giá trị"
        Me.optValue.TextTitle = "Giá trị tính hạn mức"
        Me.optValue.Value = CType(1, Byte)
        '
        'optOption
        '
        Me.optOption.BackColor = System.Drawing.Color.Transparent
        Me.optOption.BorderColor = System.Drawing.Color.Teal
        Me.optOption.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.optOption.Dock = System.Windows.Forms.DockStyle.Top
        Me.optOption.Enable1 = True
        Me.optOption.Enable2 = True
        Me.optOption.Enable3 = True
        Me.optOption.Enable4 = True
        Me.optOption.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.optOption.Location = New System.Drawing.Point(0, 36)
        Me.optOption.Name = "optOption"
        Me.optOption.Size = New System.Drawing.Size(530, 75)
        Me.optOption.TabIndex = 1
        Me.optOption.Text1 = "Dưới hạn mức tồn kho tối thiểu"
        Me.optOption.Text2 = "Vượt hạn mức tồn kho tối đa"
        Me.optOption.Text3 = "Trong ngưỡng an toàn"
        Me.optOption.Text4 = "Ngoài ngưỡng an toàn"
        Me.optOption.TextTitle = "Tùy chọn in"
        Me.optOption.Value = CType(1, Byte)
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
        Me.AP_PeriodDate1.Size = New System.Drawing.Size(530, 36)
        Me.AP_PeriodDate1.TabIndex = 0
        Me.AP_PeriodDate1.Value = CType(0, Byte)
        '
        'IV_rptSafetyStock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(856, 741)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "IV_rptSafetyStock"
        Me.Text = "Báo cáo tồn kho an toàn"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents JS_iData1 As Cyvotor.Libs.JS_iData
    Friend WithEvents CF_ItemList1 As Cyvotor.ALL.CF_ItemList
    Friend WithEvents CF_ItemGrpSelect1 As Cyvotor.ALL.CF_ItemGrpSelect
    Friend WithEvents CF_StoreSelect1 As Cyvotor.ALL.CF_StoreSelect
    Friend WithEvents CF_AccountSelect1 As Cyvotor.ALL.CF_AccountSelect
    Friend WithEvents AP_BranchSelect1 As Cyvotor.ALL.AP_BranchSelect
    Friend WithEvents AP_PeriodDate1 As Cyvotor.ALL.AP_PeriodDate
    Friend WithEvents optOption As Cyvotor.Libs.JS_Option4
    Friend WithEvents optStore As Cyvotor.Libs.JS_Option2
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents optItem As Cyvotor.Libs.JS_Option2
    Friend WithEvents optValue As Cyvotor.Libs.JS_Option2
End Class
