Partial Class HR_frmEmployeeList
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HR_frmEmployeeList))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvPIT.IsFindAuto = True
        Me.dgvPIT.IsHideZero = False
        Me.dgvPIT.IsMenu = True
        Me.dgvPIT.IsSearchBarEnable = True
        Me.dgvPIT.IsShow = False
        Me.dgvPIT.IsUseAdvMenu = False
        Me.dgvPIT.IsUsedID = False
        Me.dgvPIT.IsUseSearchBar = False
        Me.dgvPIT.IsUseSummaryBar = True
        Me.dgvPIT.Location = New System.Drawing.Point(0, 0)
        Me.dgvPIT.LockedEdit = False
        Me.dgvPIT.Name = "dgvPIT"
        Me.dgvPIT.ShowRowNumber = True
        Me.dgvPIT.Size = New System.Drawing.Size(1346, 365)
        Me.dgvPIT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvPIT.SQLException = ""
        Me.dgvPIT.SQLNoRow = ""
        Me.dgvPIT.SQLOrder = ""
        Me.dgvPIT.SQLResult = ""
        Me.dgvPIT.SQLSelect = ""
        Me.dgvPIT.SQLWhere = ""
        Me.dgvPIT.TabIndex = 0
        '
        'tabPIT
        '
        Me.tabPIT.AttachedControl = Me.SuperTabControlPanel6
        Me.tabPIT.GlobalItem = False
        Me.tabPIT.Name = "tabPIT"
        Me.tabPIT.Text = "Thuế TNCN"
        '
        'SuperTabControlPanel5
        '
        Me.SuperTabControlPanel5.Controls.Add(Me.dgvInsur)
        Me.SuperTabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(1346, 365)
        Me.SuperTabControlPanel5.TabIndex = 0
        Me.SuperTabControlPanel5.TabItem = Me.tabInsur
        '
        'dgvInsur
        '
        Me.dgvInsur.AllowUserToAddRows = False
        Me.dgvInsur.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Linen
        Me.dgvInsur.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvInsur.AutoColumnsName = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvInsur.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvInsur.ControlAutoShow = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvInsur.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvInsur.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvInsur.EnabledTop = True
        Me.dgvInsur.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvInsur.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvInsur.IsFindAuto = True
        Me.dgvInsur.IsHideZero = False
        Me.dgvInsur.IsMenu = True
        Me.dgvInsur.IsSearchBarEnable = True
        Me.dgvInsur.IsShow = False
        Me.dgvInsur.IsUseAdvMenu = False
        Me.dgvInsur.IsUsedID = False
        Me.dgvInsur.IsUseSearchBar = False
        Me.dgvInsur.IsUseSummaryBar = True
        Me.dgvInsur.Location = New System.Drawing.Point(0, 0)
        Me.dgvInsur.LockedEdit = False
        Me.dgvInsur.Name = "dgvInsur"
        Me.dgvInsur.ShowRowNumber = True
        Me.dgvInsur.Size = New System.Drawing.Size(1346, 365)
        Me.dgvInsur.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvInsur.SQLException = ""
        Me.dgvInsur.SQLNoRow = ""
        Me.dgvInsur.SQLOrder = ""
        Me.dgvInsur.SQLResult = ""
        Me.dgvInsur.SQLSelect = ""
        Me.dgvInsur.SQLWhere = ""
        Me.dgvInsur.TabIndex = 1
        '
        'tabInsur
        '
        Me.tabInsur.AttachedControl = Me.SuperTabControlPanel5
        Me.tabInsur.GlobalItem = False
        Me.tabInsur.Name = "tabInsur"
        Me.tabInsur.Text = "Bảo hiểm"
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.Controls.Add(Me.dgvIncome)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(1346, 365)
        Me.SuperTabControlPanel4.TabIndex = 1
        Me.SuperTabControlPanel4.TabItem = Me.tabIncome
        '
        'dgvIncome
        '
        Me.dgvIncome.AllowUserToAddRows = False
        Me.dgvIncome.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Linen
        Me.dgvIncome.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvIncome.AutoColumnsName = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIncome.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvIncome.ControlAutoShow = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvIncome.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvIncome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvIncome.EnabledTop = True
        Me.dgvIncome.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvIncome.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvIncome.IsFindAuto = True
        Me.dgvIncome.IsHideZero = False
        Me.dgvIncome.IsMenu = True
        Me.dgvIncome.IsSearchBarEnable = True
        Me.dgvIncome.IsShow = False
        Me.dgvIncome.IsUseAdvMenu = False
        Me.dgvIncome.IsUsedID = False
        Me.dgvIncome.IsUseSearchBar = False
        Me.dgvIncome.IsUseSummaryBar = True
        Me.dgvIncome.Location = New System.Drawing.Point(0, 0)
        Me.dgvIncome.LockedEdit = False
        Me.dgvIncome.Name = "dgvIncome"
        Me.dgvIncome.ShowRowNumber = True
        Me.dgvIncome.Size = New System.Drawing.Size(1346, 365)
        Me.dgvIncome.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvIncome.SQLException = ""
        Me.dgvIncome.SQLNoRow = ""
        Me.dgvIncome.SQLOrder = ""
        Me.dgvIncome.SQLResult = ""
        Me.dgvIncome.SQLSelect = ""
        Me.dgvIncome.SQLWhere = ""
        Me.dgvIncome.TabIndex = 3
        '
        'tabIncome
        '
        Me.tabIncome.AttachedControl = Me.SuperTabControlPanel4
        Me.tabIncome.GlobalItem = False
        Me.tabIncome.Name = "tabIncome"
        Me.tabIncome.Text = "Thu Nhập"
        '
        'SuperTabControlPanel11
        '
        Me.SuperTabControlPanel11.Controls.Add(Me.dgvSalary)
        Me.SuperTabControlPanel11.Controls.Add(Me.Label4)
        Me.SuperTabControlPanel11.Controls.Add(Me.JS_ActionBarSalary)
        Me.SuperTabControlPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel11.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel11.Name = "SuperTabControlPanel11"
        Me.SuperTabControlPanel11.Size = New System.Drawing.Size(1346, 365)
        Me.SuperTabControlPanel11.TabIndex = 0
        Me.SuperTabControlPanel11.TabItem = Me.tabSalary
        '
        'dgvSalary
        '
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Linen
        Me.dgvSalary.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvSalary.AutoColumnsName = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSalary.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvSalary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSalary.ControlAutoShow = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSalary.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgvSalary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSalary.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.None
        Me.dgvSalary.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvSalary.IsFindAuto = True
        Me.dgvSalary.IsHideZero = False
        Me.dgvSalary.IsMenu = True
        Me.dgvSalary.IsShow = False
        Me.dgvSalary.IsUsedID = False
        Me.dgvSalary.Location = New System.Drawing.Point(0, 31)
        Me.dgvSalary.LockedEdit = False
        Me.dgvSalary.Name = "dgvSalary"
        Me.dgvSalary.ShowRowNumber = True
        Me.dgvSalary.Size = New System.Drawing.Size(1346, 334)
        Me.dgvSalary.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvSalary.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Location = New System.Drawing.Point(0, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1346, 5)
        Me.Label4.TabIndex = 5
        '
        'JS_ActionBarSalary
        '
        Me.JS_ActionBarSalary.AddEnable = True
        Me.JS_ActionBarSalary.AddImage = CType(resources.GetObject("JS_ActionBarSalary.AddImage"), System.Drawing.Image)
        Me.JS_ActionBarSalary.AddText = "&Thêm"
        Me.JS_ActionBarSalary.AddVisible = True
        Me.JS_ActionBarSalary.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBarSalary.BarVisible = False
        Me.JS_ActionBarSalary.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_ActionBarSalary.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_ActionBarSalary.CanAdd = False
        Me.JS_ActionBarSalary.CanAP = False
        Me.JS_ActionBarSalary.CanCL = False
        Me.JS_ActionBarSalary.CanDel = False
        Me.JS_ActionBarSalary.CanEdit = False
        Me.JS_ActionBarSalary.CanLK = False
        Me.JS_ActionBarSalary.CanOP = False
        Me.JS_ActionBarSalary.CanPrt = False
        Me.JS_ActionBarSalary.CanRL = False
        Me.JS_ActionBarSalary.CanUL = False
        Me.JS_ActionBarSalary.CloseEnable = True
        Me.JS_ActionBarSalary.CloseText = "Đó&ng"
        Me.JS_ActionBarSalary.CloseVisible = False
        Me.JS_ActionBarSalary.DelEnable = True
        Me.JS_ActionBarSalary.DelText = "&Xóa"
        Me.JS_ActionBarSalary.DelVisible = True
        Me.JS_ActionBarSalary.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBarSalary.EditEnable = True
        Me.JS_ActionBarSalary.EditText = "&Sửa"
        Me.JS_ActionBarSalary.EditVisible = True
        Me.JS_ActionBarSalary.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBarSalary.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Left
        Me.JS_ActionBarSalary.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Right
        Me.JS_ActionBarSalary.iPri = CType(0, Byte)
        Me.JS_ActionBarSalary.IsLockControl = True
        Me.JS_ActionBarSalary.IsPrintBar = False
        Me.JS_ActionBarSalary.Location = New System.Drawing.Point(0, 0)
        Me.JS_ActionBarSalary.Name = "JS_ActionBarSalary"
        Me.JS_ActionBarSalary.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBarSalary.PrintAutoExpandOnClick = False
        Me.JS_ActionBarSalary.PrintEnable = True
        Me.JS_ActionBarSalary.PrintText = "&In"
        Me.JS_ActionBarSalary.PrintVisible = True
        Me.JS_ActionBarSalary.SaveEnable = True
        Me.JS_ActionBarSalary.SaveText = "&Lưu"
        Me.JS_ActionBarSalary.SaveVisible = False
        Me.JS_ActionBarSalary.Size = New System.Drawing.Size(1346, 26)
        Me.JS_ActionBarSalary.Status = CType(1, Byte)
        Me.JS_ActionBarSalary.TabIndex = 4
        Me.JS_ActionBarSalary.UndoEnable = True
        Me.JS_ActionBarSalary.UndoText = "&Khôi Phục"
        Me.JS_ActionBarSalary.UndoVisible = False
        Me.JS_ActionBarSalary.Value = CType(0, Byte)
        '
        'tabSalary
        '
        Me.tabSalary.AttachedControl = Me.SuperTabControlPanel11
        Me.tabSalary.GlobalItem = False
        Me.tabSalary.Name = "tabSalary"
        Me.tabSalary.Text = "QĐ Lương"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(0, 300)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1346, 5)
        Me.Label2.TabIndex = 0
        '
        'SuperTabControl2
        '
        Me.SuperTabControl2.ControlBox.CloseBox.Name = ""
        Me.SuperTabControl2.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl2.ControlBox.Name = ""
        Me.SuperTabControl2.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl2.ControlBox.MenuBox, Me.SuperTabControl2.ControlBox.CloseBox})
        Me.SuperTabControl2.Controls.Add(Me.SuperTabControlPanel3)
        Me.SuperTabControl2.Controls.Add(Me.SuperTabControlPanel17)
        Me.SuperTabControl2.Controls.Add(Me.SuperTabControlPanel16)
        Me.SuperTabControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.SuperTabControl2.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControl2.Name = "SuperTabControl2"
        Me.SuperTabControl2.ReorderTabsEnabled = True
        Me.SuperTabControl2.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl2.SelectedTabIndex = 0
        Me.SuperTabControl2.Size = New System.Drawing.Size(1346, 300)
        Me.SuperTabControl2.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl2.TabIndex = 0
        Me.SuperTabControl2.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabGeneral, Me.tabInfo, Me.tabOther})
        Me.SuperTabControl2.TabStyle = CType(1, DevComponents.DotNetBar.eSuperTabStyle)
        Me.SuperTabControl2.Text = "SuperTabControl2"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.Panel3)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(1346, 277)
        Me.SuperTabControlPanel3.TabIndex = 1
        Me.SuperTabControlPanel3.TabItem = Me.tabGeneral
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.btnIDE)
        Me.Panel3.Controls.Add(Me.cldJoinDate)
        Me.Panel3.Controls.Add(Me.JS_Label72)
        Me.Panel3.Controls.Add(Me.cmbUserID)
        Me.Panel3.Controls.Add(Me.cmbNativeProvinceID)
        Me.Panel3.Controls.Add(Me.txtGender)
        Me.Panel3.Controls.Add(Me.cmbGender)
        Me.Panel3.Controls.Add(Me.txtEmployeeNameASCII)
        Me.Panel3.Controls.Add(Me.JS_Label3)
        Me.Panel3.Controls.Add(Me.cldEnterDate)
        Me.Panel3.Controls.Add(Me.JS_Label66)
        Me.Panel3.Controls.Add(Me.JS_Label55)
        Me.Panel3.Controls.Add(Me.txtTAXCode)
        Me.Panel3.Controls.Add(Me.JS_Label23)
        Me.Panel3.Controls.Add(Me.JS_Panel2)
        Me.Panel3.Controls.Add(Me.JS_Label22)
        Me.Panel3.Controls.Add(Me.JS_Panel1)
        Me.Panel3.Controls.Add(Me.JS_Label10)
        Me.Panel3.Controls.Add(Me.txtNative)
        Me.Panel3.Controls.Add(Me.JS_Label9)
        Me.Panel3.Controls.Add(Me.txtBirthPlace)
        Me.Panel3.Controls.Add(Me.JS_Label8)
        Me.Panel3.Controls.Add(Me.cldBirthDay)
        Me.Panel3.Controls.Add(Me.JS_Label7)
        Me.Panel3.Controls.Add(Me.JS_Label6)
        Me.Panel3.Controls.Add(Me.txtEmployeeName)
        Me.Panel3.Controls.Add(Me.JS_Label5)
        Me.Panel3.Controls.Add(Me.txtBarCode)
        Me.Panel3.Controls.Add(Me.txtEmployeeID)
        Me.Panel3.Controls.Add(Me.JS_Label2)
        Me.Panel3.Controls.Add(Me.JS_Label1)
        Me.Panel3.Controls.Add(Me.picPicture)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1346, 277)
        Me.Panel3.TabIndex = 0
        '
        'btnIDE
        '
        Me.btnIDE.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnIDE.ColorTable = CType(8, DevComponents.DotNetBar.eButtonColor)
        Me.btnIDE.Location = New System.Drawing.Point(347, 12)
        Me.btnIDE.LockedEdit = False
        Me.btnIDE.Name = "btnIDE"
        Me.btnIDE.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F2)
        Me.btnIDE.Size = New System.Drawing.Size(12, 12)
        Me.btnIDE.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnIDE.Symbol = ChrW(&HF0E7)
        Me.btnIDE.SymbolSize = 6.0!
        Me.btnIDE.TabIndex = 30
        Me.btnIDE.TabStop = False
        Me.btnIDE.Tag2 = Nothing
        '
        'cldJoinDate
        '
        Me.cldJoinDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldJoinDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldJoinDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldJoinDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldJoinDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldJoinDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldJoinDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldJoinDate.ButtonCustom.Image = CType(resources.GetObject("cldJoinDate.ButtonCustom.Image"), System.Drawing.Image)
        Me.cldJoinDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldJoinDate.FocusHighlightEnabled = True
        Me.cldJoinDate.Format = "Short"
        Me.cldJoinDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldJoinDate.Location = New System.Drawing.Point(448, 30)
        Me.cldJoinDate.LockedEdit = True
        Me.cldJoinDate.Mask = "00/00/0000"
        Me.cldJoinDate.Name = "cldJoinDate"
        Me.cldJoinDate.Padding = New System.Windows.Forms.Padding(1)
        Me.cldJoinDate.Size = New System.Drawing.Size(84, 20)
        Me.cldJoinDate.TabIndex = 12
        Me.cldJoinDate.Text = "18072013"
        Me.cldJoinDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label72
        '
        Me.JS_Label72.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label72.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label72.ForeColor = System.Drawing.Color.White
        Me.JS_Label72.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label72.GradientRightToLeft = False
        Me.JS_Label72.Location = New System.Drawing.Point(369, 30)
        Me.JS_Label72.Name = "JS_Label72"
        Me.JS_Label72.Size = New System.Drawing.Size(77, 20)
        Me.JS_Label72.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label72.TabIndex = 11
        Me.JS_Label72.Text = "Ngày c.thức:"
        Me.JS_Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label72.UseGradient = False
        '
        'cmbUserID
        '
        Me.cmbUserID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbUserID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbUserID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbUserID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbUserID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbUserID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbUserID.Border.Class = "TextBoxBorder"
        Me.cmbUserID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbUserID.Cached = Nothing
        Me.cmbUserID.CacheID = Nothing
        Me.cmbUserID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbUserID.ColumnHeadersVisible = True
        Me.cmbUserID.ColumnShow = CType(2, Byte)
        Me.cmbUserID.FillterVisible = False
        Me.cmbUserID.FocusHighlightEnabled = True
        Me.cmbUserID.iAllow = CType(0, Byte)
        Me.cmbUserID.iOption = CType(0, Byte)
        Me.cmbUserID.IsASCII = True
        Me.cmbUserID.IsEmbed = False
        Me.cmbUserID.IsUseSP = False
        Me.cmbUserID.Location = New System.Drawing.Point(838, 74)
        Me.cmbUserID.LockedEdit = True
        Me.cmbUserID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbUserID.Name = "cmbUserID"
        Me.cmbUserID.PreventEnterBeep = True
        Me.cmbUserID.RowHeadersVisible = True
        Me.cmbUserID.SelectedIndex = -1
        Me.cmbUserID.SelectedValue = ""
        Me.cmbUserID.Size = New System.Drawing.Size(156, 20)
        Me.cmbUserID.SQLSearchID = Nothing
        Me.cmbUserID.SQLTableName = ""
        Me.cmbUserID.SQLValueMember = Nothing
        Me.cmbUserID.TabIndex = 26
        '
        'cmbNativeProvinceID
        '
        Me.cmbNativeProvinceID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNativeProvinceID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbNativeProvinceID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbNativeProvinceID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbNativeProvinceID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbNativeProvinceID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbNativeProvinceID.Border.Class = "TextBoxBorder"
        Me.cmbNativeProvinceID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbNativeProvinceID.Cached = Nothing
        Me.cmbNativeProvinceID.CacheID = Nothing
        Me.cmbNativeProvinceID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbNativeProvinceID.ColumnHeadersVisible = True
        Me.cmbNativeProvinceID.ColumnShow = CType(2, Byte)
        Me.cmbNativeProvinceID.FillterVisible = False
        Me.cmbNativeProvinceID.FocusHighlightEnabled = True
        Me.cmbNativeProvinceID.iAllow = CType(0, Byte)
        Me.cmbNativeProvinceID.iOption = CType(0, Byte)
        Me.cmbNativeProvinceID.IsASCII = True
        Me.cmbNativeProvinceID.IsEmbed = False
        Me.cmbNativeProvinceID.IsUseSP = False
        Me.cmbNativeProvinceID.Location = New System.Drawing.Point(622, 74)
        Me.cmbNativeProvinceID.LockedEdit = True
        Me.cmbNativeProvinceID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbNativeProvinceID.Name = "cmbNativeProvinceID"
        Me.cmbNativeProvinceID.PreventEnterBeep = True
        Me.cmbNativeProvinceID.RowHeadersVisible = True
        Me.cmbNativeProvinceID.SelectedIndex = -1
        Me.cmbNativeProvinceID.SelectedValue = ""
        Me.cmbNativeProvinceID.Size = New System.Drawing.Size(124, 20)
        Me.cmbNativeProvinceID.SQLSearchID = Nothing
        Me.cmbNativeProvinceID.SQLTableName = ""
        Me.cmbNativeProvinceID.SQLValueMember = Nothing
        Me.cmbNativeProvinceID.TabIndex = 24
        '
        'txtGender
        '
        Me.txtGender.BackColor = System.Drawing.SystemColors.Window
        Me.txtGender.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGender.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtGender.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGender.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGender.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGender.Border.Class = "TextBoxBorder"
        Me.txtGender.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtGender.Enabled = False
        Me.txtGender.FocusHighlightEnabled = True
        Me.txtGender.IsASCII = False
        Me.txtGender.Location = New System.Drawing.Point(237, 52)
        Me.txtGender.LockedEdit = False
        Me.txtGender.Name = "txtGender"
        Me.txtGender.PreventEnterBeep = True
        Me.txtGender.Size = New System.Drawing.Size(126, 20)
        Me.txtGender.TabIndex = 6
        '
        'cmbGender
        '
        Me.cmbGender.BackColor = System.Drawing.SystemColors.Window
        Me.cmbGender.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbGender.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbGender.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbGender.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbGender.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbGender.Border.Class = "TextBoxBorder"
        Me.cmbGender.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbGender.Cached = Nothing
        Me.cmbGender.CacheID = Nothing
        Me.cmbGender.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbGender.ColumnHeadersVisible = True
        Me.cmbGender.ColumnShow = CType(2, Byte)
        Me.cmbGender.FillterVisible = False
        Me.cmbGender.FocusHighlightEnabled = True
        Me.cmbGender.iAllow = CType(0, Byte)
        Me.cmbGender.iOption = CType(0, Byte)
        Me.cmbGender.IsASCII = True
        Me.cmbGender.IsEmbed = False
        Me.cmbGender.IsUseSP = False
        Me.cmbGender.Location = New System.Drawing.Point(186, 52)
        Me.cmbGender.LockedEdit = True
        Me.cmbGender.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbGender.Name = "cmbGender"
        Me.cmbGender.PreventEnterBeep = True
        Me.cmbGender.RowHeadersVisible = True
        Me.cmbGender.SelectedIndex = -1
        Me.cmbGender.SelectedValue = ""
        Me.cmbGender.Size = New System.Drawing.Size(48, 20)
        Me.cmbGender.SQLSearchID = Nothing
        Me.cmbGender.SQLTableName = ""
        Me.cmbGender.SQLValueMember = Nothing
        Me.cmbGender.TabIndex = 5
        '
        'txtEmployeeNameASCII
        '
        Me.txtEmployeeNameASCII.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployeeNameASCII.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtEmployeeNameASCII.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtEmployeeNameASCII.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtEmployeeNameASCII.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtEmployeeNameASCII.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtEmployeeNameASCII.Border.Class = "TextBoxBorder"
        Me.txtEmployeeNameASCII.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEmployeeNameASCII.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEmployeeNameASCII.Enabled = False
        Me.txtEmployeeNameASCII.FocusHighlightEnabled = True
        Me.txtEmployeeNameASCII.IsASCII = False
        Me.txtEmployeeNameASCII.Location = New System.Drawing.Point(622, 30)
        Me.txtEmployeeNameASCII.LockedEdit = True
        Me.txtEmployeeNameASCII.MaxLength = 200
        Me.txtEmployeeNameASCII.Name = "txtEmployeeNameASCII"
        Me.txtEmployeeNameASCII.PreventEnterBeep = True
        Me.txtEmployeeNameASCII.Size = New System.Drawing.Size(372, 20)
        Me.txtEmployeeNameASCII.TabIndex = 20
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(538, 30)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 19
        Me.JS_Label3.Text = "Ten khong dau:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'cldEnterDate
        '
        Me.cldEnterDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldEnterDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldEnterDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldEnterDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldEnterDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldEnterDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldEnterDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldEnterDate.ButtonCustom.Image = CType(resources.GetObject("cldEnterDate.ButtonCustom.Image"), System.Drawing.Image)
        Me.cldEnterDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldEnterDate.FocusHighlightEnabled = True
        Me.cldEnterDate.Format = "Short"
        Me.cldEnterDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldEnterDate.Location = New System.Drawing.Point(448, 8)
        Me.cldEnterDate.LockedEdit = True
        Me.cldEnterDate.Mask = "00/00/0000"
        Me.cldEnterDate.Name = "cldEnterDate"
        Me.cldEnterDate.Padding = New System.Windows.Forms.Padding(1)
        Me.cldEnterDate.Size = New System.Drawing.Size(84, 20)
        Me.cldEnterDate.TabIndex = 10
        Me.cldEnterDate.Text = "18072013"
        Me.cldEnterDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label66
        '
        Me.JS_Label66.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label66.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label66.ForeColor = System.Drawing.Color.White
        Me.JS_Label66.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label66.GradientRightToLeft = False
        Me.JS_Label66.Location = New System.Drawing.Point(369, 8)
        Me.JS_Label66.Name = "JS_Label66"
        Me.JS_Label66.Size = New System.Drawing.Size(77, 20)
        Me.JS_Label66.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label66.TabIndex = 9
        Me.JS_Label66.Text = "Ngày vào làm:"
        Me.JS_Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label66.UseGradient = False
        '
        'JS_Label55
        '
        Me.JS_Label55.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label55.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label55.ForeColor = System.Drawing.Color.White
        Me.JS_Label55.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label55.GradientRightToLeft = False
        Me.JS_Label55.Location = New System.Drawing.Point(754, 74)
        Me.JS_Label55.Name = "JS_Label55"
        Me.JS_Label55.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label55.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label55.TabIndex = 25
        Me.JS_Label55.Text = "Mã đăng nhập:"
        Me.JS_Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label55.UseGradient = False
        '
        'txtTAXCode
        '
        Me.txtTAXCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtTAXCode.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTAXCode.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtTAXCode.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTAXCode.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTAXCode.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTAXCode.Border.Class = "TextBoxBorder"
        Me.txtTAXCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTAXCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTAXCode.FocusHighlightEnabled = True
        Me.txtTAXCode.IsASCII = False
        Me.txtTAXCode.Location = New System.Drawing.Point(838, 8)
        Me.txtTAXCode.LockedEdit = True
        Me.txtTAXCode.MaxLength = 50
        Me.txtTAXCode.Name = "txtTAXCode"
        Me.txtTAXCode.PreventEnterBeep = True
        Me.txtTAXCode.Size = New System.Drawing.Size(156, 20)
        Me.txtTAXCode.TabIndex = 18
        '
        'JS_Label23
        '
        Me.JS_Label23.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.ForeColor = System.Drawing.Color.White
        Me.JS_Label23.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label23.GradientRightToLeft = False
        Me.JS_Label23.Location = New System.Drawing.Point(754, 8)
        Me.JS_Label23.Name = "JS_Label23"
        Me.JS_Label23.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label23.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.TabIndex = 17
        Me.JS_Label23.Text = "Mã số thuế:"
        Me.JS_Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label23.UseGradient = False
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.txtP_Web)
        Me.JS_Panel2.Controls.Add(Me.JS_Label34)
        Me.JS_Panel2.Controls.Add(Me.txtP_Twitter)
        Me.JS_Panel2.Controls.Add(Me.JS_Label33)
        Me.JS_Panel2.Controls.Add(Me.txtP_Facebook)
        Me.JS_Panel2.Controls.Add(Me.JS_Label32)
        Me.JS_Panel2.Controls.Add(Me.txtP_Skype)
        Me.JS_Panel2.Controls.Add(Me.JS_Label31)
        Me.JS_Panel2.Controls.Add(Me.txtP_EmailLive)
        Me.JS_Panel2.Controls.Add(Me.JS_Label30)
        Me.JS_Panel2.Controls.Add(Me.txtP_EmailGmail)
        Me.JS_Panel2.Controls.Add(Me.JS_Label29)
        Me.JS_Panel2.Controls.Add(Me.txtP_EmailYahoo)
        Me.JS_Panel2.Controls.Add(Me.JS_Label28)
        Me.JS_Panel2.Controls.Add(Me.txtP_OfficeEmail)
        Me.JS_Panel2.Controls.Add(Me.JS_Label27)
        Me.JS_Panel2.Controls.Add(Me.txtP_HomeTel)
        Me.JS_Panel2.Controls.Add(Me.JS_Label26)
        Me.JS_Panel2.Controls.Add(Me.txtP_OfficeTel)
        Me.JS_Panel2.Controls.Add(Me.JS_Label25)
        Me.JS_Panel2.Controls.Add(Me.txtP_Mobile)
        Me.JS_Panel2.Controls.Add(Me.JS_Label24)
        Me.JS_Panel2.Location = New System.Drawing.Point(538, 108)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(456, 160)
        Me.JS_Panel2.TabIndex = 29
        Me.JS_Panel2.Value = 0
        '
        'txtP_Web
        '
        Me.txtP_Web.BackColor = System.Drawing.SystemColors.Window
        Me.txtP_Web.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Web.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtP_Web.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Web.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Web.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Web.Border.Class = "TextBoxBorder"
        Me.txtP_Web.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtP_Web.FocusHighlightEnabled = True
        Me.txtP_Web.IsASCII = False
        Me.txtP_Web.Location = New System.Drawing.Point(299, 109)
        Me.txtP_Web.LockedEdit = True
        Me.txtP_Web.MaxLength = 50
        Me.txtP_Web.Name = "txtP_Web"
        Me.txtP_Web.PreventEnterBeep = True
        Me.txtP_Web.Size = New System.Drawing.Size(144, 20)
        Me.txtP_Web.TabIndex = 21
    End Sub

End Class
