<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IV_rptColorSizeEnd
    Inherits Cyvotor.Libs.JS_Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate()
        Me.optGroup = New Cyvotor.Libs.JS_Option4()
        Me.optQty = New Cyvotor.Libs.JS_Option2Check()
        Me.AP_BranchSelect1 = New Cyvotor.ALL.AP_BranchSelect()
        Me.CF_StoreSelect1 = New Cyvotor.ALL.CF_StoreSelect()
        Me.CF_ItemGrpSelect1 = New Cyvotor.ALL.CF_ItemGrpSelect()
        Me.CF_ItemList1 = New Cyvotor.ALL.CF_ItemList()
        Me.CF_ColorList1 = New Cyvotor.ALL.CF_ColorList()
        Me.JS_iData1 = New Cyvotor.Libs.JS_iData()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.JS_ActionBar1, Me.JS_iData1, Me.CF_ColorList1, Me.CF_ItemList1, Me.CF_ItemGrpSelect1, Me.CF_StoreSelect1, Me.AP_BranchSelect1, Me.optQty, Me.optGroup, Me.AP_PeriodDate1})
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.Location = New System.Drawing.Point(59, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 612)
        '
        'AP_PeriodDate1
        '
        Me.AP_PeriodDate1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_PeriodDate1.BackColor = System.Drawing.Color.Transparent
        Me.AP_PeriodDate1.Name = "AP_PeriodDate1"
        Me.AP_PeriodDate1.Size = New System.Drawing.Size(500, 36)
        Me.AP_PeriodDate1.TabIndex = 0
        Me.AP_PeriodDate1.PeriodTitle = "Kỳ kế toán:"
        Me.AP_PeriodDate1.Date1Enabled = True
        Me.AP_PeriodDate1.Date2Enabled = True
        '
        'optGroup
        '
        Me.optGroup.Dock = System.Windows.Forms.DockStyle.Top
        Me.optGroup.BackColor = System.Drawing.Color.Transparent
        Me.optGroup.Name = "optGroup"
        Me.optGroup.Size = New System.Drawing.Size(500, 75)
        Me.optGroup.TabIndex = 1
        Me.optGroup.TextTitle = "Nhóm dữ liệu theo"
        Me.optGroup.Text1 = "Nhóm hàng"
        Me.optGroup.Text2 = "Tài khoản"
        Me.optGroup.Text3 = "Kho hàng"
        Me.optGroup.Text4 = "Chi tiết"
        '
        'optQty
        '
        Me.optQty.Dock = System.Windows.Forms.DockStyle.Top
        Me.optQty.BackColor = System.Drawing.Color.Transparent
        Me.optQty.Name = "optQty"
        Me.optQty.Size = New System.Drawing.Size(500, 50)
        Me.optQty.TabIndex = 2
        Me.optQty.TextTitle = "Tùy chọn in"
        Me.optQty.Text1 = "In 1 ĐVT"
        Me.optQty.Text2 = "In 2 ĐVT"
        Me.optQty.TextChk = "Chỉ in số lượng"
        Me.optQty.Value = CType(1, Byte)
        '
        'AP_BranchSelect1
        '
        Me.AP_BranchSelect1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_BranchSelect1.BackColor = System.Drawing.Color.Transparent
        Me.AP_BranchSelect1.Name = "AP_BranchSelect1"
        Me.AP_BranchSelect1.Size = New System.Drawing.Size(500, 75)
        Me.AP_BranchSelect1.TabIndex = 3
        Me.AP_BranchSelect1.TextTitle = "Chi nhánh"
        Me.AP_BranchSelect1.Text1 = "Tất cả chi nhánh"
        Me.AP_BranchSelect1.Text2 = "Mã nhóm ký tự (*):"
        Me.AP_BranchSelect1.Text3 = "Mã chi nhánh:"
        Me.AP_BranchSelect1.Value = CType(1, Byte)
        '
        'CF_StoreSelect1
        '
        Me.CF_StoreSelect1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CF_StoreSelect1.BackColor = System.Drawing.Color.Transparent
        Me.CF_StoreSelect1.Name = "CF_StoreSelect1"
        Me.CF_StoreSelect1.Size = New System.Drawing.Size(500, 75)
        Me.CF_StoreSelect1.TabIndex = 4
        Me.CF_StoreSelect1.CFID = "StoreID"
        Me.CF_StoreSelect1.TextTitle = "Kho hàng"
        Me.CF_StoreSelect1.Text1 = "Tất cả kho:"
        Me.CF_StoreSelect1.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_StoreSelect1.Text3 = "Mã kho hàng:"
        Me.CF_StoreSelect1.Value = CType(1, Byte)
        '
        'CF_ItemGrpSelect1
        '
        Me.CF_ItemGrpSelect1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CF_ItemGrpSelect1.BackColor = System.Drawing.Color.Transparent
        Me.CF_ItemGrpSelect1.Name = "CF_ItemGrpSelect1"
        Me.CF_ItemGrpSelect1.Size = New System.Drawing.Size(500, 75)
        Me.CF_ItemGrpSelect1.TabIndex = 5
        Me.CF_ItemGrpSelect1.CFID = "ItemGrpID"
        Me.CF_ItemGrpSelect1.TextTitle = "Nhóm hàng"
        Me.CF_ItemGrpSelect1.Text1 = "Tất cả Nhóm hàng:"
        Me.CF_ItemGrpSelect1.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_ItemGrpSelect1.Text3 = "Mã Nhóm hàng:"
        Me.CF_ItemGrpSelect1.Value = CType(1, Byte)
        '
        'CF_ItemList1
        '
        Me.CF_ItemList1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CF_ItemList1.BackColor = System.Drawing.Color.Transparent
        Me.CF_ItemList1.Name = "CF_ItemList1"
        Me.CF_ItemList1.Size = New System.Drawing.Size(500, 75)
        Me.CF_ItemList1.TabIndex = 6
        Me.CF_ItemList1.TextTitle = "Mặt hàng"
        Me.CF_ItemList1.Text1 = "Tất cả Mặt hàng"
        Me.CF_ItemList1.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_ItemList1.Text3 = "Mã Mặt hàng:"
        Me.CF_ItemList1.Value = CType(1, Byte)
        '
        'CF_ColorList1
        '
        Me.CF_ColorList1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CF_ColorList1.BackColor = System.Drawing.Color.Transparent
        Me.CF_ColorList1.Name = "CF_ColorList1"
        Me.CF_ColorList1.Size = New System.Drawing.Size(500, 75)
        Me.CF_ColorList1.TabIndex = 7
        Me.CF_ColorList1.TextTitle = "Mã Màu"
        Me.CF_ColorList1.Text1 = "Tất cả màu"
        Me.CF_ColorList1.Text3 = "Mã màu:"
        Me.CF_ColorList1.Value = CType(1, Byte)
        '
        'JS_iData1
        '
        Me.JS_iData1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_iData1.BackColor = System.Drawing.Color.Transparent
        Me.JS_iData1.Name = "JS_iData1"
        Me.JS_iData1.Size = New System.Drawing.Size(500, 50)
        Me.JS_iData1.TabIndex = 8
        Me.JS_iData1.TextTitle = "Lớp dữ liệu"
        Me.JS_iData1.Text1 = "Quản trị"
        Me.JS_iData1.Text2 = "Tài chính"
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBar1.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Size = New System.Drawing.Size(500, 26)
        Me.JS_ActionBar1.TabIndex = 9
        Me.JS_ActionBar1.IsPrintBar = True
        Me.JS_ActionBar1.PrintVisible = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.CloseVisible = True
        Me.JS_ActionBar1.CloseText = "Đó&ng"
        '
        'IV_rptColorSizeEnd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 632)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "IV_rptColorSizeEnd"
        Me.Text = "Báo cáo nhập xuất tồn size, màu"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents AP_PeriodDate1 As Cyvotor.ALL.AP_PeriodDate
    Friend WithEvents optGroup As Cyvotor.Libs.JS_Option4
    Friend WithEvents optQty As Cyvotor.Libs.JS_Option2Check
    Friend WithEvents AP_BranchSelect1 As Cyvotor.ALL.AP_BranchSelect
    Friend WithEvents CF_StoreSelect1 As Cyvotor.ALL.CF_StoreSelect
    Friend WithEvents CF_ItemGrpSelect1 As Cyvotor.ALL.CF_ItemGrpSelect
    Friend WithEvents CF_ItemList1 As Cyvotor.ALL.CF_ItemList
    Friend WithEvents CF_ColorList1 As Cyvotor.ALL.CF_ColorList
    Friend WithEvents JS_iData1 As Cyvotor.Libs.JS_iData
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
End Class
