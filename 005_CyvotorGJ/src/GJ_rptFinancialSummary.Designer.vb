<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GJ_rptFinancialSummary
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GJ_rptFinancialSummary))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.JS_iData1 = New Cyvotor.Libs.JS_iData
        Me.AP_BranchSelect1 = New Cyvotor.ALL.AP_BranchSelect
        Me.AP_YearDate1 = New Cyvotor.ALL.AP_YearDate
        Me.AP_QuarterDate1 = New Cyvotor.ALL.AP_QuarterDate
        Me.JS_Option31 = New Cyvotor.Libs.JS_Option3
        Me.AP_Period1 = New Cyvotor.ALL.AP_Period
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Controls.Add(Me.JS_iData1)
        Me.Panel1.Controls.Add(Me.AP_BranchSelect1)
        Me.Panel1.Controls.Add(Me.AP_YearDate1)
        Me.Panel1.Controls.Add(Me.AP_QuarterDate1)
        Me.Panel1.Controls.Add(Me.AP_Period1)
        Me.Panel1.Controls.Add(Me.JS_Option31)
        Me.Panel1.Location = New System.Drawing.Point(181, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 607)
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
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = True
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 283)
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
        Me.JS_ActionBar1.TabIndex = 5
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
        Me.JS_iData1.Location = New System.Drawing.Point(0, 233)
        Me.JS_iData1.Name = "JS_iData1"
        Me.JS_iData1.Size = New System.Drawing.Size(500, 50)
        Me.JS_iData1.TabIndex = 4
        Me.JS_iData1.Text1 = "Quản trị"
        Me.JS_iData1.Text2 = "Tài chính"
        Me.JS_iData1.TextTitle = "Lớp dữ liệu"
        Me.JS_iData1.Value = 0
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
        Me.AP_BranchSelect1.Location = New System.Drawing.Point(0, 158)
        Me.AP_BranchSelect1.Name = "AP_BranchSelect1"
        Me.AP_BranchSelect1.SessionID = "3F73D908-F641-4A78-8EB2-CA880F94A9FE"
        Me.AP_BranchSelect1.Size = New System.Drawing.Size(500, 75)
        Me.AP_BranchSelect1.TabIndex = 3
        Me.AP_BranchSelect1.Text1 = "Tất cả chi nhánh"
        Me.AP_BranchSelect1.Text2 = "Mã nhóm ký tự (*):"
        Me.AP_BranchSelect1.Text3 = "Mã chi nhánh:"
        Me.AP_BranchSelect1.TextTitle = "Chi nhánh"
        Me.AP_BranchSelect1.Value = CType(1, Byte)
        '
        'AP_YearDate1
        '
        Me.AP_YearDate1.BackColor = System.Drawing.Color.Transparent
        Me.AP_YearDate1.BorderColor = System.Drawing.Color.SteelBlue
        Me.AP_YearDate1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.AP_YearDate1.Date1 = New Date(2013, 7, 17, 0, 0, 0, 0)
        Me.AP_YearDate1.Date1Enabled = False
        Me.AP_YearDate1.Date2 = New Date(2013, 7, 17, 0, 0, 0, 0)
        Me.AP_YearDate1.Date2Enabled = False
        Me.AP_YearDate1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_YearDate1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AP_YearDate1.IsHRM = False
        Me.AP_YearDate1.Location = New System.Drawing.Point(0, 122)
        Me.AP_YearDate1.Name = "AP_YearDate1"
        Me.AP_YearDate1.PeriodTitle = "Năm b.cáo:"
        Me.AP_YearDate1.Size = New System.Drawing.Size(500, 36)
        Me.AP_YearDate1.TabIndex = 2
        Me.AP_YearDate1.Value = CType(0, Byte)
        Me.AP_YearDate1.Visible = False
        '
        'AP_QuarterDate1
        '
        Me.AP_QuarterDate1.BackColor = System.Drawing.Color.Transparent
        Me.AP_QuarterDate1.BorderColor = System.Drawing.Color.SteelBlue
        Me.AP_QuarterDate1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.AP_QuarterDate1.Date1 = New Date(2013, 7, 17, 0, 0, 0, 0)
        Me.AP_QuarterDate1.Date1Enabled = False
        Me.AP_QuarterDate1.Date2 = New Date(2013, 7, 17, 0, 0, 0, 0)
        Me.AP_QuarterDate1.Date2Enabled = False
        Me.AP_QuarterDate1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_QuarterDate1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AP_QuarterDate1.IsHRM = False
        Me.AP_QuarterDate1.Location = New System.Drawing.Point(0, 86)
        Me.AP_QuarterDate1.Name = "AP_QuarterDate1"
        Me.AP_QuarterDate1.PeriodTitle = "Quý b.cáo:"
        Me.AP_QuarterDate1.Size = New System.Drawing.Size(500, 36)
        Me.AP_QuarterDate1.TabIndex = 6
        Me.AP_QuarterDate1.Value = CType(0, Byte)
        Me.AP_QuarterDate1.Visible = False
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
        Me.JS_Option31.Location = New System.Drawing.Point(0, 0)
        Me.JS_Option31.Name = "JS_Option31"
        Me.JS_Option31.Size = New System.Drawing.Size(500, 50)
        Me.JS_Option31.TabIndex = 0
        Me.JS_Option31.Text1 = "Báo cáo Tháng"
        Me.JS_Option31.Text2 = "Báo cáo Quý"
        Me.JS_Option31.Text3 = "Báo cáo Năm"
        Me.JS_Option31.TextTitle = "Tùy chọn in"
        Me.JS_Option31.Value = CType(1, Byte)
        '
        'AP_Period1
        '
        Me.AP_Period1.BackColor = System.Drawing.Color.Transparent
        Me.AP_Period1.BorderColor = System.Drawing.Color.SteelBlue
        Me.AP_Period1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.AP_Period1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_Period1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AP_Period1.IsHRM = False
        Me.AP_Period1.IsRange = False
        Me.AP_Period1.Location = New System.Drawing.Point(0, 50)
        Me.AP_Period1.Name = "AP_Period1"
        Me.AP_Period1.PeriodID1 = ""
        Me.AP_Period1.PeriodID2 = ""
        Me.AP_Period1.PeriodTitle1 = "Từ kỳ:"
        Me.AP_Period1.PeriodTitle2 = "Đến kỳ:"
        Me.AP_Period1.Size = New System.Drawing.Size(500, 36)
        Me.AP_Period1.TabIndex = 1
        Me.AP_Period1.Value = CType(0, Byte)
        '
        'GJ_rptFinancialSummary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(858, 627)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "GJ_rptFinancialSummary"
        Me.Text = "Financial Summary"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents AP_BranchSelect1 As Cyvotor.ALL.AP_BranchSelect
    Friend WithEvents JS_iData1 As Cyvotor.Libs.JS_iData
    Friend WithEvents AP_YearDate1 As Cyvotor.ALL.AP_YearDate
    Friend WithEvents AP_QuarterDate1 As Cyvotor.ALL.AP_QuarterDate
    Friend WithEvents JS_Option31 As Cyvotor.Libs.JS_Option3
    Friend WithEvents AP_Period1 As Cyvotor.ALL.AP_Period
End Class
