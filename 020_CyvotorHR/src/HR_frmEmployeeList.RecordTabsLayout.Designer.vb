Partial Class HR_frmEmployeeList
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HR_frmEmployeeList))
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label7.Location = New System.Drawing.Point(0, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(1346, 5)
        Me.Label7.TabIndex = 5
        '
        'JS_ActionBarExp
        '
        Me.JS_ActionBarExp.AddEnable = True
        Me.JS_ActionBarExp.AddImage = CType(resources.GetObject("JS_ActionBarExp.AddImage"), System.Drawing.Image)
        Me.JS_ActionBarExp.AddText = "&Thêm"
        Me.JS_ActionBarExp.AddVisible = True
        Me.JS_ActionBarExp.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBarExp.BarVisible = False
        Me.JS_ActionBarExp.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_ActionBarExp.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_ActionBarExp.CanAdd = False
        Me.JS_ActionBarExp.CanAP = False
        Me.JS_ActionBarExp.CanCL = False
        Me.JS_ActionBarExp.CanDel = False
        Me.JS_ActionBarExp.CanEdit = False
        Me.JS_ActionBarExp.CanLK = False
        Me.JS_ActionBarExp.CanOP = False
        Me.JS_ActionBarExp.CanPrt = False
        Me.JS_ActionBarExp.CanRL = False
        Me.JS_ActionBarExp.CanUL = False
        Me.JS_ActionBarExp.CloseEnable = True
        Me.JS_ActionBarExp.CloseText = "Đó&ng"
        Me.JS_ActionBarExp.CloseVisible = False
        Me.JS_ActionBarExp.DelEnable = True
        Me.JS_ActionBarExp.DelText = "&Xóa"
        Me.JS_ActionBarExp.DelVisible = True
        Me.JS_ActionBarExp.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBarExp.EditEnable = True
        Me.JS_ActionBarExp.EditText = "&Sửa"
        Me.JS_ActionBarExp.EditVisible = True
        Me.JS_ActionBarExp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBarExp.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBarExp.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBarExp.iPri = CType(0, Byte)
        Me.JS_ActionBarExp.IsLockControl = True
        Me.JS_ActionBarExp.IsPrintBar = False
        Me.JS_ActionBarExp.Location = New System.Drawing.Point(0, 0)
        Me.JS_ActionBarExp.Name = "JS_ActionBarExp"
        Me.JS_ActionBarExp.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBarExp.PrintAutoExpandOnClick = False
        Me.JS_ActionBarExp.PrintEnable = True
        Me.JS_ActionBarExp.PrintText = "&In"
        Me.JS_ActionBarExp.PrintVisible = True
        Me.JS_ActionBarExp.SaveEnable = True
        Me.JS_ActionBarExp.SaveText = "&Lưu"
        Me.JS_ActionBarExp.SaveVisible = False
        Me.JS_ActionBarExp.Size = New System.Drawing.Size(1346, 26)
        Me.JS_ActionBarExp.Status = CType(1, Byte)
        Me.JS_ActionBarExp.TabIndex = 4
        Me.JS_ActionBarExp.UndoEnable = True
        Me.JS_ActionBarExp.UndoText = "&Khôi Phục"
        Me.JS_ActionBarExp.UndoVisible = False
        Me.JS_ActionBarExp.Value = CType(0, Byte)
        '
        'tabExperience
        '
        Me.tabExperience.AttachedControl = Me.SuperTabControlPanel14
        Me.tabExperience.GlobalItem = False
        Me.tabExperience.Name = "tabExperience"
        Me.tabExperience.Text = "Kinh nghiệm"
        '
        'SuperTabControlPanel13
        '
        Me.SuperTabControlPanel13.Controls.Add(Me.dgvJob)
        Me.SuperTabControlPanel13.Controls.Add(Me.Label6)
        Me.SuperTabControlPanel13.Controls.Add(Me.JS_ActionBarJob)
        Me.SuperTabControlPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel13.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel13.Name = "SuperTabControlPanel13"
        Me.SuperTabControlPanel13.Size = New System.Drawing.Size(1346, 365)
        Me.SuperTabControlPanel13.TabIndex = 0
        Me.SuperTabControlPanel13.TabItem = Me.tabJob
        '
        'dgvJob
        '
        Me.dgvJob.AllowUserToAddRows = False
        Me.dgvJob.AllowUserToDeleteRows = False
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.Linen
        Me.dgvJob.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle31
        Me.dgvJob.AutoColumnsName = True
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvJob.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.dgvJob.ControlAutoShow = True
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvJob.DefaultCellStyle = DataGridViewCellStyle33
        Me.dgvJob.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvJob.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveBack
        Me.dgvJob.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvJob.IsFindAuto = True
        Me.dgvJob.IsHideZero = False
        Me.dgvJob.IsMenu = True
        Me.dgvJob.IsShow = False
        Me.dgvJob.IsUsedID = False
        Me.dgvJob.Location = New System.Drawing.Point(0, 31)
        Me.dgvJob.LockedEdit = False
        Me.dgvJob.Name = "dgvJob"
        Me.dgvJob.ShowRowNumber = True
        Me.dgvJob.Size = New System.Drawing.Size(1346, 334)
        Me.dgvJob.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvJob.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label6.Location = New System.Drawing.Point(0, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(1346, 5)
        Me.Label6.TabIndex = 5
        '
        'JS_ActionBarJob
        '
        Me.JS_ActionBarJob.AddEnable = True
        Me.JS_ActionBarJob.AddImage = CType(resources.GetObject("JS_ActionBarJob.AddImage"), System.Drawing.Image)
        Me.JS_ActionBarJob.AddText = "&Thêm"
        Me.JS_ActionBarJob.AddVisible = True
        Me.JS_ActionBarJob.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBarJob.BarVisible = False
        Me.JS_ActionBarJob.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_ActionBarJob.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_ActionBarJob.CanAdd = False
        Me.JS_ActionBarJob.CanAP = False
        Me.JS_ActionBarJob.CanCL = False
        Me.JS_ActionBarJob.CanDel = False
        Me.JS_ActionBarJob.CanEdit = False
        Me.JS_ActionBarJob.CanLK = False
        Me.JS_ActionBarJob.CanOP = False
        Me.JS_ActionBarJob.CanPrt = False
        Me.JS_ActionBarJob.CanRL = False
        Me.JS_ActionBarJob.CanUL = False
        Me.JS_ActionBarJob.CloseEnable = True
        Me.JS_ActionBarJob.CloseText = "Đó&ng"
        Me.JS_ActionBarJob.CloseVisible = False
        Me.JS_ActionBarJob.DelEnable = True
        Me.JS_ActionBarJob.DelText = "&Xóa"
        Me.JS_ActionBarJob.DelVisible = True
        Me.JS_ActionBarJob.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBarJob.EditEnable = True
        Me.JS_ActionBarJob.EditText = "&Sửa"
        Me.JS_ActionBarJob.EditVisible = True
        Me.JS_ActionBarJob.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBarJob.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBarJob.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBarJob.iPri = CType(0, Byte)
        Me.JS_ActionBarJob.IsLockControl = True
        Me.JS_ActionBarJob.IsPrintBar = False
        Me.JS_ActionBarJob.Location = New System.Drawing.Point(0, 0)
        Me.JS_ActionBarJob.Name = "JS_ActionBarJob"
        Me.JS_ActionBarJob.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBarJob.PrintAutoExpandOnClick = False
        Me.JS_ActionBarJob.PrintEnable = True
        Me.JS_ActionBarJob.PrintText = "&In"
        Me.JS_ActionBarJob.PrintVisible = True
        Me.JS_ActionBarJob.SaveEnable = True
        Me.JS_ActionBarJob.SaveText = "&Lưu"
        Me.JS_ActionBarJob.SaveVisible = False
        Me.JS_ActionBarJob.Size = New System.Drawing.Size(1346, 26)
        Me.JS_ActionBarJob.Status = CType(1, Byte)
        Me.JS_ActionBarJob.TabIndex = 4
        Me.JS_ActionBarJob.UndoEnable = True
        Me.JS_ActionBarJob.UndoText = "&Khôi Phục"
        Me.JS_ActionBarJob.UndoVisible = False
        Me.JS_ActionBarJob.Value = CType(0, Byte)
        '
        'tabJob
        '
        Me.tabJob.AttachedControl = Me.SuperTabControlPanel13
        Me.tabJob.GlobalItem = False
        Me.tabJob.Name = "tabJob"
        Me.tabJob.Text = "Quá trình công tác"
        '
        'SuperTabControlPanel12
        '
        Me.SuperTabControlPanel12.Controls.Add(Me.dgvDegree)
        Me.SuperTabControlPanel12.Controls.Add(Me.Label10)
        Me.SuperTabControlPanel12.Controls.Add(Me.JS_ActionBarDegree)
        Me.SuperTabControlPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel12.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel12.Name = "SuperTabControlPanel12"
        Me.SuperTabControlPanel12.Size = New System.Drawing.Size(1346, 365)
        Me.SuperTabControlPanel12.TabIndex = 0
        Me.SuperTabControlPanel12.TabItem = Me.tabDegree
        '
        'dgvDegree
        '
        Me.dgvDegree.AllowUserToAddRows = False
        Me.dgvDegree.AllowUserToDeleteRows = False
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.Linen
        Me.dgvDegree.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle34
        Me.dgvDegree.AutoColumnsName = True
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDegree.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.dgvDegree.ControlAutoShow = True
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle36.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDegree.DefaultCellStyle = DataGridViewCellStyle36
        Me.dgvDegree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDegree.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveBack
        Me.dgvDegree.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvDegree.IsFindAuto = True
        Me.dgvDegree.IsHideZero = False
        Me.dgvDegree.IsMenu = True
        Me.dgvDegree.IsShow = False
        Me.dgvDegree.IsUsedID = False
        Me.dgvDegree.Location = New System.Drawing.Point(0, 31)
        Me.dgvDegree.LockedEdit = False
        Me.dgvDegree.Name = "dgvDegree"
        Me.dgvDegree.ShowRowNumber = True
        Me.dgvDegree.Size = New System.Drawing.Size(1346, 334)
        Me.dgvDegree.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvDegree.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label10.Location = New System.Drawing.Point(0, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(1346, 5)
        Me.Label10.TabIndex = 8
        '
        'JS_ActionBarDegree
        '
        Me.JS_ActionBarDegree.AddEnable = True
        Me.JS_ActionBarDegree.AddImage = CType(resources.GetObject("JS_ActionBarDegree.AddImage"), System.Drawing.Image)
        Me.JS_ActionBarDegree.AddText = "&Thêm"
        Me.JS_ActionBarDegree.AddVisible = True
        Me.JS_ActionBarDegree.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBarDegree.BarVisible = False
        Me.JS_ActionBarDegree.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_ActionBarDegree.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_ActionBarDegree.CanAdd = False
        Me.JS_ActionBarDegree.CanAP = False
        Me.JS_ActionBarDegree.CanCL = False
        Me.JS_ActionBarDegree.CanDel = False
        Me.JS_ActionBarDegree.CanEdit = False
        Me.JS_ActionBarDegree.CanLK = False
        Me.JS_ActionBarDegree.CanOP = False
        Me.JS_ActionBarDegree.CanPrt = False
        Me.JS_ActionBarDegree.CanRL = False
        Me.JS_ActionBarDegree.CanUL = False
        Me.JS_ActionBarDegree.CloseEnable = True
        Me.JS_ActionBarDegree.CloseText = "Đó&ng"
        Me.JS_ActionBarDegree.CloseVisible = False
        Me.JS_ActionBarDegree.DelEnable = True
        Me.JS_ActionBarDegree.DelText = "&Xóa"
        Me.JS_ActionBarDegree.DelVisible = True
        Me.JS_ActionBarDegree.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBarDegree.EditEnable = True
        Me.JS_ActionBarDegree.EditText = "&Sửa"
        Me.JS_ActionBarDegree.EditVisible = True
        Me.JS_ActionBarDegree.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBarDegree.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBarDegree.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBarDegree.iPri = CType(0, Byte)
        Me.JS_ActionBarDegree.IsLockControl = True
        Me.JS_ActionBarDegree.IsPrintBar = False
        Me.JS_ActionBarDegree.Location = New System.Drawing.Point(0, 0)
        Me.JS_ActionBarDegree.Name = "JS_ActionBarDegree"
        Me.JS_ActionBarDegree.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBarDegree.PrintAutoExpandOnClick = False
        Me.JS_ActionBarDegree.PrintEnable = True
        Me.JS_ActionBarDegree.PrintText = "&In"
        Me.JS_ActionBarDegree.PrintVisible = True
        Me.JS_ActionBarDegree.SaveEnable = True
        Me.JS_ActionBarDegree.SaveText = "&Lưu"
        Me.JS_ActionBarDegree.SaveVisible = False
        Me.JS_ActionBarDegree.Size = New System.Drawing.Size(1346, 26)
        Me.JS_ActionBarDegree.Status = CType(1, Byte)
        Me.JS_ActionBarDegree.TabIndex = 7
        Me.JS_ActionBarDegree.UndoEnable = True
        Me.JS_ActionBarDegree.UndoText = "&Khôi Phục"
        Me.JS_ActionBarDegree.UndoVisible = False
        Me.JS_ActionBarDegree.Value = CType(0, Byte)
        '
        'tabDegree
        '
        Me.tabDegree.AttachedControl = Me.SuperTabControlPanel12
        Me.tabDegree.GlobalItem = False
        Me.tabDegree.Name = "tabDegree"
        Me.tabDegree.Text = "Bằng cấp"
        '
        'SuperTabControlPanel20
        '
        Me.SuperTabControlPanel20.Controls.Add(Me.dgvPause)
        Me.SuperTabControlPanel20.Controls.Add(Me.Label3)
        Me.SuperTabControlPanel20.Controls.Add(Me.JS_ActionBarPause)
        Me.SuperTabControlPanel20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel20.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel20.Name = "SuperTabControlPanel20"
        Me.SuperTabControlPanel20.Size = New System.Drawing.Size(1346, 365)
        Me.SuperTabControlPanel20.TabIndex = 0
        Me.SuperTabControlPanel20.TabItem = Me.tabPause
        '
        'dgvPause
        '
        Me.dgvPause.AllowUserToAddRows = False
        Me.dgvPause.AllowUserToDeleteRows = False
        DataGridViewCellStyle37.BackColor = System.Drawing.Color.Linen
        Me.dgvPause.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle37
        Me.dgvPause.AutoColumnsName = True
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle38.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPause.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle38
        Me.dgvPause.ControlAutoShow = True
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPause.DefaultCellStyle = DataGridViewCellStyle39
        Me.dgvPause.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPause.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvPause.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvPause.IsFindAuto = True
        Me.dgvPause.IsHideZero = False
        Me.dgvPause.IsMenu = True
        Me.dgvPause.IsShow = False
        Me.dgvPause.IsUsedID = False
        Me.dgvPause.Location = New System.Drawing.Point(0, 31)
        Me.dgvPause.LockedEdit = False
        Me.dgvPause.Name = "dgvPause"
        Me.dgvPause.ShowRowNumber = True
        Me.dgvPause.Size = New System.Drawing.Size(1346, 334)
        Me.dgvPause.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvPause.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Location = New System.Drawing.Point(0, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1346, 5)
        Me.Label3.TabIndex = 8
        '
        'JS_ActionBarPause
        '
        Me.JS_ActionBarPause.AddEnable = True
        Me.JS_ActionBarPause.AddImage = CType(resources.GetObject("JS_ActionBarPause.AddImage"), System.Drawing.Image)
        Me.JS_ActionBarPause.AddText = "&Thêm"
        Me.JS_ActionBarPause.AddVisible = True
        Me.JS_ActionBarPause.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBarPause.BarVisible = False
        Me.JS_ActionBarPause.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_ActionBarPause.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_ActionBarPause.CanAdd = False
        Me.JS_ActionBarPause.CanAP = False
        Me.JS_ActionBarPause.CanCL = False
        Me.JS_ActionBarPause.CanDel = False
        Me.JS_ActionBarPause.CanEdit = False
        Me.JS_ActionBarPause.CanLK = False
        Me.JS_ActionBarPause.CanOP = False
        Me.JS_ActionBarPause.CanPrt = False
        Me.JS_ActionBarPause.CanRL = False
        Me.JS_ActionBarPause.CanUL = False
        Me.JS_ActionBarPause.CloseEnable = True
        Me.JS_ActionBarPause.CloseText = "Đó&ng"
        Me.JS_ActionBarPause.CloseVisible = False
        Me.JS_ActionBarPause.DelEnable = True
        Me.JS_ActionBarPause.DelText = "&Xóa"
        Me.JS_ActionBarPause.DelVisible = True
        Me.JS_ActionBarPause.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBarPause.EditEnable = True
        Me.JS_ActionBarPause.EditText = "&Sửa"
        Me.JS_ActionBarPause.EditVisible = True
        Me.JS_ActionBarPause.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBarPause.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBarPause.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBarPause.iPri = CType(0, Byte)
        Me.JS_ActionBarPause.IsLockControl = True
        Me.JS_ActionBarPause.IsPrintBar = False
        Me.JS_ActionBarPause.Location = New System.Drawing.Point(0, 0)
        Me.JS_ActionBarPause.Name = "JS_ActionBarPause"
        Me.JS_ActionBarPause.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBarPause.PrintAutoExpandOnClick = False
        Me.JS_ActionBarPause.PrintEnable = True
        Me.JS_ActionBarPause.PrintText = "&In"
        Me.JS_ActionBarPause.PrintVisible = True
        Me.JS_ActionBarPause.SaveEnable = True
        Me.JS_ActionBarPause.SaveText = "&Lưu"
        Me.JS_ActionBarPause.SaveVisible = False
        Me.JS_ActionBarPause.Size = New System.Drawing.Size(1346, 26)
        Me.JS_ActionBarPause.Status = CType(1, Byte)
        Me.JS_ActionBarPause.TabIndex = 7
        Me.JS_ActionBarPause.UndoEnable = True
        Me.JS_ActionBarPause.UndoText = "&Khôi Phục"
        Me.JS_ActionBarPause.UndoVisible = False
        Me.JS_ActionBarPause.Value = CType(0, Byte)
        '
        'tabPause
        '
        Me.tabPause.AttachedControl = Me.SuperTabControlPanel20
        Me.tabPause.GlobalItem = False
        Me.tabPause.Name = "tabPause"
        Me.tabPause.Text = "Tạm nghỉ dài hạn"
        Me.tabPause.Tooltip = "Lịch sử tạm nghỉ k lãnh lương (Thai sản, nghỉ dưỡng,...)"
        '
        'SuperTabControlPanel21
        '
        Me.SuperTabControlPanel21.Controls.Add(Me.dgvAccid)
        Me.SuperTabControlPanel21.Controls.Add(Me.Label12)
        Me.SuperTabControlPanel21.Controls.Add(Me.JS_ActionBarAccid)
        Me.SuperTabControlPanel21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel21.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel21.Name = "SuperTabControlPanel21"
        Me.SuperTabControlPanel21.Size = New System.Drawing.Size(1346, 365)
        Me.SuperTabControlPanel21.TabIndex = 0
        Me.SuperTabControlPanel21.TabItem = Me.tabAccid
        '
        'dgvAccid
        '
        Me.dgvAccid.AllowUserToAddRows = False
        Me.dgvAccid.AllowUserToDeleteRows = False
        DataGridViewCellStyle40.BackColor = System.Drawing.Color.Linen
        Me.dgvAccid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle40
        Me.dgvAccid.AutoColumnsName = True
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAccid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle41
        Me.dgvAccid.ControlAutoShow = True
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle42.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAccid.DefaultCellStyle = DataGridViewCellStyle42
        Me.dgvAccid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvAccid.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvAccid.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvAccid.IsFindAuto = True
        Me.dgvAccid.IsHideZero = False
        Me.dgvAccid.IsMenu = True
        Me.dgvAccid.IsShow = False
        Me.dgvAccid.IsUsedID = False
        Me.dgvAccid.Location = New System.Drawing.Point(0, 31)
        Me.dgvAccid.LockedEdit = False
        Me.dgvAccid.Name = "dgvAccid"
        Me.dgvAccid.ShowRowNumber = True
        Me.dgvAccid.Size = New System.Drawing.Size(1346, 334)
        Me.dgvAccid.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvAccid.TabIndex = 12
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label12.Location = New System.Drawing.Point(0, 26)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(1346, 5)
        Me.Label12.TabIndex = 11
        '
        'JS_ActionBarAccid
        '
        Me.JS_ActionBarAccid.AddEnable = True
        Me.JS_ActionBarAccid.AddImage = CType(resources.GetObject("JS_ActionBarAccid.AddImage"), System.Drawing.Image)
        Me.JS_ActionBarAccid.AddText = "&Thêm"
        Me.JS_ActionBarAccid.AddVisible = True
        Me.JS_ActionBarAccid.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBarAccid.BarVisible = False
        Me.JS_ActionBarAccid.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_ActionBarAccid.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_ActionBarAccid.CanAdd = False
        Me.JS_ActionBarAccid.CanAP = False
        Me.JS_ActionBarAccid.CanCL = False
        Me.JS_ActionBarAccid.CanDel = False
        Me.JS_ActionBarAccid.CanEdit = False
        Me.JS_ActionBarAccid.CanLK = False
        Me.JS_ActionBarAccid.CanOP = False
        Me.JS_ActionBarAccid.CanPrt = False
        Me.JS_ActionBarAccid.CanRL = False
        Me.JS_ActionBarAccid.CanUL = False
        Me.JS_ActionBarAccid.CloseEnable = True
        Me.JS_ActionBarAccid.CloseText = "Đó&ng"
        Me.JS_ActionBarAccid.CloseVisible = False
        Me.JS_ActionBarAccid.DelEnable = True
        Me.JS_ActionBarAccid.DelText = "&Xóa"
        Me.JS_ActionBarAccid.DelVisible = True
        Me.JS_ActionBarAccid.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBarAccid.EditEnable = True
        Me.JS_ActionBarAccid.EditText = "&Sửa"
        Me.JS_ActionBarAccid.EditVisible = True
        Me.JS_ActionBarAccid.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBarAccid.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBarAccid.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBarAccid.iPri = CType(0, Byte)
        Me.JS_ActionBarAccid.IsLockControl = True
        Me.JS_ActionBarAccid.IsPrintBar = False
        Me.JS_ActionBarAccid.Location = New System.Drawing.Point(0, 0)
        Me.JS_ActionBarAccid.Name = "JS_ActionBarAccid"
        Me.JS_ActionBarAccid.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBarAccid.PrintAutoExpandOnClick = False
        Me.JS_ActionBarAccid.PrintEnable = True
        Me.JS_ActionBarAccid.PrintText = "&In"
        Me.JS_ActionBarAccid.PrintVisible = True
        Me.JS_ActionBarAccid.SaveEnable = True
        Me.JS_ActionBarAccid.SaveText = "&Lưu"
        Me.JS_ActionBarAccid.SaveVisible = False
        Me.JS_ActionBarAccid.Size = New System.Drawing.Size(1346, 26)
        Me.JS_ActionBarAccid.Status = CType(1, Byte)
        Me.JS_ActionBarAccid.TabIndex = 10
        Me.JS_ActionBarAccid.UndoEnable = True
        Me.JS_ActionBarAccid.UndoText = "&Khôi Phục"
        Me.JS_ActionBarAccid.UndoVisible = False
        Me.JS_ActionBarAccid.Value = CType(0, Byte)
        '
        'tabAccid
        '
        Me.tabAccid.AttachedControl = Me.SuperTabControlPanel21
        Me.tabAccid.GlobalItem = False
        Me.tabAccid.Name = "tabAccid"
        Me.tabAccid.Text = "Bảo hiểm TNLĐ"
        '
        'SuperTabControlPanel18
        '
        Me.SuperTabControlPanel18.Controls.Add(Me.dgvBHYT)
        Me.SuperTabControlPanel18.Controls.Add(Me.Label11)
        Me.SuperTabControlPanel18.Controls.Add(Me.JS_ActionBarBHYT)
        Me.SuperTabControlPanel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel18.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel18.Name = "SuperTabControlPanel18"
        Me.SuperTabControlPanel18.Size = New System.Drawing.Size(1346, 365)
        Me.SuperTabControlPanel18.TabIndex = 0
        Me.SuperTabControlPanel18.TabItem = Me.tabBHYT
        '
        'dgvBHYT
        '
        Me.dgvBHYT.AllowUserToAddRows = False
        Me.dgvBHYT.AllowUserToDeleteRows = False
        DataGridViewCellStyle43.BackColor = System.Drawing.Color.Linen
        Me.dgvBHYT.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle43
        Me.dgvBHYT.AutoColumnsName = True
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle44.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle44.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvBHYT.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle44
        Me.dgvBHYT.ControlAutoShow = True
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle45.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle45.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle45.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvBHYT.DefaultCellStyle = DataGridViewCellStyle45
        Me.dgvBHYT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvBHYT.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvBHYT.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvBHYT.IsFindAuto = True
        Me.dgvBHYT.IsHideZero = False
        Me.dgvBHYT.IsMenu = True
        Me.dgvBHYT.IsShow = False
        Me.dgvBHYT.IsUsedID = False
        Me.dgvBHYT.Location = New System.Drawing.Point(0, 31)
        Me.dgvBHYT.LockedEdit = False
        Me.dgvBHYT.Name = "dgvBHYT"
        Me.dgvBHYT.ShowRowNumber = True
        Me.dgvBHYT.Size = New System.Drawing.Size(1346, 334)
        Me.dgvBHYT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvBHYT.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label11.Location = New System.Drawing.Point(0, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(1346, 5)
        Me.Label11.TabIndex = 8
        '
        'JS_ActionBarBHYT
        '
        Me.JS_ActionBarBHYT.AddEnable = True
        Me.JS_ActionBarBHYT.AddImage = CType(resources.GetObject("JS_ActionBarBHYT.AddImage"), System.Drawing.Image)
        Me.JS_ActionBarBHYT.AddText = "&Thêm"
        Me.JS_ActionBarBHYT.AddVisible = True
        Me.JS_ActionBarBHYT.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBarBHYT.BarVisible = False
        Me.JS_ActionBarBHYT.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_ActionBarBHYT.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_ActionBarBHYT.CanAdd = False
        Me.JS_ActionBarBHYT.CanAP = False
        Me.JS_ActionBarBHYT.CanCL = False
        Me.JS_ActionBarBHYT.CanDel = False
        Me.JS_ActionBarBHYT.CanEdit = False
        Me.JS_ActionBarBHYT.CanLK = False
        Me.JS_ActionBarBHYT.CanOP = False
        Me.JS_ActionBarBHYT.CanPrt = False
        Me.JS_ActionBarBHYT.CanRL = False
        Me.JS_ActionBarBHYT.CanUL = False
        Me.JS_ActionBarBHYT.CloseEnable = True
        Me.JS_ActionBarBHYT.CloseText = "Đó&ng"
        Me.JS_ActionBarBHYT.CloseVisible = False
        Me.JS_ActionBarBHYT.DelEnable = True
        Me.JS_ActionBarBHYT.DelText = "&Xóa"
        Me.JS_ActionBarBHYT.DelVisible = True
        Me.JS_ActionBarBHYT.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBarBHYT.EditEnable = True
        Me.JS_ActionBarBHYT.EditText = "&Sửa"
        Me.JS_ActionBarBHYT.EditVisible = True
        Me.JS_ActionBarBHYT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBarBHYT.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBarBHYT.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBarBHYT.iPri = CType(0, Byte)
        Me.JS_ActionBarBHYT.IsLockControl = True
        Me.JS_ActionBarBHYT.IsPrintBar = False
        Me.JS_ActionBarBHYT.Location = New System.Drawing.Point(0, 0)
        Me.JS_ActionBarBHYT.Name = "JS_ActionBarBHYT"
        Me.JS_ActionBarBHYT.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBarBHYT.PrintAutoExpandOnClick = False
        Me.JS_ActionBarBHYT.PrintEnable = True
        Me.JS_ActionBarBHYT.PrintText = "&In"
        Me.JS_ActionBarBHYT.PrintVisible = True
        Me.JS_ActionBarBHYT.SaveEnable = True
        Me.JS_ActionBarBHYT.SaveText = "&Lưu"
        Me.JS_ActionBarBHYT.SaveVisible = False
        Me.JS_ActionBarBHYT.Size = New System.Drawing.Size(1346, 26)
        Me.JS_ActionBarBHYT.Status = CType(1, Byte)
        Me.JS_ActionBarBHYT.TabIndex = 7
        Me.JS_ActionBarBHYT.UndoEnable = True
        Me.JS_ActionBarBHYT.UndoText = "&Khôi Phục"
        Me.JS_ActionBarBHYT.UndoVisible = False
        Me.JS_ActionBarBHYT.Value = CType(0, Byte)
        '
        'tabBHYT
        '
        Me.tabBHYT.AttachedControl = Me.SuperTabControlPanel18
        Me.tabBHYT.GlobalItem = False
        Me.tabBHYT.Name = "tabBHYT"
        Me.tabBHYT.Text = "Thẻ BHYT"
        '
        'SuperTabControlPanel10
        '
        Me.SuperTabControlPanel10.Controls.Add(Me.dgvFamily)
        Me.SuperTabControlPanel10.Controls.Add(Me.Label8)
        Me.SuperTabControlPanel10.Controls.Add(Me.JS_ActionBarFamily)
        Me.SuperTabControlPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel10.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel10.Name = "SuperTabControlPanel10"
        Me.SuperTabControlPanel10.Size = New System.Drawing.Size(1346, 365)
        Me.SuperTabControlPanel10.TabIndex = 0
        Me.SuperTabControlPanel10.TabItem = Me.tabFamily
        '
        'dgvFamily
        '
        Me.dgvFamily.AllowUserToAddRows = False
        Me.dgvFamily.AllowUserToDeleteRows = False
        DataGridViewCellStyle46.BackColor = System.Drawing.Color.Linen
        Me.dgvFamily.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle46
        Me.dgvFamily.AutoColumnsName = True
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle47.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle47.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle47.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle47.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle47.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFamily.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle47
        Me.dgvFamily.ControlAutoShow = True
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle48.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle48.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle48.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle48.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFamily.DefaultCellStyle = DataGridViewCellStyle48
        Me.dgvFamily.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFamily.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvFamily.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvFamily.IsFindAuto = True
        Me.dgvFamily.IsHideZero = False
        Me.dgvFamily.IsMenu = True
        Me.dgvFamily.IsShow = False
        Me.dgvFamily.IsUsedID = False
        Me.dgvFamily.Location = New System.Drawing.Point(0, 31)
        Me.dgvFamily.LockedEdit = False
        Me.dgvFamily.Name = "dgvFamily"
        Me.dgvFamily.ShowRowNumber = True
        Me.dgvFamily.Size = New System.Drawing.Size(1346, 334)
        Me.dgvFamily.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvFamily.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label8.Location = New System.Drawing.Point(0, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(1346, 5)
        Me.Label8.TabIndex = 5
        '
        'JS_ActionBarFamily
        '
        Me.JS_ActionBarFamily.AddEnable = True
        Me.JS_ActionBarFamily.AddImage = CType(resources.GetObject("JS_ActionBarFamily.AddImage"), System.Drawing.Image)
        Me.JS_ActionBarFamily.AddText = "&Thêm"
        Me.JS_ActionBarFamily.AddVisible = True
        Me.JS_ActionBarFamily.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBarFamily.BarVisible = False
        Me.JS_ActionBarFamily.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_ActionBarFamily.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_ActionBarFamily.CanAdd = False
        Me.JS_ActionBarFamily.CanAP = False
        Me.JS_ActionBarFamily.CanCL = False
        Me.JS_ActionBarFamily.CanDel = False
        Me.JS_ActionBarFamily.CanEdit = False
        Me.JS_ActionBarFamily.CanLK = False
        Me.JS_ActionBarFamily.CanOP = False
        Me.JS_ActionBarFamily.CanPrt = False
        Me.JS_ActionBarFamily.CanRL = False
        Me.JS_ActionBarFamily.CanUL = False
        Me.JS_ActionBarFamily.CloseEnable = True
        Me.JS_ActionBarFamily.CloseText = "Đó&ng"
        Me.JS_ActionBarFamily.CloseVisible = False
        Me.JS_ActionBarFamily.DelEnable = True
        Me.JS_ActionBarFamily.DelText = "&Xóa"
        Me.JS_ActionBarFamily.DelVisible = True
        Me.JS_ActionBarFamily.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBarFamily.EditEnable = True
        Me.JS_ActionBarFamily.EditText = "&Sửa"
        Me.JS_ActionBarFamily.EditVisible = True
        Me.JS_ActionBarFamily.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBarFamily.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBarFamily.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBarFamily.iPri = CType(0, Byte)
        Me.JS_ActionBarFamily.IsLockControl = True
        Me.JS_ActionBarFamily.IsPrintBar = False
        Me.JS_ActionBarFamily.Location = New System.Drawing.Point(0, 0)
        Me.JS_ActionBarFamily.Name = "JS_ActionBarFamily"
        Me.JS_ActionBarFamily.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBarFamily.PrintAutoExpandOnClick = False
        Me.JS_ActionBarFamily.PrintEnable = True
        Me.JS_ActionBarFamily.PrintText = "&In"
        Me.JS_ActionBarFamily.PrintVisible = True
        Me.JS_ActionBarFamily.SaveEnable = True
        Me.JS_ActionBarFamily.SaveText = "&Lưu"
        Me.JS_ActionBarFamily.SaveVisible = False
        Me.JS_ActionBarFamily.Size = New System.Drawing.Size(1346, 26)
        Me.JS_ActionBarFamily.Status = CType(1, Byte)
        Me.JS_ActionBarFamily.TabIndex = 4
        Me.JS_ActionBarFamily.UndoEnable = True
        Me.JS_ActionBarFamily.UndoText = "&Khôi Phục"
        Me.JS_ActionBarFamily.UndoVisible = False
        Me.JS_ActionBarFamily.Value = CType(0, Byte)
        '
        'tabFamily
        '
        Me.tabFamily.AttachedControl = Me.SuperTabControlPanel10
        Me.tabFamily.GlobalItem = False
        Me.tabFamily.Name = "tabFamily"
        Me.tabFamily.Text = "Thân nhân"
        '
        'SuperTabControlPanel6
        '
        Me.SuperTabControlPanel6.Controls.Add(Me.dgvPIT)
        Me.SuperTabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel6.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel6.Name = "SuperTabControlPanel6"
        Me.SuperTabControlPanel6.Size = New System.Drawing.Size(1346, 365)
        Me.SuperTabControlPanel6.TabIndex = 0
        Me.SuperTabControlPanel6.TabItem = Me.tabPIT
        '
        'dgvPIT
        '
        Me.dgvPIT.AllowUserToAddRows = False
        Me.dgvPIT.AllowUserToDeleteRows = False
        DataGridViewCellStyle49.BackColor = System.Drawing.Color.Linen
        Me.dgvPIT.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle49
        Me.dgvPIT.AutoColumnsName = True
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle50.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle50.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle50.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle50.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle50.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle50.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPIT.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle50
        Me.dgvPIT.ControlAutoShow = True
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle51.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle51.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle51.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle51.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle51.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPIT.DefaultCellStyle = DataGridViewCellStyle51
        Me.dgvPIT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPIT.EnabledTop = True
        Me.dgvPIT.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvPIT.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvPIT.IsFindAuto = True
        Me.dgvPIT.IsHideZero = False
        Me.dgvPIT.Location = New System.Drawing.Point(0, 0)
        Me.dgvPIT.LockedEdit = False
        Me.dgvPIT.Name = "dgvPIT"
        Me.dgvPIT.ShowRowNumber = True

    End Sub
End Class
