<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HP_frmAllowanceCalc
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HP_frmAllowanceCalc))
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dgvList = New Cyvotor.Libs.JS_GridX
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.AP_BranchSelect1 = New Cyvotor.ALL.AP_BranchSelect
        Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate
        Me.JS_Panel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.Panel1)
        Me.JS_Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.JS_Panel1.Controls.Add(Me.AP_BranchSelect1)
        Me.JS_Panel1.Controls.Add(Me.AP_PeriodDate1)
        Me.JS_Panel1.Location = New System.Drawing.Point(160, 6)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Padding = New System.Windows.Forms.Padding(10)
        Me.JS_Panel1.Size = New System.Drawing.Size(563, 451)
        Me.JS_Panel1.TabIndex = 1
        Me.JS_Panel1.Value = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvList)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(10, 121)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(543, 288)
        Me.Panel1.TabIndex = 5
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Linen
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvList.AutoColumnsName = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvList.ControlAutoShow = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.EnabledTop = True
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvList.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvList.IsFindAuto = True
        Me.dgvList.IsHideZero = False
        Me.dgvList.IsMenu = True
        Me.dgvList.IsSearchBarEnable = True
        Me.dgvList.IsShow = False
        Me.dgvList.IsUseAdvMenu = False
        Me.dgvList.IsUsedID = False
        Me.dgvList.IsUseSearchBar = True
        Me.dgvList.IsUseSummaryBar = True
        Me.dgvList.Location = New System.Drawing.Point(0, 0)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(543, 288)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.SQLException = ""
        Me.dgvList.SQLNoRow = ""
        Me.dgvList.SQLOrder = ""
        Me.dgvList.SQLResult = ""
        Me.dgvList.SQLSelect = ""
        Me.dgvList.SQLWhere = ""
        Me.dgvList.TabIndex = 0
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
        Me.JS_ActionBar1.CanEdit = True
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
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "&Thực hiện"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Left
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(10, 415)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.Size = New System.Drawing.Size(543, 26)
        Me.JS_ActionBar1.Status = CType(1, Byte)
        Me.JS_ActionBar1.TabIndex = 3
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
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
        Me.AP_BranchSelect1.Location = New System.Drawing.Point(10, 46)
        Me.AP_BranchSelect1.Name = "AP_BranchSelect1"
        Me.AP_BranchSelect1.SessionID = "6DB8BCA3-8D70-4CBE-B8CC-41A1DC3CDC7A"
        Me.AP_BranchSelect1.Size = New System.Drawing.Size(543, 75)
        Me.AP_BranchSelect1.TabIndex = 1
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
        Me.AP_PeriodDate1.Date1 = New Date(2013, 7, 12, 0, 0, 0, 0)
        Me.AP_PeriodDate1.Date1Enabled = False
        Me.AP_PeriodDate1.Date2 = New Date(2013, 7, 12, 0, 0, 0, 0)
        Me.AP_PeriodDate1.Date2Enabled = False
        Me.AP_PeriodDate1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_PeriodDate1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AP_PeriodDate1.IsHRM = True
        Me.AP_PeriodDate1.IsRange = True
        Me.AP_PeriodDate1.Location = New System.Drawing.Point(10, 10)
        Me.AP_PeriodDate1.Name = "AP_PeriodDate1"
        Me.AP_PeriodDate1.PeriodEnabled = True
        Me.AP_PeriodDate1.PeriodTitle = "Kỳ lương:"
        Me.AP_PeriodDate1.Size = New System.Drawing.Size(543, 36)
        Me.AP_PeriodDate1.TabIndex = 0
        Me.AP_PeriodDate1.Value = CType(0, Byte)
        '
        'HP_frmAllowanceCalc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(890, 519)
        Me.Controls.Add(Me.JS_Panel1)
        Me.KeyPreview = True
        Me.Name = "HP_frmAllowanceCalc"
        Me.Text = "Tính phụ cấp"
        Me.JS_Panel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents AP_BranchSelect1 As Cyvotor.ALL.AP_BranchSelect
    Friend WithEvents AP_PeriodDate1 As Cyvotor.ALL.AP_PeriodDate
End Class
